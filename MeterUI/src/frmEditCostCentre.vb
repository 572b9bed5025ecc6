' Edits one cost centre's name and the set of users linked to it, keyed on the record number held
' in Me.Tag, which every query reads and so must be set before the form loads. On load, every user
' name from the two usage tables is sorted into a members list or a non-members list by a per-name
' lookup in the link table. Two buttons move selected names between the lists in memory only. On
' OK, all links for the cost centre are deleted, one link is inserted per name in the members
' list, and the name is updated.
Imports System.Data.SqlClient
Public Class frmEditCostCentre
    ''' <summary>
    ''' Read from the DataSource registry value under the local machine key, with an empty string if
    ''' the value is absent; each method opens its own SqlConnection from it.
    ''' </summary>
    Dim ConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Deleting first and then inserting makes the members list, as shown, the complete new set
        ' of links, so a name moved to the other list loses its link.
        DeleteLinks()
        SaveLinks()
        Dim cmdText As String
        cmdText = "update tblSysCostCentre set CostCentreName= @CostCentreName where RecordNo=@RecordNo"


        Dim sqlConnection1 As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(cmdText, sqlConnection1)
        cmd.Parameters.AddWithValue("@CostCentreName", Trim(Me.txtCostCentre.Text))
        cmd.Parameters.AddWithValue("@RecordNo", Trim(Me.Tag))
        sqlConnection1.Open()
        cmd.ExecuteScalar()
        sqlConnection1.Close()
        ' Tag is cleared only after the delete, insert and update have all used it.
        Me.Tag = ""

        Me.Close()
    End Sub
    Sub SaveLinks()
        If lstMembers.Items.Count > 0 Then
            ' Each member gets its own connection and insert; an exception here goes out through
            ' OK_Button_Click after the deletion has already run.
            For idx As Integer = 0 To lstMembers.Items.Count - 1
                Dim username As String = Trim(lstMembers.Items(idx).SubItems(0).Text)
                Dim cmdtext As String = "insert into tblSysUserCostCentreLink (UserName, CostCentreRecordNo) Values (@UserName, @CostCentreRecordNo)"
                Dim sqlConnection1 As New SqlConnection(ConnectionString)
                Dim cmd As New SqlCommand(cmdtext, sqlConnection1)
                cmd.Parameters.AddWithValue("@UserName", username)
                cmd.Parameters.AddWithValue("@CostCentreRecordNo", Trim(Me.Tag))
                sqlConnection1.Open()
                cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Next
        End If
    End Sub
    Sub DeleteLinks()
        ' Removes every link for this cost centre, whatever the user.
        Dim cmdtext As String = "Delete from tblSysUserCostCentreLink where CostCentreRecordNo=@CostCentreRecordNo"
        Dim sqlConnection1 As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(cmdtext, sqlConnection1)
        cmd.Parameters.AddWithValue("@CostCentreRecordNo", CStr(Me.Tag))
        sqlConnection1.Open()
        cmd.ExecuteNonQuery()
        sqlConnection1.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Nothing is written, so any moves between the lists are discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub refresh_Users()
        lstNot.Items.Clear()
        lstMembers.Items.Clear()
        Dim MyConnection As New SqlConnection(ConnectionString)
        Dim UserCmd As String
        ' UNION drops duplicates, so a name present in both usage tables is listed once.
        UserCmd = "select username from tblRegisteredUsage union select username from tblUnregisteredUsage"
        Dim DataCommand As New SqlCommand(UserCmd, MyConnection)
        Try
            MyConnection.Open()
            Dim DataReader As SqlDataReader
            DataReader = DataCommand.ExecuteReader()
            Do While DataReader.Read
                Dim lvwItem As ListViewItem
                Dim Item As String
                ' Each row runs a separate lookup on its own connection while this reader stays
                ' open; Tag is trimmed and converted to Long for the parameter, so "12 " becomes
                ' 12.
                If UserisMember(Trim(DataReader.GetValue(0)), Trim(Me.Tag)) Then
                    Item = Trim(DataReader.GetValue(0))
                    lvwItem = New ListViewItem(Item)
                    Me.lstMembers.Items.Add(lvwItem)
                Else
                    Item = Trim(DataReader.GetValue(0))
                    lvwItem = New ListViewItem(Item)
                    Me.lstNot.Items.Add(lvwItem)
                End If


            Loop

        Catch ex As Exception
            ' Saving a part of the members would drop the links of the rest, so OK is turned off.
            MsgBox(ex.Message)
            OK_Button.Enabled = False
        Finally
            MyConnection.Close()
        End Try

        ' Selects the first member and gives the members list focus.
        If lstMembers.Items.Count <> 0 Then
            lstMembers.Items(0).Selected = True
            lstMembers.Select()
        End If

    End Sub
    ''' <summary>
    ''' Returns the link's RecordNo, or 0 when no link exists; callers treat nonzero as membership.
    ''' A failed query goes back to the caller.
    ''' </summary>
    Private Function UserisMember(ByVal Username As String, ByVal CostCentreRecordNo As Long) As Integer
        Dim cmdText As String
        cmdText = "SELECT RecordNo FROM tblSysUserCostCentreLink " & _
                  "WHERE Username =@Username and CostCentreRecordNo = @CostCentreRecordNo"

        Dim Result As Long
        Dim lngReturn As Integer
        Dim sqlConnection1 As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(cmdText, sqlConnection1)
        cmd.Parameters.AddWithValue("@Username", Trim(Username))
        cmd.Parameters.AddWithValue("@CostCentreRecordNo", CostCentreRecordNo)
        Try
            sqlConnection1.Open()
            ' With more than one matching link, only the first row's RecordNo comes back; with
            ' none, the empty result becomes 0.
            Result = cmd.ExecuteScalar()
            sqlConnection1.Close()
            ' Narrowing from Long to Integer throws if the RecordNo exceeds the Integer range.
            lngReturn = Result
        Finally
            ' Closing again after the earlier Close is allowed, and this also closes the
            ' connection when Open or the query throws.
            sqlConnection1.Close()
        End Try
        Return lngReturn

    End Function

    Private Sub frmEditCostCentre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lists are filled from the database here, so Tag has to be set before the form is
        ' shown.
        refresh_Users()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SelItem As ListViewItem
        ' Only the first subitem's trimmed text is copied into the members list; nothing is
        ' written until OK.
        For Each SelItem In lstNot.SelectedItems
            Dim Item As String
            Dim lvwItem As ListViewItem
            Item = Trim(SelItem.SubItems(0).Text)
            lvwItem = New ListViewItem(Item)
            lstMembers.Items.Add(lvwItem)
            lstNot.Items.Remove(SelItem)
        Next


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SelItem As ListViewItem
        ' Mirror of the button above: selected members go back to the non-members list, and their
        ' links are dropped on OK.
        For Each SelItem In lstMembers.SelectedItems
            Dim Item As String
            Dim lvwItem As ListViewItem
            Item = Trim(SelItem.SubItems(0).Text)
            lvwItem = New ListViewItem(Item)
            lstNot.Items.Add(lvwItem)
            lstMembers.Items.Remove(SelItem)
        Next

    End Sub

    Private Sub lstNot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstNot.SelectedIndexChanged

    End Sub

    Private Sub lstMembers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMembers.SelectedIndexChanged

    End Sub
End Class
