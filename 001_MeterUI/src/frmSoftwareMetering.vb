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
        Dim cnMain As SqlConnection = New SqlConnection(ConnectionString)
        ' Columns are read back by position, so the order of this select list must match the
        ' GetValue indexes below. The max(starttime) column has no alias and can only be read by
        ' ordinal.
        Dim cmdNewApps As SqlCommand = New SqlCommand("Select productname, procname,manufacturer,lang,ver, max(starttime), originalexename from tblunRegisteredUsage " & _
                    "group by productname, procname, manufacturer, lang, ver, originalexename", cnMain)
        Dim appname As String
        ' Cleared before the Try, so a failed query leaves the list empty rather than showing
        ' stale rows.
        lstNewApps.Items.Clear()
        Try
            cnMain.Open()
            Dim newapps As SqlDataReader = cmdNewApps.ExecuteReader()
            While newapps.Read
                Console.WriteLine(Trim(newapps.GetValue(0)))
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
                newapp.SubItems.Add(d.ToLocalTime)

                newapp.SubItems.Add(Trim(newapps.GetValue(6)))
                ' The product name is added a second time as the last subitem, after the exe name.
                newapp.SubItems.Add(Trim(newapps.GetValue(0)))
                lstNewApps.Items.Add(newapp)
            End While
        Catch ex As Exception
            MsgBox("Unable to enumerate excluded apps. " & ex.Message)
        Finally
            ' Runs even when Open failed. Closing a connection that never opened does not throw.
            cnMain.Close()
        End Try

    End Sub

End Class
