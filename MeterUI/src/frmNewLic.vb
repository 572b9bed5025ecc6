''' <summary>
''' Dialog that saves one licence purchase to tblLicenses. Me.Tag picks the mode: an empty Tag
''' inserts a new row, while any other Tag is the RecordNo of the row to update. An inserted row
''' takes its RegisteredAppNo from frmMaintainLic's Tag, so that form must set it before Save is
''' pressed. Save runs SaveLic; any failure is shown, and the dialog stays open with no result.
''' </summary>
Public Class frmNewLic
    Private ConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")


    Private Sub SaveLic()
        Dim myCommand As SqlClient.SqlCommand
        Dim myConnection As SqlClient.SqlConnection
        Dim SQLExpression As String
        Dim myConnection2 As SqlClient.SqlConnection
        Dim myCommand2 As SqlClient.SqlCommand
        Dim strSQL As String


        ' Tag is an Object, and VB's string comparison treats Nothing as "", so a Tag that was
        ' never set also selects insert.
        If Me.Tag = "" Then
            SQLExpression = "insert into tblLicenses " & _
                "(Supplier, NoOfLicenses,PurchaseDate,Comments,RegisteredAppNo) " & _
                "Values (@Supplier, @NoOfLicenses, @PurchaseDate, @Comments, @RegisteredAppNo)"


            myConnection = New SqlClient.SqlConnection(ConnectionString)
            myCommand = New SqlClient.SqlCommand(SQLExpression, myConnection)
            myCommand.Parameters.AddWithValue("@Supplier", Trim(Me.txtSupplier.Text))
            ' Val never throws: "12abc" gives 12 and an empty box gives 0, so those counts are
            ' saved as given.
            myCommand.Parameters.AddWithValue("@NoOfLicenses", Val(Trim(Me.txtQty.Text)))
            ' Trim turns the picker's Date into text, and FormatDateTime reads it back and writes
            ' the long date pattern of the current culture, so the column receives text.
            myCommand.Parameters.AddWithValue("@PurchaseDate", FormatDateTime(Trim(Me.dtPurchDate.Value), DateFormat.LongDate))
            myCommand.Parameters.AddWithValue("@Comments", Trim(Me.txtComments.Text))
            ' Read from frmMaintainLic's default instance, not from this form.
            myCommand.Parameters.AddWithValue("@RegisteredAppNo", Trim(frmMaintainLic.Tag))
          
            Try
                myConnection.Open()
                myCommand.ExecuteNonQuery()
            Finally
                myConnection.Close()
            End Try
        Else 'update
            ' RegisteredAppNo is not in the SET list, so an edit never moves a purchase to another
            ' application.
            strSQL = "update tblLicenses set " & _
                        "Supplier=@Supplier, " & _
                        "NoOfLicenses=@NoOfLicenses, " & _
                        "Comments=@Comments, " & _
                        "PurchaseDate=@PurchaseDate " & _
                        "where RecordNo=@RecordNo"

            myConnection2 = New SqlClient.SqlConnection(ConnectionString)
            myCommand2 = New SqlClient.SqlCommand(strSQL, myConnection2)
            myCommand2.Parameters.AddWithValue("@Supplier", Trim(Me.txtSupplier.Text))
            myCommand2.Parameters.AddWithValue("@NoOfLicenses", Val(Trim(Me.txtQty.Text)))
            myCommand2.Parameters.AddWithValue("@Comments", Trim(Me.txtComments.Text))
            myCommand2.Parameters.AddWithValue("@PurchaseDate", FormatDateTime(Trim(Me.dtPurchDate.Value), DateFormat.LongDate))
            myCommand2.Parameters.AddWithValue("@RecordNo", Trim(Me.Tag))

            Try
                myConnection2.Open()
                myCommand2.ExecuteScalar()
            Finally
                myConnection2.Close()
            End Try
            ' Clearing Tag returns a reused instance to insert mode for the next Load.
            Me.Tag = ""
        End If

        Me.Close()

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Set before saving so a modal ShowDialog ends with OK once this handler returns. A failed
        ' save is shown and the dialog stays open.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Try
            SaveLic()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End Try
        ' Repeated here so the insert path also leaves the form in insert mode.
        Me.Tag = ""
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Boxes are cleared only for an insert; in edit mode they keep the values the caller put in
    ''' before showing the form.
    ''' </summary>
    Private Sub frmNewLic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Tag = "" Then
            Me.txtQty.Text = ""
            Me.txtComments.Text = ""
            Me.txtSupplier.Text = ""
        End If

    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub
End Class
