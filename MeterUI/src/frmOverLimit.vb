' Lets an operator reduce the registered workstations to the licensed count, or enter a new
' activation key. On load, workstation names from tblregisteredusage fill the list and are shown
' beside the licensed count held in the form's Tag. Deleting the selected workstations removes
' their rows, reloads the list, and ends the program once the count is at or below Tag. Activation
' compares the registry key before and after the activation dialog and ends the program if it
' changed.
Imports System.Data.SqlClient

Public Class frmOverLimit
    ''' <summary>
    ''' Read once when the form is created; if the registry value is missing this is an empty
    ''' string, and every database call uses it.
    ''' </summary>
    Dim ConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmOverLimit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled first so the label's count reflects the rows just read.
        refresh_wkstn()
        lblwkstn.Text = "Active Workstations :" & lstWkstn.Items.Count
        lblLic.Text = "Licensed Users :" & Me.Tag
    End Sub

    ''' <summary>
    ''' Clearing first stops repeated calls from duplicating entries; if reading fails, the list
    ''' keeps whatever rows were read before the error.
    ''' </summary>
    Private Sub refresh_wkstn()
        lstWkstn.Items.Clear()
        Dim conn As SqlConnection  'establish the active db connection
        conn = New SqlConnection(ConnectionString)
        Dim lstitem As ListViewItem
        Dim command As SqlCommand
        Dim reader As SqlDataReader
        Dim sql As String
        Dim wkstnname As String
        sql = "select workstationname from tblregisteredusage"
        command = New SqlCommand(sql, conn)
        Try
            conn.Open()
            reader = command.ExecuteReader
            Do While reader.Read
                ' Names are trimmed here and again before deletion, so the value passed to the
                ' delete matches this text.
                wkstnname = Trim(reader.GetValue(0))
                lstitem = New ListViewItem(wkstnname)
                lstWkstn.Items.Add(lstitem)
            Loop
        Catch ex As Exception

        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Deletewkstn(ByVal WkstnName As String)
        Dim sql As String
        Dim command As SqlCommand
        Dim conn As SqlConnection
        ' Every row with this workstation name is deleted, not just one.
        sql = "Delete from tblRegisteredUsage where workstationname=@WkstnName"
        conn = New SqlConnection(ConnectionString)
        command = New SqlCommand(sql, conn)
        command.Parameters.AddWithValue("@WkstnName", WkstnName)
        ' There is no Try here, so a failure stops the caller's loop and skips the remaining
        ' selected workstations.
        conn.Open()
        command.ExecuteNonQuery()
        conn.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim wkstnname As String
        Dim item As Windows.Forms.ListViewItem
        For Each item In lstWkstn.SelectedItems
            wkstnname = Trim(item.SubItems(0).Text)
            Deletewkstn(wkstnname)
        Next
        ' The list is reloaded from the database rather than edited locally, so the count reflects
        ' what is actually stored.
        refresh_wkstn()
        lblwkstn.Text = "Active Workstations :" & lstWkstn.Items.Count
        ' Example: Tag "5" with 6 rows and one deleted gives 5 <= 5, so the message shows and the
        ' program ends; a non-numeric Tag gives Val 0.
        If lstWkstn.Items.Count <= Val(Me.Tag) Then
            MsgBox("Thank you for bringing Enterprise Meter within the license limits.  Please remember to remove the client component from the workstations you have removed data for, otherwise data will continue to arrive in the database for these workstations.  This application will now end.  When you restart, if no new data has arrived for the deleted workstations you will be able to continue using this application.")
            End
        End If

    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim oldKey As String
        Dim newKey As String
        oldKey = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "Key", "")
        ' ShowDialog blocks until the dialog closes, so the second registry read sees any key it
        ' saved.
        frmActivate.ShowDialog()
        newKey = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "Key", "")
        If oldKey <> newKey Then
            MsgBox("Enterprise Meter has been given a new Activation key.  The program will now end.  Please restart the program to make use of the new activation key")
            End
        Else
            MsgBox("No new Activation key has been provided")
        End If
    End Sub

    Private Sub lblLic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLic.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub
End Class
