' Maintains the metering form's registered-application list, its cost centres, its server and
' client settings, and the launchers for its reports, all against a SQL Server database. Each
' database helper opens and closes its own SqlConnection built from the shared ConnectionString
' field, so no connection is held between calls. The list views carry state between handlers:
' lstRegApps column 5 holds the AppNo and lstCost column 1 holds the cost centre record number,
' and the edit and delete handlers read those columns. Report handlers rebuild tblTempOverReport,
' then delete rows with a report-specific filter, then show the dialog, and that order must hold.
' Settings go both to a Config.in file for clients and to the registry.
Imports System.Data.SqlClient
Imports System.Security
Imports Microsoft.Win32
Imports System.Management
Imports System.IO
Imports System.Timers.Timer


Partial Public Class frmSoftwareMetering
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query in this class builds its connection from this value, so it must hold a usable
    ''' connection string before any handler here runs.
    ''' </summary>
    Dim ConnectionString As String
    'gets the number of 2nd level children for a particular suite
    Private Function GetSuiteChildren(ByVal ParentAppNo As String) As Integer
        Dim sSQL As String
        ' Counts distinct AppNo values whose ParentAppNo equals the trimmed argument, so a suite
        ' with three linked members returns 3.
        sSQL = "SELECT count(distinct Appno) FROM tblRegisteredApps WHERE ParentAppNo = @ParentAppNo"
        Dim conn As New SqlConnection(ConnectionString)
        Dim cmd As SqlCommand = New SqlCommand(sSQL, conn)
        cmd.Parameters.AddWithValue("@ParentAppNo", Trim$(ParentAppNo))
        Try
            conn.Open()
            Dim cntr As Long = CType(cmd.ExecuteScalar(), Long)
            conn.Close()
            Return cntr
        Catch ex As Exception
            ' Any failure, such as a bad connection, returns 0, and the delete handler then treats
            ' the app as having no children and skips the extra prompt.
            Return 0
        End Try

    End Function

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        'deletes the selected apps from the registered app list

        Dim intSelIndex As Integer
        Dim MsgResponse As Integer
        ' The prompt text depends on the selection size; with nothing selected the handler leaves
        ' before any delete or refresh.
        Select Case lstRegApps.SelectedItems.Count
            Case 0
                MsgBox("Nothing Selected")
                Exit Sub
            Case 1
                MsgResponse = MsgBox("Are you sure you wish to proceed and delete the selected application and all usage data ?", vbYesNo, "Delete application")
            Case Else
                MsgResponse = MsgBox("Are you sure you wish to proceed and delete the selected applications and all usage data ?", vbYesNo, "Delete applications")
        End Select
        If MsgResponse = vbYes Then
            With lstRegApps
                Dim sel As ListView.SelectedIndexCollection
                sel = .SelectedIndices
                For Each intSelIndex In sel
                    Dim DelAppNo As String
                    ' Column 5 is the AppNo that refresh_apps adds as the last subitem, so the
                    ' column order there must not change without changing this index.
                    DelAppNo = Trim(lstRegApps.Items(intSelIndex).SubItems(5).Text)
                    If GetSuiteChildren(DelAppNo) > 0 Then
                        MsgResponse = MsgBox("Are you sure you wish to proceed and delete the selected application and all Child links ?", vbYesNo, "Delete application")
                        ' Answering No here leaves the whole handler at once: apps handled earlier
                        ' in the loop stay deleted, and refresh_apps is not reached.
                        If MsgResponse <> vbYes Then Exit Sub
                    End If
                    ' Members are unlinked before the parent row is removed, so they become
                    ' top-level apps with an empty ParentAppNo instead of pointing at a missing
                    ' parent.
                    DeleteChildren(DelAppNo)
                    DeleteRegApp(DelAppNo)
                Next
            End With
        End If
        ' The list is reloaded even when the user answered No, so the view always matches the
        ' database after the prompt.
        refresh_apps()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        refresh_apps()
    End Sub

    Private Sub btnRefreshNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshNew.Click
        Refresh_New()

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub refresh_Cost()
        Me.lstCost.Items.Clear()

        Dim conn As New SqlConnection(ConnectionString)
        Dim strSQL As String

        Dim strLevel1 As String
        Dim licItem As ListViewItem


        ' Reads every column; the code relies on column 1 being the display name and column 0 the
        ' record number.
        strSQL = "select * from tblSysCostCentre"

        Dim cmd2 As SqlCommand = New SqlCommand(strSQL, conn)
        Try
            conn.Open()
            Dim dr As SqlDataReader
            dr = cmd2.ExecuteReader()

            Do While dr.Read()

                ' Converting a null column to text throws, and the Catch shows the message; rows
                ' read before the error stay in the list.
                strLevel1 = Trim(dr.GetValue(1))

                licItem = New ListViewItem(strLevel1)
                ' The record number is kept as a hidden second column, and btnEdit_Click and
                ' btnDel_Click read it from SubItems(1).
                licItem.SubItems.Add(Trim(dr.GetValue(0)))

                Me.lstCost.Items.Add(licItem)

            Loop

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Terminate connection
            conn.Close()
        End Try
        ' When the list has rows, the first row is selected and focused so that Edit and Delete
        ' have a target right away.
        If lstCost.Items.Count = 0 Then

        Else
            lstCost.Focus()
            lstCost.Items(0).Selected = True
            lstCost.Select()


        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim newValue As Long


        ' Maps the list index to a fixed value for AuditInterval; for example index 2 stores
        ' 14400. An index outside 0 to 6, such as -1 when nothing is selected, leaves newValue at
        ' 0, and 0 is then written.
        Select Case lstAudit.SelectedIndex
            Case 0
                newValue = 3600
            Case 1
                newValue = 7200
            Case 2
                newValue = 14400
            Case 3
                newValue = 28800
            Case 4
                newValue = 86400
            Case 5
                newValue = 604800
            Case 6
                newValue = 2419200

        End Select
        Dim toClientPath As String
        'now place information into the config.in file
        'this can be disabled but it would impact the clients next time they logged on or the service started
        toClientPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "FilePath", "") & "\Data\ToClient\"
        ' This first write passes False, so it replaces any earlier Config.in; every later write
        ' passes True and appends. ServerPath must therefore stay first, or the lines written
        ' before it would be lost.
        My.Computer.FileSystem.WriteAllText(toClientPath & "Config.in", "ServerPath=" & My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\server", "UNCServerPath", "") & vbCrLf, False)
        ' A Boolean joined to a string gives True or False, so the file line reads
        ' MeterEnabled=True, and the registry gets the same state.
        My.Computer.FileSystem.WriteAllText(toClientPath & "Config.in", "MeterEnabled=" & chkMeter.Checked & vbCrLf, True)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "MeterEnabled", chkMeter.Checked)


        My.Computer.FileSystem.WriteAllText(toClientPath & "Config.in", "AuditEnabled=" & chkAudit.Checked & vbCrLf, True)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "AuditEnabled", chkAudit.Checked)
        My.Computer.FileSystem.WriteAllText(toClientPath & "Config.in", "AuditInterval=" & newValue.ToString & vbCrLf, True)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "AuditInterval", newValue)
        ' The upload interval is always 10 in both the file and the registry, whatever the form
        ' shows.
        My.Computer.FileSystem.WriteAllText(toClientPath & "Config.in", "UploadInterval=10" & vbCrLf, True)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "UploadInterval", "10")

    End Sub

    Private Sub tbSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSettings.Click

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim intselIndex As Integer
        If lstCost.SelectedItems.Count > 0 Then

            Dim sel As ListView.SelectedIndexCollection
            sel = lstCost.SelectedIndices
            For Each intSelIndex In sel
                ' The cost centre record number goes to the edit dialog through its Tag, and the
                ' current name goes into its text box before the dialog opens.
                frmEditCostCentre.Tag = Trim(Me.lstCost.Items(intSelIndex).SubItems(1).Text)
                frmEditCostCentre.txtCostCentre.Text = Trim(Me.lstCost.Items(intSelIndex).SubItems(0).Text)
                frmEditCostCentre.ShowDialog()
                ' The list is reloaded after each modal edit so that it shows the saved name.
                refresh_Cost()
            Next
        Else


        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        frmNewCostCentre.ShowDialog()
        ' ShowDialog blocks until the new-cost-centre form closes, so the reload picks up any row
        ' it added.
        refresh_Cost()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim intSelIndex As Integer
        Dim MsgResponse As Integer
        Select Case lstCost.SelectedItems.Count
            Case 0
                MsgBox("Nothing Selected")
                Exit Sub
            Case 1
                MsgResponse = MsgBox("Are you sure you wish to proceed and delete the selected Cost Centre ?", vbYesNo, "Delete Cost Centre")
            Case Else
                MsgResponse = MsgBox("Are you sure you wish to proceed and delete the selected Cost Centres ?", vbYesNo, "Delete Cost Centres")
        End Select
        If MsgResponse = vbYes Then
            With lstCost
                Dim delCentre As String
                Dim sel As ListView.SelectedIndexCollection
                sel = .SelectedIndices
                For Each intSelIndex In sel
                    ' Column 1 holds the record number that refresh_Cost stored, and that number
                    ' is the key DeleteCost deletes by.
                    delCentre = Trim(Me.lstCost.Items(intSelIndex).SubItems(1).Text)
                    DeleteCost(delCentre)

                Next
            End With

        End If

        refresh_Cost()

    End Sub
    ''' <summary>
    ''' Runs two deletes on separate connections with no error handling, so a failure propagates to
    ''' btnDel_Click. If the second delete fails, the cost centre row is already gone while its user
    ''' links remain.
    ''' </summary>
    Private Sub DeleteCost(ByVal CostNo As String)
        'Deletes the selected cost centre and its user links

        Dim sSQL As String
        Dim sSQL2 As String
        sSQL = "Delete from tblSysCostCentre where RecordNo=@CostNo"

        Dim conn As New SqlConnection(ConnectionString)
        Dim cmd As SqlCommand = New SqlCommand(sSQL, conn)
        cmd.Parameters.AddWithValue("@CostNo", CostNo)
        conn.Open()
        cmd.ExecuteNonQuery()
        conn.Close()

        sSQL2 = "Delete from tblSysUserCostCentreLink where CostCentreRecordNo=@CostNo"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL2, conn2)
        cmd2.Parameters.AddWithValue("@CostNo", CostNo)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()
    End Sub

    Private Sub chkMeterMaint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMeterMaint.CheckedChanged
        ' The checkbox state is saved to the registry on each change, and the matching maintenance
        ' button is enabled only while the box is ticked; the next two handlers follow the same
        ' pattern.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "MeterMaint", Me.chkMeterMaint.Checked)
        If Me.chkMeterMaint.Checked = True Then
            Me.btnMeterMaint.Enabled = True

        Else
            Me.btnMeterMaint.Enabled = False

        End If

    End Sub

    Private Sub chkIntersite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIntersite.CheckedChanged
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "Intersite", Me.chkIntersite.Checked)
        If Me.chkIntersite.Checked = True Then
            Me.btnIntersite.Enabled = True

        Else
            Me.btnIntersite.Enabled = False

        End If
    End Sub

    Private Sub chkInvMaint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInvMaint.CheckedChanged
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "InvMaint", Me.chkInvMaint.Checked)
        If Me.chkInvMaint.Checked = True Then
            Me.btnInvMaint.Enabled = True

        Else
            Me.btnInvMaint.Enabled = False

        End If
    End Sub

    Private Sub btnMeterMaint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMeterMaint.Click
        frmMeterMaint.ShowDialog()
    End Sub

    Private Sub btnInvMaint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvMaint.Click
        frmAuditMaint.ShowDialog()
    End Sub

    Private Sub btnIntersite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntersite.Click
        frmIntersite.ShowDialog()
    End Sub

    Private Sub PictureBox12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        frmRptLicPurch.ShowDialog()
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        frmRptInstalled.ShowDialog()
    End Sub

    Private Sub Label25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label25.Click
        frmRptInstalled.ShowDialog()
    End Sub

    Private Sub Label26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label26.Click
        frmRptInstalled.ShowDialog()
    End Sub

    Private Sub Label27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.Click
        frmRptLicPurch.ShowDialog()
    End Sub

    Private Sub Label28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label28.Click
        frmRptLicPurch.ShowDialog()
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        ' The temp table is rebuilt first so the filter below works on current counts.
        refresh_OverReport_TempTable()

        Dim sSQL As String

        ' Keeps only apps where the metered or the audited count exceeds the licence count. For
        ' example LicCount 5, MeterCount 7 and AuditCount 3 is kept, while LicCount 5, MeterCount
        ' 4 and AuditCount 5 is deleted.
        sSQL = "delete from tblTempOverReport where (metercount <= liccount) and (Auditcount <= Liccount)"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL, conn2)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()

        frmRptOver.ShowDialog()

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' The compliance report receives the rebuilt table without filtering, so every top-level
        ' app appears.
        refresh_OverReport_TempTable()
        frmRptComp.ShowDialog()
    End Sub

    Private Sub Label12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.Click
        refresh_OverReport_TempTable()
        frmRptComp.ShowDialog()
    End Sub

    Private Sub Label13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.Click
        refresh_OverReport_TempTable()
        frmRptComp.ShowDialog()
    End Sub

    Private Sub Label24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label24.Click
        ' Same rebuild-then-filter sequence as PictureBox10_Click, leaving only apps whose metered
        ' or audited count exceeds their licences.
        refresh_OverReport_TempTable()
        Dim sSQL As String

        sSQL = "delete from tblTempOverReport where (metercount <= liccount) and (Auditcount <= Liccount)"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL, conn2)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()

        frmRptOver.ShowDialog()

    End Sub

    Private Sub Label23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label23.Click
        ' Same rebuild-then-filter sequence as PictureBox10_Click, for another clickable label of
        ' the same report.
        refresh_OverReport_TempTable()

        Dim sSQL As String

        sSQL = "delete from tblTempOverReport where (metercount <= liccount) and (Auditcount <= Liccount)"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL, conn2)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()

        frmRptOver.ShowDialog()

    End Sub

    Private Sub tbReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReports.Click

    End Sub

    Private Sub Label14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.Click
        refresh_OverReport_TempTable()

        Dim sSQL As String

        ' The inverse filter keeps only apps with more licences than both counts. For example
        ' LicCount 10, MeterCount 4 and AuditCount 6 is kept, while LicCount 6 with AuditCount 6
        ' is deleted.
        sSQL = "delete from tblTempOverReport where (Liccount<=MeterCount) and (LicCount<=AuditCount)"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL, conn2)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()

        frmRptSave.ShowDialog()

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' Same rebuild and filter as Label14_Click, keeping apps whose licence count exceeds both
        ' usage counts.
        refresh_OverReport_TempTable()
        Dim sSQL As String

        sSQL = "delete from tblTempOverReport where (Liccount<=MeterCount) and (LicCount<=AuditCount)"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL, conn2)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()
        frmRptSave.ShowDialog()

    End Sub

    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click
        ' Same rebuild and filter as Label14_Click, for another clickable label of the same
        ' report.
        refresh_OverReport_TempTable()

        Dim sSQL As String

        sSQL = "delete from tblTempOverReport where (Liccount<=MeterCount) and (LicCount<=AuditCount)"

        Dim conn2 As New SqlConnection(ConnectionString)
        Dim cmd2 As SqlCommand = New SqlCommand(sSQL, conn2)
        conn2.Open()
        cmd2.ExecuteNonQuery()
        conn2.Close()
        frmRptSave.ShowDialog()

    End Sub

    Private Sub Label18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label18.Click

        ' The Tag string is the only input passed to the selection form here; Detailed and
        ' Application choose between the two variants that these handlers open.
        frmrptselectoverusage.Tag = "Detailed"
        frmrptselectoverusage.ShowDialog()

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

        ' Same form as Label18_Click, with Tag set to Application instead of Detailed.
        frmrptselectoverusage.Tag = "Application"
        frmrptselectoverusage.ShowDialog()

    End Sub

    Private Sub Label17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label17.Click
        frmrptselectoverusage.Tag = "Application"
        frmrptselectoverusage.ShowDialog()
    End Sub

    Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label16.Click
        frmrptselectoverusage.Tag = "Application"
        frmrptselectoverusage.ShowDialog()
    End Sub

    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click

        frmrptselectoverusage.Tag = "Detailed"
        frmrptselectoverusage.ShowDialog()

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click

        frmrptselectoverusage.Tag = "Detailed"
        frmrptselectoverusage.ShowDialog()

    End Sub

    Private Sub btnActivate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        frmActivate.ShowDialog()
    End Sub

    Private Sub btnMaintain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMaintain.Click
        frmIgnore.ShowDialog()
    End Sub

    Private Sub chkSuite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuite.CheckedChanged
        ' Toggling the checkbox reloads the list, because refresh_apps reads chkSuite to decide
        ' whether suite members are included.
        refresh_apps()
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmPush.ShowDialog()
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        frmrptDenial.ShowDialog()
    End Sub

    Private Sub Label21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label21.Click
        frmrptDenial.ShowDialog()
    End Sub

    Private Sub Label20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.Click
        frmrptDenial.ShowDialog()
    End Sub
    Private Sub refresh_OverReport_TempTable()
        'refresh the over report temp table
        Dim conn3 As New SqlConnection(ConnectionString)
        Dim sSQL As String

        Dim cntr2 As Long
        ' Empties the table first, so each rebuild starts clean. ExecuteScalar on a DELETE returns
        ' Nothing, which converts to 0 in cntr2.
        sSQL = "Delete from tblTempOverReport"
        Dim cmd3 As SqlCommand = New SqlCommand(sSQL, conn3)

        Try
            conn3.Open()
            cntr2 = CType(cmd3.ExecuteScalar(), Long)

            conn3.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            conn3.Close()
        End Try

        Dim appname As String
        Dim mycount As Long


        Dim licitem As ListViewItem

        Dim strsql As String
        Dim cmd2 As SqlCommand
        Dim Auditcount As Long
        Dim MeterCount As Long
        Dim dr As SqlDataReader
        Dim conn As New SqlConnection(ConnectionString)
        ' Only top-level apps are reported, those whose ParentAppNo is empty or null, so suite
        ' members are not counted as separate rows.
        strsql = "select * from tblRegisteredApps where (parentAppno='' or parentappno is null)"

        cmd2 = New SqlCommand(strsql, conn)
        Try
            conn.Open()
            dr = cmd2.ExecuteReader()
            Do While dr.Read()

                ' The report name is column 1 and column 4 joined by a space; for example Editor
                ' and Pro give Editor Pro.
                appname = Trim(Trim(dr.GetValue(1))) + " " + Trim(dr.GetValue(4))
                licitem = New ListViewItem(appname)

                licitem.SubItems.Add(Trim(dr.GetValue(6)))


                mycount = 0
                ' Column 0 is passed as the AppNo key to all three count helpers. Each helper
                ' returns 0 on failure, so an app with a broken query is inserted with zero counts
                ' rather than skipped.
                mycount = GetLicCount(dr.GetValue(0))

                MeterCount = 0
                MeterCount = GetMeterCount(dr.GetValue(0))

                Auditcount = 0
                Auditcount = GetAuditCount(dr.GetValue(0))


                ' Each insert uses its own connection because the reader still holds conn open
                ' while the loop runs.
                Dim conn2 As New SqlConnection(ConnectionString)
                Dim sSQL2 As String

                sSQL2 = "Insert into tblTempOverReport (Appname,LicCount,Metercount,AuditCount) Values (@Appname, @LicCount, @MeterCount, @AuditCount)"

                Dim cmd As SqlCommand = New SqlCommand(sSQL2, conn2)
                cmd.Parameters.AddWithValue("@Appname", appname)
                ' The counts are passed as strings, and SQL Server converts them to the column
                ' types on insert.
                cmd.Parameters.AddWithValue("@LicCount", CStr(mycount))
                cmd.Parameters.AddWithValue("@MeterCount", CStr(MeterCount))
                cmd.Parameters.AddWithValue("@AuditCount", CStr(Auditcount))

                conn2.Open()
                cmd.ExecuteNonQuery()
                conn2.Close()
            Loop

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try

    End Sub

    'redraws listview items and autofits to allow users to see more audit data
    Private Sub frmSoftwareMetering_MaximumSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Has no Handles clause, so it runs only when attached to an event with AddHandler; the
        ' same is true of the other form-size handlers here.
        screenresize()
    End Sub

    Private Sub frmSoftwareMetering_MinimumSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmSoftwareMetering_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub frmSoftwareMetering_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        screenresize()

    End Sub
    Private Sub screenresize()
        'automatically resize the frame depending on the space availible
        If (tbReg.Width > 735) Then

            ' Above 735 the list fills the tab less a margin of 14, and the button panel is kept
            ' at a fixed distance from the right edge; for example width 900 gives list width 886
            ' and panel Left 170.
            lstRegApps.Width = Me.tbReg.Width - 14
            tblReg.Left = Me.tbReg.Width - 730

        Else
            ' At 735 or less the widths are fixed, so shrinking the window never makes the list
            ' narrower than 735.
            lstRegApps.Width = 735
            tblReg.Left = 10
        End If

        If (tbUnreg.Width > 735) Then

            lstNewApps.Width = Me.tbUnreg.Width - 14
            ' The unregistered tab uses the same rule with a different offset; width 900 gives
            ' panel Left 340.
            tblNewReg.Left = Me.tbUnreg.Width - 560

        Else
            lstNewApps.Width = 735
            tblNewReg.Left = 32


        End If
        If (tbReg.Height > 292) Then
            ' Height 500 gives a list height of 384 and panel Top 429, so the panel stays below
            ' the list.
            lstRegApps.Height = Me.tbReg.Height - 116
            tblReg.Top = tbReg.Height - 71

        Else
            lstRegApps.Height = 292
            tblReg.Top = 340
            ' This branch also sets the lstNewApps sizes, but the tbUnreg check that follows sets
            ' them again, so those later values take effect.
            lstNewApps.Height = 292
            tblNewReg.Top = 340
        End If


        If (tbUnreg.Height > 292) Then
            lstNewApps.Height = Me.tbUnreg.Height - 116
            tblNewReg.Top = tbUnreg.Height - 71

        Else
            lstNewApps.Height = 292
            tblNewReg.Top = 340
        End If

    End Sub
    Private Sub frmSoftwareMetering_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tbUnreg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbUnreg.GotFocus

    End Sub

    Private Sub tbReg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbReg.GotFocus

    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Switching tabs recomputes the layout, so the tab being shown picks up the current window
        ' size.
        screenresize()

    End Sub

    'fills the registered app list, suite members only when Show Suite Elements is ticked
    Private Sub refresh_apps()
        lstRegApps.Items.Clear()
        Dim conn As New SqlConnection(ConnectionString)
        ' Appending the filter when chkSuite is unticked hides suite members; when it is ticked,
        ' parents and members are listed together.
        Dim strsql As String = "select AppNo, Description, Manufacturer from tblRegisteredApps"
        If chkSuite.Checked = False Then strsql = strsql & " where (parentAppno='' or parentappno is null)"
        Dim cmd As SqlCommand = New SqlCommand(strsql, conn)
        Try
            conn.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            Do While dr.Read()
                Dim AppNo As String = Trim(dr.GetValue(0))
                Dim licItem As New ListViewItem(Trim(dr.GetValue(1)))
                licItem.SubItems.Add(Trim(dr.GetValue(2)))
                ' Each row runs three more queries, each on its own connection, while the reader
                ' connection stays open. Each Long count is converted to text for its column.
                licItem.SubItems.Add(GetLicCount(AppNo))
                licItem.SubItems.Add(GetMeterCount(AppNo))
                licItem.SubItems.Add(GetAuditCount(AppNo))
                ' AppNo must stay the sixth column, index 5, because Button7_Click reads it from
                ' there.
                licItem.SubItems.Add(AppNo)
                lstRegApps.Items.Add(licItem)
            Loop
        Catch ex As Exception
            MsgBox("Unable to enumerate registered apps. " & ex.Message)
        Finally
            conn.Close()
        End Try
    End Sub

    'runs a count query for one app, 0 when there is nothing to count
    Private Function GetAppCount(ByVal sSQL As String, ByVal AppNo As String) As Long
        Dim conn As New SqlConnection(ConnectionString)
        Dim cmd As SqlCommand = New SqlCommand(sSQL, conn)
        cmd.Parameters.AddWithValue("@AppNo", Trim$(AppNo))
        Try
            conn.Open()
            Dim result As Object = cmd.ExecuteScalar()
            ' An aggregate such as SUM over no rows returns DBNull, which becomes 0 here.
            ' Exceptions also return 0, so a failing query and a true zero look the same to
            ' callers.
            If IsDBNull(result) OrElse result Is Nothing Then Return 0
            Return CType(result, Long)
        Catch ex As Exception
            Return 0
        Finally
            conn.Close()
        End Try
    End Function

    Private Function GetLicCount(ByVal AppNo As String) As Long
        ' Adds up NoOfLicenses over all licence rows for the app; rows of 5 and 3 give 8, and no
        ' rows give 0.
        Return GetAppCount("SELECT sum(NoOfLicenses) FROM tblLicenses WHERE RegisteredAppNo = @AppNo", AppNo)
    End Function

    Private Function GetMeterCount(ByVal AppNo As String) As Long
        ' Counts distinct workstations, so one workstation with many usage records counts once.
        Return GetAppCount("SELECT count(distinct WorkstationName) FROM tblRegisteredUsage WHERE AppNo = @AppNo", AppNo)
    End Function

    Private Function GetAuditCount(ByVal AppNo As String) As Long
        ' Requires the app to have a non-empty InvName that matches audit AppName, and skips audit
        ' rows that have a RemovedDate. An app with an empty InvName always gets 0.
        Return GetAppCount("SELECT count(distinct a.WorkstationName) FROM tblAudit a, tblRegisteredApps r WHERE r.AppNo = @AppNo and r.InvName <> '' and a.AppName = r.InvName and a.RemovedDate is null", AppNo)
    End Function

    'unlinks the suite members of an app, the members stay registered
    Private Sub DeleteChildren(ByVal AppNo As String)
        Dim conn As New SqlConnection(ConnectionString)
        ' Exceptions are not caught here, so a failure reaches Button7_Click before DeleteRegApp
        ' runs, and the app itself is left in place.
        Dim cmd As SqlCommand = New SqlCommand("Update tblRegisteredApps set ParentAppNo='' where ParentAppNo=@AppNo", conn)
        cmd.Parameters.AddWithValue("@AppNo", Trim$(AppNo))
        conn.Open()
        cmd.ExecuteNonQuery()
        conn.Close()
    End Sub

    'deletes the app and all its usage data
    Private Sub DeleteRegApp(ByVal AppNo As String)
        Dim conn As New SqlConnection(ConnectionString)
        ' Both deletes share one connection; the app row is removed first and then its usage rows.
        ' If the second delete fails, the usage rows remain without their app.
        Dim cmd As SqlCommand = New SqlCommand("Delete from tblRegisteredApps where AppNo=@AppNo", conn)
        cmd.Parameters.AddWithValue("@AppNo", Trim$(AppNo))
        Dim cmd2 As SqlCommand = New SqlCommand("Delete from tblRegisteredUsage where AppNo=@AppNo", conn)
        cmd2.Parameters.AddWithValue("@AppNo", Trim$(AppNo))
        conn.Open()
        cmd.ExecuteNonQuery()
        cmd2.ExecuteNonQuery()
        conn.Close()
    End Sub
End Class
