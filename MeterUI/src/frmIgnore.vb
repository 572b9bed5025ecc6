' Manages a list of ignored process names, kept one per line in meterignore.in under the ToClient
' data folder, whose root comes from the registry FilePath value. Adding a name first checks
' tblregisteredApps, so a registered executable cannot be ignored. After a Yes confirmation it
' appends the name to the file and deletes the name's rows from tblUnregisteredUsage. Deleting
' rewrites the file from the list view. Both paths then call Refresh_Ignore to reload the list
' view from the file.
Imports Microsoft.VisualBasic
Imports System
Imports System.Management
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient

Public Class frmIgnore
    ''' <summary>
    ''' Read once when the form is constructed; the registry DataSource value is used directly as
    ''' the SQL connection string and defaults to an empty string if absent.
    ''' </summary>
    Dim Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Dim ConnectionString As String = Datasource

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim retval As Integer
        Dim filePath As String

        ' The Boolean result is stored in an Integer (True becomes -1, False 0), and the
        ' comparison with True converts back, so the registered check runs before the empty-text
        ' check.
        retval = CheckProcExists(Trim(txtNew.Text))
        If retval = True Then
            MsgBox("This process is already registered as an application", MsgBoxStyle.Exclamation, "Already Registered")
        ElseIf Trim(txtNew.Text) = "" Then
            MsgBox("Nothing Selected")
        Else
            retval = MsgBox("If you proceed and add this process to the Ignore list then existing usage for this process will be deleted", MsgBoxStyle.YesNo, "Register Exe as Ignored")
            ' 6 is the Yes result of a YesNo message box; answering No skips every change.
            If retval = 6 Then
                filePath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "FilePath", "") & "\data\ToClient\"
                ' Appends the name with a CRLF and creates the file if needed; the usage delete
                ' comes after this write, so a database error leaves the name already in the file.
                My.Computer.FileSystem.WriteAllText(filePath & "meterignore.in", Trim(txtNew.Text) & vbCrLf, True)
                DeleteUsage(Trim(txtNew.Text))
                Refresh_Ignore()
                txtNew.Text = ""
                txtNew.Focus()
            End If
        End If


    End Sub
    Private Sub DeleteUsage(ByVal procname As String)
        ' Removes every usage row whose ProcName equals the name exactly as the caller trimmed it.
        Dim strSQL As String = "Delete from tblUnregisteredUsage where ProcName=@ProcName"
        Dim cn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(strSQL, cn)
        cmd.Parameters.AddWithValue("@ProcName", procname)

        'Run query and return number of rows effected
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub frmIgnore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh_Ignore()
        txtNew.Text = ""

        ' Preselects the first entry so Delete works without a click whenever the list is not
        ' empty.
        If lstIgnore.Items.Count <> 0 Then
            lstIgnore.Items(0).Selected = True
            lstIgnore.Select()
        End If

    End Sub
    Private Sub Refresh_Ignore()
        Dim cReg As String
        Dim cFile As Object
        Dim row As String

        cReg = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "FilePath", "") & "\data"
        ' ReadAllLines returns each line without its CRLF, so the entries match the trimmed names
        ' written by btnNew_Click.
        cFile = System.IO.File.ReadAllLines(cReg & "\toClient\MeterIgnore.in")

        lstIgnore.Items.Clear()
        For Each row In cFile
            lstIgnore.Items.Add(row)
        Next

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim i As Integer
        Dim filePath As String
        Dim append As Boolean

        filePath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "FilePath", "") & "\data\ToClient\"

        append = False
        If lstIgnore.SelectedItems.Count > 0 Then
            ' Rewrites the file from the list, last entry first, skipping every entry whose text
            ' equals the first selected item, so duplicates go too; e.g. entries a, b, c with b
            ' selected write c (overwriting) then a, leaving the file as c then a.
            For i = lstIgnore.Items.Count - 1 To 0 Step -1
                If lstIgnore.Items(i).Text <> lstIgnore.SelectedItems.Item(0).Text Then
                    My.Computer.FileSystem.WriteAllText(filePath & "meterignore.in", lstIgnore.Items.Item(i).Text & vbCrLf, append)
                    ' Only the first written line truncates the file; every later line appends.
                    If append = False Then append = True
                End If
            Next i
            ' If every entry matched the selection nothing was written, so the file is emptied
            ' explicitly.
            If append = False Then
                My.Computer.FileSystem.WriteAllText(filePath & "meterignore.in", "", False)
            End If
            Refresh_Ignore()
            MsgBox("Process Deleted from Ignore List")
        End If
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub


    ' Procedure   : CheckProcExists
    ' Date/Time   : 27 Mar 08
    Private Function CheckProcExists(ByVal Procname) As Boolean
        Dim curExe As String
        Dim strSQL As String
        strSQL = "SELECT exe FROM tblregisteredApps WHERE Exe=@Exe"
        Dim cn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand(strSQL, cn)
        cmd.Parameters.AddWithValue("@Exe", Trim(Procname))
        Dim dr As SqlDataReader
        curExe = ""
        Try
            cn.Open()
            dr = cmd.ExecuteReader()
            ' Keeps the last row's trimmed value; any matching row leaves a non-empty name.
            While dr.Read()
                curExe = Trim(dr.GetValue(0))
            End While

        Catch exp As Exception
            curExe = ""
        Finally
            cn.Close()
        End Try

        If curExe <> "" Then
            CheckProcExists = True
        Else
            CheckProcExists = False
        End If

    End Function

End Class
