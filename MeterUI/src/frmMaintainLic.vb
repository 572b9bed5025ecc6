' Lists the licence records of one registered application, whose number is read from this form's
' Tag, and totals their quantities. refresh_Lic reloads the list from tblLicenses and writes the
' total to lblQty and frmAddNewApp.lblLic. The add, edit and delete handlers open frmNewLic or
' delete rows, then call refresh_Lic. Edit and delete read list cells back by position, so they
' depend on the column order refresh_Lic builds.
Imports System.Data.SqlClient
Public Class frmMaintainLic
    ''' <summary>
    ''' Read once per form instance from a machine-wide registry value; an absent value gives an
    ''' empty string.
    ''' </summary>
    Dim ConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "") 'set connection string
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim Index As Integer
        If lstLic.SelectedItems.Count > 0 Then
            frmNewLic.Text = "Edit License"
            ' Each selected row opens the modal dialog in turn, and the list is reloaded only
            ' once, after the last one closes.
            For Each Index In lstLic.SelectedIndices
                ' Subitem 4 holds the record number, and it goes into the same Tag that btnAdd
                ' sets to empty.
                frmNewLic.Tag = Trim(lstLic.Items(Index).SubItems(4).Text)
                frmNewLic.txtComments.Text = Trim(lstLic.Items(Index).SubItems(3).Text)
                frmNewLic.txtQty.Text = Trim(lstLic.Items(Index).SubItems(2).Text)
                frmNewLic.txtSupplier.Text = Trim(lstLic.Items(Index).SubItems(1).Text)
                frmNewLic.dtPurchDate.Value = Trim(lstLic.Items(Index).SubItems(0).Text)
                frmNewLic.ShowDialog()
            Next
            refresh_Lic()
        Else
            MsgBox("Nothing Selected")
        End If
    End Sub
    Private Sub refresh_Lic()
        Dim da_lic As SqlDataReader
        Dim item As ListViewItem
        Dim total As Long
        Dim Lic_Str As String
        Dim command As SqlCommand
        Dim connection As SqlConnection
        Dim str As String
        lstLic.Items.Clear() 'reload licnese list
        connection = New SqlConnection(ConnectionString) 'connection
        str = "select * from tblLicenses where RegisteredAppNo=@RegisteredAppNo"
        command = New SqlCommand(str, connection)
        ' The caller must set this form's Tag before Load, or the query matches on an empty
        ' number.
        command.Parameters.AddWithValue("@RegisteredAppNo", Trim(Me.Tag))
        With connection
            Try
                .Open() 'open conn
                da_lic = command.ExecuteReader 'execute command
                Do While da_lic.Read 'loop through all rows
                    ' Column 4 becomes the item text, so it lands in SubItems(0); columns 2, 3, 6
                    ' and 0 follow as subitems 1 to 4.
                    Lic_Str = Trim(da_lic.GetValue(4))
                    item = New ListViewItem(Lic_Str)
                    item.SubItems.Add(Trim(da_lic.GetValue(2))) 'population of list
                    item.SubItems.Add(da_lic.GetValue(3)) 'population of list
                    item.SubItems.Add(da_lic.GetValue(6))
                    item.SubItems.Add(da_lic.GetValue(0))
                    lstLic.Items.Add(item)
                    ' Val turns non-numeric text into 0, so quantities 5, 3 and "x" total 8.
                    total = total + Val(da_lic.GetValue(3))
                Loop
            Catch ex As Exception
                ' The totals are left as they were rather than set from part of the list.
                MsgBox(ex.Message)
                ' Finally still closes the connection after this exit.
                Exit Sub
            Finally
                .Close() 'close conn
            End Try
        End With
        lblQty.Text = total
        ' The total is pushed to the parent form on every reload, not only when this form closes.
        frmAddNewApp.lblLic.Text = total
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' The label's text is copied, so the parent keeps the total from the last successful
        ' reload.
        frmAddNewApp.lblLic.Text = lblQty.Text
        Me.Close()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        frmNewLic.Tag = ""
        frmNewLic.ShowDialog()
        refresh_Lic()
    End Sub
    Private Sub DeleteLic(ByVal LicNo As String)
        Dim str As String
        Dim command As SqlCommand
        Dim connection As SqlConnection
        str = "Delete from tblLicenses where RecordNo=@RecordNo"
        connection = New SqlConnection(ConnectionString)
        command = New SqlCommand(str, connection)
        ' LicNo is passed as text, taken from the list's record-number column.
        command.Parameters.AddWithValue("@RecordNo", LicNo)
        Try
            connection.Open()
            command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Sub
    Private Sub frmMaintainLic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        refresh_Lic()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Response As Integer
        Dim Index As Integer
        Dim LicNo As String
        Select Case lstLic.SelectedItems.Count
            Case 0
                MsgBox("Nothing Selected")
                Exit Sub
            Case 1
                Response = MsgBox("Are you sure you wish to proceed and delete the selected License ?", MsgBoxStyle.YesNo, "Delete License")
            Case Else
                Response = MsgBox("Are you sure you wish to proceed and delete the selected Licenses ?", MsgBoxStyle.YesNo, "Delete Licenses")
        End Select
        ' The list is not cleared until every selected row has been deleted, so the indices stay
        ' valid throughout the loop.
        If Response = vbYes Then
            For Each Index In lstLic.SelectedIndices
                LicNo = Trim(lstLic.Items(Index).SubItems(4).Text)
                DeleteLic(LicNo)
            Next
        End If
        refresh_Lic()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub lstLic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLic.SelectedIndexChanged

    End Sub
End Class
