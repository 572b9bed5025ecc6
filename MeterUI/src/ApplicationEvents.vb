Imports System.Data.SqlClient

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Before the main window opens: the first-run setup while no database has been created, then
        ''' the licence check. A start that fails either ends the program.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "dbCreated", "") = "" Then
                frmFinalSetup.ShowDialog()
                If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "dbCreated", "") = "" Then End
            End If
            If OverLimit() Then End
        End Sub

        ''' <summary>
        ''' True when more workstations are active than the activation key licenses, after showing
        ''' frmOverLimit with the licensed number in its Tag. The active workstations are the rows
        ''' frmOverLimit lists.
        ''' </summary>
        Friend Shared Function OverLimit() As Boolean
            Dim Licensed As Integer = Activation.ActivationKey.LicensedUsers(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "Key", ""))
            Dim conn As New SqlConnection(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", ""))
            Dim cmd As New SqlCommand("select workstationname from tblregisteredusage", conn)
            Dim Active As Integer = 0
            conn.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            Do While reader.Read
                Active = Active + 1
            Loop
            conn.Close()
            If Active <= Licensed Then Return False
            frmOverLimit.Tag = Licensed
            frmOverLimit.ShowDialog()
            Return True
        End Function
    End Class

End Namespace
