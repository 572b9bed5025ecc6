Imports System.Data.SqlClient

Partial Public Class frmSoftwareMetering
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lstRegApps As System.Windows.Forms.ListView
    Friend WithEvents AppName As System.Windows.Forms.ColumnHeader
    Friend WithEvents LicensesOwned As System.Windows.Forms.ColumnHeader
    Friend WithEvents InUse As System.Windows.Forms.ColumnHeader
    Friend WithEvents AuditQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents Manufacturer As System.Windows.Forms.ColumnHeader
    Friend WithEvents AppID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstNewApps As System.Windows.Forms.ListView
    Friend WithEvents AppName1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Manufacturer1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Language As System.Windows.Forms.ColumnHeader
    Friend WithEvents Version As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProcessName As System.Windows.Forms.ColumnHeader
    Friend WithEvents LastUsed As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnViewUsage As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ImportFiles As System.Windows.Forms.Timer
    Friend WithEvents RecNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents OriginalFilename As System.Windows.Forms.ColumnHeader
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnRefreshNew As System.Windows.Forms.Button
    Friend WithEvents lstCost As System.Windows.Forms.ListView
    Friend WithEvents CostName As System.Windows.Forms.ColumnHeader
    Friend WithEvents id As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents btnMaintain As System.Windows.Forms.Button
    Friend WithEvents chkSuite As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblver As System.Windows.Forms.Label
    Friend WithEvents tblReg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblNewReg As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' Rebuilds lstNewApps from tblunRegisteredUsage, one row per distinct product, process, maker,
    ''' language, version and exe, showing the latest start time. On any error a message box is
    ''' shown and the list keeps whatever rows were added before the failure.
    ''' </summary>
    Private Sub Refresh_New()
        ' The connection string comes from the registry value that frmSoftwareMetering_Load reads,
        ' so this method only reaches the database when called after that assignment.
        Dim cnMain As SqlConnection = New SqlConnection(ConnectionString)
        ' Columns are read back by position, so the order of this select list must match the
        ' GetValue indexes below. The max(starttime) column has no alias and can only be read by
        ' ordinal.
        Dim cmdNewApps As SqlCommand = New SqlCommand("Select productname, procname,manufacturer,lang,ver, max(starttime), originalexename from tblunRegisteredUsage " & _
                    "group by productname, procname, manufacturer, lang, ver, originalexename", cnMain)
        ' Holds the trimmed product name, which becomes the item text, the first column of
        ' lstNewApps.
        Dim appname As String
        ' Cleared before the Try, so a failed query leaves the list empty rather than showing
        ' stale rows.
        lstNewApps.Items.Clear()
        Try
            cnMain.Open()
            Dim newapps As SqlDataReader = cmdNewApps.ExecuteReader()
            While newapps.Read
                ' Writes each product name to standard output; it has no effect on the list.
                Console.WriteLine(Trim(newapps.GetValue(0)))
                ' Each GetValue result is converted to String before Trim; a NULL column (DBNull)
                ' fails that conversion, which jumps to the Catch and stops reading further rows.
                appname = Trim(newapps.GetValue(0))
                Dim newapp As New ListViewItem(appname)
                newapp.SubItems.Add(Trim(newapps.GetValue(1)))
                newapp.SubItems.Add(Trim(newapps.GetValue(2)))
                newapp.SubItems.Add(Trim(newapps.GetValue(3)))
                newapp.SubItems.Add(Trim(newapps.GetValue(4)))
                ' The value goes through a string and back, so it is parsed with the current
                ' culture. The result has an unspecified Kind, which ToLocalTime treats as UTC.
                ' For example, 10:00 stored shows as 12:00 on a UTC+2 machine.
                Dim d As DateTime = Trim(newapps.GetValue(5))
                ' The subitem collection takes text, so the local time is added as a string
                ' formatted with the current culture.
                newapp.SubItems.Add(d.ToLocalTime)

                ' Subitem 6 holds the original exe name; btnRegisterApp_Click reads it back by
                ' this index.
                newapp.SubItems.Add(Trim(newapps.GetValue(6)))
                ' The product name is added a second time as the last subitem, after the exe name.
                newapp.SubItems.Add(Trim(newapps.GetValue(0)))
                ' One ListViewItem is added per grouped row, so the same process appears once per
                ' distinct combination of the six grouped columns.
                lstNewApps.Items.Add(newapp)
            End While
        Catch ex As Exception
            MsgBox("Unable to enumerate excluded apps. " & ex.Message)
        Finally
            ' Runs even when Open failed. Closing a connection that never opened does not throw.
            cnMain.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the server settings from one registry key, sets the controls from them, then fills the
    ''' three lists. A missing value falls back to the default passed to GetValue.
    ''' </summary>
    Private Sub frmSoftwareMetering_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Key As String = "HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\"
        ' Every later query in this form builds its SqlConnection from this value.
        ConnectionString = My.Computer.Registry.GetValue(Key, "DataSource", "")
        ' The same order as btnSave maps the list positions to seconds.
        lstAudit.Items.Clear()
        lstAudit.Items.AddRange(New Object() {"1 hour", "2 hours", "4 hours", "8 hours", "1 day", "7 days", "28 days"})
        ' Each entry is the matching list entry in seconds, e.g. 86400 = 24 × 3600 for "1 day" and
        ' 2419200 = 28 × 86400 for "28 days".
        Dim Intervals() As Long = {3600, 7200, 14400, 28800, 86400, 604800, 2419200}
        ' A stored "86400" gives Val 86400, which sits at index 4, so "1 day" is selected; the
        ' default "0" or any value not in the table gives -1, leaving no entry selected.
        lstAudit.SelectedIndex = Array.IndexOf(Intervals, CLng(Val(My.Computer.Registry.GetValue(Key, "AuditInterval", "0"))))
        ' Each flag is stored as text and is checked only when the registry text compares equal to
        ' "True"; each default shown is used when the value is absent.
        chkAudit.Checked = My.Computer.Registry.GetValue(Key, "AuditEnabled", "False") = "True"
        chkMeter.Checked = My.Computer.Registry.GetValue(Key, "MeterEnabled", "False") = "True"
        chkInvMaint.Checked = My.Computer.Registry.GetValue(Key, "InvMaint", "True") = "True"
        chkMeterMaint.Checked = My.Computer.Registry.GetValue(Key, "MeterMaint", "True") = "True"
        chkIntersite.Checked = My.Computer.Registry.GetValue(Key, "Intersite", "False") = "True"
        ' Each maintenance button starts enabled only when its matching check box was loaded as
        ' checked.
        btnInvMaint.Enabled = chkInvMaint.Checked
        btnMeterMaint.Enabled = chkMeterMaint.Checked
        btnIntersite.Enabled = chkIntersite.Checked
        lblver.Text = "Version " & My.Application.Info.Version.ToString
        ' Each refresh opens its own connection, so a failure in one list does not stop the others
        ' being filled.
        refresh_apps()
        Refresh_New()
        refresh_Cost()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' An empty Tag is passed here; Button5 passes the selected row's subitem 5, and
        ' btnRegisterApp passes "-1".
        frmAddNewApp.Tag = ""
        ' ShowDialog blocks until the dialog closes, so the reload below sees whatever the dialog
        ' saved.
        frmAddNewApp.ShowDialog()
        refresh_apps()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        If lstRegApps.SelectedItems.Count = 0 Then
            MsgBox("Nothing Selected")
            Exit Sub
        End If
        ' Subitem 5 of a registered app row is handed to the dialog through Tag, trimmed of
        ' surrounding spaces.
        frmAddNewApp.Tag = Trim(lstRegApps.SelectedItems(0).SubItems(5).Text)
        frmAddNewApp.ShowDialog()
        refresh_apps()
    End Sub

    'the selected discovered process, Nothing after telling the user that nothing is selected
    Private Function SelectedNewApp() As ListViewItem
        If lstNewApps.SelectedItems.Count = 0 Then
            MsgBox("Nothing Selected")
            Return Nothing
        End If
        ' Only the first selected item is returned, even when several rows are selected.
        Return lstNewApps.SelectedItems(0)
    End Function

    Private Sub btnRegisterApp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegisterApp.Click
        ' Nothing means the helper has already told the user that no row is selected.
        Dim Item As ListViewItem = SelectedNewApp()
        If Item Is Nothing Then Exit Sub
        ' Columns: 0 product, 1 process, 2 manufacturer, 3 language, 4 version, 6 original exe name.
        frmAddNewApp.txtAppName.Text = Item.SubItems(0).Text
        frmAddNewApp.txtProcName.Text = Item.SubItems(1).Text
        frmAddNewApp.txtMan.Text = Item.SubItems(2).Text
        frmAddNewApp.txtLang.Text = Item.SubItems(3).Text
        frmAddNewApp.txtVer.Text = Item.SubItems(4).Text
        frmAddNewApp.txtOrig.Text = Item.SubItems(6).Text
        ' These two fields are cleared because the same dialog instance is reused across calls and
        ' would otherwise show values left from an earlier use.
        frmAddNewApp.cmbInv.Text = ""
        frmAddNewApp.lblLic.Text = ""
        frmAddNewApp.Tag = "-1"
        frmAddNewApp.ShowDialog()
        refresh_apps()
        ' Both lists are reloaded because the dialog may have changed the registered apps and the
        ' discovered usage.
        Refresh_New()
    End Sub

    Private Sub btnIgnore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIgnore.Click
        Dim Item As ListViewItem = SelectedNewApp()
        If Item Is Nothing Then Exit Sub
        ' Only the process name is used, so ignoring it removes usage for every language and
        ' version of that process, unlike btnDelete.
        Dim ProcName As String = Trim(Item.SubItems(1).Text)
        If MsgBox("If you proceed and add this process to the Ignore list then existing usage for this process will be deleted", MsgBoxStyle.YesNo, "Register Exe as Ignored") <> MsgBoxResult.Yes Then Exit Sub
        ' A line with the process name is appended to meterignore.in under the FilePath folder's
        ' data\ToClient subfolder. The append runs before the database delete, so the line is
        ' already written if the delete then fails.
        My.Computer.FileSystem.WriteAllText(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "FilePath", "") & "\data\ToClient\meterignore.in", ProcName & vbCrLf, True)
        Dim conn As New SqlConnection(ConnectionString)
        ' The name is passed as a parameter, so quotes or other SQL characters in a process name
        ' are not read as SQL.
        Dim cmd As New SqlCommand("Delete from tblUnregisteredUsage where ProcName=@ProcName", conn)
        cmd.Parameters.AddWithValue("@ProcName", ProcName)
        conn.Open()
        cmd.ExecuteNonQuery()
        conn.Close()
        Refresh_New()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Item As ListViewItem = SelectedNewApp()
        If Item Is Nothing Then Exit Sub
        If MsgBox("Are you sure you wish to proceed and delete the selected process and all its usage data ?", vbYesNo, "Delete Process") <> vbYes Then Exit Sub
        Dim conn As New SqlConnection(ConnectionString)
        ' Rows are matched on process, language and version only, so rows that differ just in
        ' product, manufacturer or exe name, which show as separate list entries, are deleted too.
        Dim cmd As New SqlCommand("Delete from tblUnregisteredUsage where ProcName=@ProcName and Lang=@Lang and Ver=@Ver", conn)
        cmd.Parameters.AddWithValue("@ProcName", Trim(Item.SubItems(1).Text))
        cmd.Parameters.AddWithValue("@Lang", Trim(Item.SubItems(3).Text))
        cmd.Parameters.AddWithValue("@Ver", Trim(Item.SubItems(4).Text))
        conn.Open()
        cmd.ExecuteNonQuery()
        conn.Close()
        Refresh_New()
    End Sub

    Private Sub btnViewUsage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewUsage.Click
        Dim Item As ListViewItem = SelectedNewApp()
        If Item Is Nothing Then Exit Sub
        Dim conn As New SqlConnection(ConnectionString)
        ' The temporary table is emptied before the insert on the same open connection, so it
        ' holds only the selected process's rows; skipping the delete would mix in rows from an
        ' earlier report.
        Dim cmdDel As New SqlCommand("Delete from tblTempDetailedReport", conn)
        Dim cmdIns As New SqlCommand("insert into tblTempDetailedReport (AppNo, startTime, EndTime, FileName, WorkstationName, UserName, AppName) " & _
            "select 0, startTime, EndTime, FileName, WorkstationName, UserName, ProductName from tblUnregisteredUsage where ProcName=@ProcName and Lang=@Lang and Ver=@Ver", conn)
        cmdIns.Parameters.AddWithValue("@ProcName", Trim(Item.SubItems(1).Text))
        cmdIns.Parameters.AddWithValue("@Lang", Trim(Item.SubItems(3).Text))
        cmdIns.Parameters.AddWithValue("@Ver", Trim(Item.SubItems(4).Text))
        conn.Open()
        cmdDel.ExecuteNonQuery()
        cmdIns.ExecuteNonQuery()
        conn.Close()
        ' The report dialog opens only after both commands have run and the connection is closed.
        frmrptDetailedCCNew.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each of these navigation handlers is wired to one picture box and two labels, so clicking
    ''' any of the three switches the tab.
    ''' </summary>
    Private Sub Home_Reg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, Label2.Click, Label4.Click
        TabControl1.SelectedTab = tbReg
    End Sub

    Private Sub Home_Unreg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, Label5.Click, Label6.Click
        ' Selects the tab for unregistered (discovered) usage.
        TabControl1.SelectedTab = tbUnreg
    End Sub

    Private Sub Home_Reports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, Label7.Click, Label8.Click
        ' Selects the reports tab.
        TabControl1.SelectedTab = tbReports
    End Sub

    Private Sub Home_Settings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, Label9.Click, Label10.Click
        ' Selects the settings tab.
        TabControl1.SelectedTab = tbSettings
    End Sub

End Class
