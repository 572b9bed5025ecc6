Imports System.Data.SqlClient

''' <summary>
''' Adds a cost centre to tblSysCostCentre. The name box holds at most 10 characters, the column's
''' size.
''' </summary>
Public Class frmNewCostCentre
    ''' <summary>
    ''' The connection string is read once, when this form instance is built, so a later change to
    ''' DataSource is not seen by the same instance.
    ''' </summary>
    Dim ConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A blank or all-space name stops here, and the dialog stays open for another try.
        If Trim(Me.txtCostCentre.Text) = "" Then
            MsgBox("Please enter a name for the Cost Centre")
            Exit Sub
        End If
        Dim cmdText As String = "insert into tblSysCostCentre (CostCentreName) Values (@CostCentreName)"
        Dim sqlConnection1 As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(cmdText, sqlConnection1)
        ' The trimmed name goes in as a parameter, so quotes in it are stored as plain text.
        cmd.Parameters.AddWithValue("@CostCentreName", Trim(Me.txtCostCentre.Text))
        sqlConnection1.Open()
        cmd.ExecuteNonQuery()
        sqlConnection1.Close()
        ' The box is cleared so it starts empty when this form is shown again.
        Me.txtCostCentre.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.txtCostCentre.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
