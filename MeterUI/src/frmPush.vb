''' <summary>
''' Finds the computer accounts in an Active Directory domain, sorts them into two lists by whether
''' a SQL table of workstations records a client install, and pushes a client installer to the
''' selected machines. Both the SQL connection string and the installer's source folder come from
''' the local machine's server settings under HKEY_LOCAL_MACHINE. A push pings each machine, copies
''' the installer to the root of its C$ share, writes the server path into its remote registry, and
''' then starts the installer through WMI. Each outcome is written back into the machine's list
''' entry, and that text is later used to skip machines already done.
''' </summary>
Public Class frmPush

    ''' <summary>
    ''' The DataSource registry value is used whole as the SQL connection string; it is empty when
    ''' the value is missing, so every query below then fails and falls into its Catch.
    ''' </summary>
    Dim Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Dim ConnectionString As String = Datasource

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmPush_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both lists start empty and the push button is enabled; nothing in this form enables it
        ' again after a push, apart from this handler.
        lstInstalled.Items.Clear()
        btnPush.Enabled = True
        ' Defaults the domain box to the logged-on user's domain, which Button1_Click may extend
        ' with ".local".
        txtDomain.Text = System.Environment.UserDomainName
        Label4.Text = "e.g. Domain.local"
        lstNotInstalled.Items.Clear()

    End Sub

    ''' <summary>
    ''' Returns the trimmed Version of the last matching row, or "" when no row matches or the query
    ''' or read throws.
    ''' </summary>
    Private Function InstalledVersion(ByVal computername As String) As String
        Dim MySqlQuery As String = "SELECT Version FROM tblsysWorkstation WHERE WorkstationName = @WorkstationName"

        Dim myConnection As New SqlClient.SqlConnection(ConnectionString)
        Dim MyCommand As New SqlClient.SqlCommand(MySqlQuery, myConnection)
        MyCommand.Parameters.AddWithValue("@WorkstationName", Trim(computername))
        Dim Result As String = ""
        Try
            myConnection.Open()
            Dim myReader As SqlClient.SqlDataReader = MyCommand.ExecuteReader()
            While myReader.Read()
                Result = Trim(myReader.GetValue(0))
            End While
        Catch ex As Exception
            Result = ""
        Finally
            myConnection.Close()
        End Try
        Return Result

    End Function

    ''' <summary>
    ''' Returns the ClientInstallDate of the last matching row. When no row matches, or a read or
    ''' conversion throws, it returns the default Date (midnight), and PopulateComputerList takes
    ''' that value to mean "not installed".
    ''' </summary>
    Private Function InstalledMachine(ByVal computername As String) As Date
        Dim MySqlQuery As String = "SELECT ClientInstallDate FROM tblsysWorkstation WHERE WorkstationName = @WorkstationName"

        Dim myConnection As New SqlClient.SqlConnection(ConnectionString)
        Dim MyCommand As New SqlClient.SqlCommand(MySqlQuery, myConnection)
        MyCommand.Parameters.AddWithValue("@WorkstationName", Trim(computername))
        Dim Result As Date
        Try
            myConnection.Open()
            Dim myReader As SqlClient.SqlDataReader = MyCommand.ExecuteReader()
            While myReader.Read()
                Result = Trim(myReader.GetValue(0))
            End While

        Catch ex As Exception
            Result = Nothing
        Finally
            myConnection.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Returns "" on success, or the exception message after showing it in a message box. An
    ''' existing file on the target is overwritten.
    ''' </summary>
    Private Function RemoteCopy(ByVal RemotePC As String) As String
        Dim PCPath As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "FilePath", "")
        Try

            My.Computer.FileSystem.CopyFile(PCPath & "\ClientService Install.exe", "\\" & RemotePC & "\c$\ClientService Install.exe", True)
            Return ""
        Catch ex As Exception
            MsgBox(RemotePC & ": Can't move the install file. " & ex.Message)
            Return ex.Message
        End Try

    End Function

    Private Function RemoteExec(ByVal RemotePC As String) As String
        Try
            ' Opens HKLM on the remote machine, creates the client key if it is absent, and copies
            ' this server's UNCServerPath value into it as ServerPath, before the installer is
            ' started.
            Dim reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RemotePC)
            Dim aKey As Microsoft.Win32.RegistryKey = reg.CreateSubKey("Software\Welvelia\SoftMeter\Client", Microsoft.Win32.RegistryKeyPermissionCheck.Default)
            aKey.Close()

            aKey = reg.OpenSubKey("Software\Welvelia\SoftMeter\Client", True)
            aKey.SetValue("ServerPath", My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "UNCServerPath", ""))
            aKey.Close()
            reg.Close()
        Catch ex As Exception
            MsgBox(RemotePC & ": Can't create the process. Remote Registry update failed :" & ex.Message)
            Return ex.Message
        End Try

        Try
            ' Starts the installer silently through WMI Win32_Process.Create on the target. The
            ' call only creates the process, and the code does not wait for the installer to
            ' finish.
            Dim ObjScope As Management.ManagementClass = New Management.ManagementClass("\\" & RemotePC & "\root\cimv2:Win32_Process")
            Dim inParams As Management.ManagementBaseObject = ObjScope.GetMethodParameters("Create")
            Dim outParams As Management.ManagementBaseObject
            Dim returnValue As Integer

            inParams("CommandLine") = "c:\ClientService Install.exe /s"
            outParams = ObjScope.InvokeMethod("Create", inParams, Nothing)

            returnValue = Convert.ToInt32(outParams("returnValue"))
            ' Any return code other than 0 is turned into an exception, so the Catch reports it
            ' like every other failure and returns its message.
            Select Case returnValue
                Case 0
                    ' process successfully completed
                Case 2
                    Throw New ApplicationException("Access denied")
                Case 3
                    Throw New ApplicationException("Insufficient privilege")
                Case 8
                    Throw New ApplicationException("Unknown failure")
                Case 9
                    Throw New ApplicationException("Path not found")
                Case 21
                    Throw New ApplicationException("Invalid parameter")
                Case Else
                    Throw New ApplicationException("Unknown return code " & returnValue)
            End Select

            Return ""
        Catch ex As Exception
            MsgBox(RemotePC & ": Can't create the process. " & ex.Message)
            Return ex.Message

        End Try
    End Function

    Private Sub PushNotInstalled()
        Dim ListItem As Integer

        Dim sComputer As String
        Dim InstallValidMsg As String
        Dim CopyMsg As String
        Dim ExecMsg As String

        sComputer = "."

        Dim iCount As Long = 0
        For Each ListItem In lstNotInstalled.SelectedIndices

            sComputer = Trim(lstNotInstalled.Items(ListItem).SubItems(0).Text)

            ' Checks whether the entry already ends in the success suffix. For "PC01 - Installed
            ' successfully" (29 characters), Mid from position 7 gives " Installed successfully",
            ' and Trim leaves the 22-character marker.
            If Len(sComputer) > 22 Then
                InstallValidMsg = Trim(Mid(sComputer, Len(sComputer) - 22))
            Else
                InstallValidMsg = ""
            End If

            'Check if already installed. "Installed successfully"
            If InstallValidMsg <> "Installed successfully" Then

                'check machine exist
                Dim Result As Boolean = False

                Try
                    ' Ping throws when the name can't be resolved, and that case is treated the
                    ' same as no reply.
                    Result = My.Computer.Network.Ping(sComputer)
                Catch
                    Result = False
                End Try


                ' Position iCount in SelectedIndices gives the same entry as ListItem, because
                ' iCount counts up once per loop pass.
                Dim LstItm1 As ListViewItem = lstNotInstalled.Items(lstNotInstalled.SelectedIndices(iCount))

                ' The steps run in order and stop at the first one that fails. The entry's text
                ' becomes either the success suffix or the failing step's message.
                If Result = True Then
                    CopyMsg = RemoteCopy(sComputer)
                    If CopyMsg = "" Then
                        ExecMsg = RemoteExec(sComputer)
                        If ExecMsg = "" Then
                            LstItm1.SubItems(0).Text = sComputer & " - Installed successfully"
                        Else
                            LstItm1.SubItems(0).Text = sComputer & " - " & ExecMsg
                        End If
                    Else
                        LstItm1.SubItems(0).Text = sComputer & " - " & CopyMsg
                    End If

                Else
                    LstItm1.SubItems(0).Text = sComputer & " - Could not be located, it may be turned off"
                End If

            End If

            iCount = iCount + 1
        Next

        ' The button is disabled after one pass, so the same selection can't be pushed twice
        ' without reloading the form.
        btnPush.Enabled = False


    End Sub

    ''' <summary>
    ''' Follows the same steps as PushNotInstalled but on the installed list, so machines that
    ''' already have a client get the installer again.
    ''' </summary>
    Private Sub PushInstalled()
        Dim ListItem As Integer

        Dim sComputer As String
        Dim InstallValidMsg As String
        Dim CopyMsg As String
        Dim ExecMsg As String

        sComputer = "."

        Dim iCount As Long = 0
        For Each ListItem In lstInstalled.SelectedIndices

            sComputer = Trim(lstInstalled.Items(ListItem).SubItems(0).Text)

            If Len(sComputer) > 22 Then
                InstallValidMsg = Trim(Mid(sComputer, Len(sComputer) - 22))
            Else
                InstallValidMsg = ""
            End If

            'Check if already installed. "Installed successfully"
            If InstallValidMsg <> "Installed successfully" Then

                'check machine exist
                Dim Result As Boolean = False

                Try
                    Result = My.Computer.Network.Ping(sComputer)
                Catch
                    Result = False
                End Try


                Dim LstItm1 As ListViewItem = lstInstalled.Items(lstInstalled.SelectedIndices(iCount))

                If Result = True Then
                    CopyMsg = RemoteCopy(sComputer)
                    If CopyMsg = "" Then
                        ExecMsg = RemoteExec(sComputer)
                        If ExecMsg = "" Then
                            LstItm1.SubItems(0).Text = sComputer & " - Installed successfully"
                        Else
                            LstItm1.SubItems(0).Text = sComputer & " - " & ExecMsg
                        End If
                    Else
                        LstItm1.SubItems(0).Text = sComputer & " - " & CopyMsg
                    End If

                Else
                    LstItm1.SubItems(0).Text = sComputer & " - Could not be located, it may be turned off"
                End If

            End If

            iCount = iCount + 1
        Next

        btnPush.Enabled = False

    End Sub

    Private Sub btnPush_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPush.Click
        ' Either list or both can have a selection, and the not-installed list is pushed first.
        If lstNotInstalled.SelectedItems.Count > 0 Or lstInstalled.SelectedItems.Count > 0 Then

            If lstNotInstalled.SelectedItems.Count > 0 Then
                PushNotInstalled()
            End If
            If lstInstalled.SelectedItems.Count > 0 Then
                PushInstalled()
            End If
        Else
            MsgBox("Nothing Selected")
        End If


    End Sub

    Private Sub PopulateComputerList()
        If txtDomain.Text = "" Then
            MsgBox("No Domain Specified")
            Exit Sub
        End If

        Dim LDDN As String = "LDAP://DC=" & Replace(txtDomain.Text, ".", ",DC=")
        Label4.Text = "Connecting to : " & LDDN & ", Please wait..."
        Label4.Refresh()

        lstNotInstalled.Items.Clear()
        lstInstalled.Items.Clear()
        Dim ComputerName As String = ""
        Dim result As Date
        Dim iCount As Long = 0
        Dim iNotcount As Long = 0
        Dim LvwItm1 As New ListViewItem

        ' Equals the Date that InstalledMachine returns when no install date is found, so it marks
        ' machines without a client.
        Dim sDateDefault As Date = CDate("#12:00:00 AM#")

        Try


            Dim ActiveDirectoryEntry As New System.DirectoryServices.DirectoryEntry(LDDN)
            Dim Searcher As System.DirectoryServices.DirectorySearcher
            Searcher = New System.DirectoryServices.DirectorySearcher(ActiveDirectoryEntry)
            Searcher.Filter = "(objectClass=computer)"
            Label4.Text = "Connected to : " & LDDN & ", Please wait..."

            Me.Refresh()
            For Each objResult As System.DirectoryServices.SearchResult In Searcher.FindAll

                Try
                    ' Entry names have the form "CN=PC01", and Mid from position 4 removes the
                    ' "CN=" prefix. If this throws, ComputerName still holds the previous
                    ' machine's name.
                    ComputerName = Trim(Mid(objResult.GetDirectoryEntry().Name.ToString, 4))
                Catch ex As Exception
                    MsgBox("Trying to Connect to: " & objResult.GetDirectoryEntry().Name.ToString & vbCrLf & ex.Message.ToString)
                End Try

                result = InstalledMachine(ComputerName)

                ' Machines with no recorded install date get only a name column, while installed
                ' ones also get the date and version columns. The count labels are refreshed on
                ' each pass so the totals update during a long search.
                If result = sDateDefault Then
                    LvwItm1 = New ListViewItem(ComputerName)
                    lstNotInstalled.Items.Add(LvwItm1)
                    iNotcount = iNotcount + 1
                    lblTotalNotInstalled.Text = "Total Computers Not Installed :" & iNotcount
                    lblTotalNotInstalled.Refresh()
                    Me.lstNotInstalled.Refresh()
                Else
                    Dim InstVersion As String = InstalledVersion(ComputerName)
                    LvwItm1 = New ListViewItem(ComputerName)
                    LvwItm1.SubItems.Add(result)
                    LvwItm1.SubItems.Add(InstVersion)
                    lstInstalled.Items.Add(LvwItm1)
                    iCount = iCount + 1
                    lblTotalInstalled.Text = "Total Computers Installed :" & iCount
                    lblTotalInstalled.Refresh()

                End If
            Next

        Catch
        End Try

        Label4.Text = "e.g. Domain.local"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PopulateComputerList()

        Dim DomainEnd As String = ""

        ' Takes the last six characters of the trimmed domain, e.g. "corp.local" (10 characters)
        ' gives Mid from 5, which is ".local". Names of six characters or fewer leave DomainEnd
        ' empty.
        If Len(Trim(txtDomain.Text)) > 6 Then DomainEnd = Mid(Trim(txtDomain.Text), Len(Trim(txtDomain.Text)) - 5, 6)

        ' A second lookup with ".local" appended runs only when the first one found no computers,
        ' with or without the agent.
        If lstNotInstalled.Items.Count + lstInstalled.Items.Count = 0 And DomainEnd <> ".local" Then
            Dim OldDomain As String = txtDomain.Text

            txtDomain.Text = txtDomain.Text & ".local"
            PopulateComputerList()

            ' If the ".local" attempt also finds nothing, the domain box is set back to what the
            ' user typed.
            If lstNotInstalled.Items.Count + lstInstalled.Items.Count = 0 Then
                txtDomain.Text = OldDomain
            End If

        End If

        Label4.Text = "e.g. Domain.local"


    End Sub
End Class
