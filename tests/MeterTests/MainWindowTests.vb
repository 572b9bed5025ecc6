Imports MeterUI

''' <summary>The main window's tabs, on a main window the test creates behind the licence check.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Show raises the form's Load event, which fills the lists these tests read, and callers
    ''' dispose the window with Using.
    ''' </summary>
    Private Function MainWindow() As frmSoftwareMetering
        Dim main As New frmSoftwareMetering
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Returns every column's text for one row, starting with the item text, so a whole row can be
    ''' compared with one array.
    ''' </summary>
    Private Function Row(ByVal List As ListView, ByVal Index As Integer) As String()
        Return List.Items(Index).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>
    ''' The app is found again by its description, so descriptions must be unique within a test.
    ''' Parent is a suite's AppNo, or "" for a top-level app.
    ''' </summary>
    Private Function AddApp(ByVal Description As String, ByVal Exe As String, ByVal Parent As String, Optional ByVal InvName As String = "") As String
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, OriginalFilename, Manufacturer, InvName, ParentAppNo, UseOriginal) values (@p0, @p1, 'EN', '1.0', '', 'Maker', @p2, @p3, 0)", Description, Exe, InvName, Parent)
        Return CStr(Sql("select AppNo from tblRegisteredApps where Description=@p0", Description))
    End Function

    <Fact>
    Public Sub RegisteredAppsCountLicencesMeteredWorkstationsAndAuditAndFilterSuiteMembers()
        EmptyDatabase()
        Dim office As String = AddApp("Office", "office.exe", "", "Office Suite")
        AddApp("Word", "word.exe", office)
        ' Two licence rows for the same app, which the list adds up to 5.
        Sql("insert into tblLicenses (NoOfLicenses, RegisteredAppNo) values (3, @p0), (2, @p0)", office)
        ' PC1 and pc1 count as one workstation, since the expected metered count is 2, not 3.
        Sql("insert into tblRegisteredUsage (AppNo, WorkstationName, UserName) values (@p0, 'PC1', 'a'), (@p0, 'pc1', 'b'), (@p0, 'PC2', 'a')", office)
        ' The two PC1 rows differ only in case and count once, and the PC3 row is marked removed
        ' below, which leaves an audit count of 1.
        Sql("insert into tblAudit (AppName, WorkstationName) values ('Office Suite', 'PC1'), ('office suite', 'PC1'), ('Office Suite', 'PC3')")
        Sql("update tblAudit set RemovedDate='2024-01-01' where WorkstationName='PC3'")
        Using main = MainWindow()
            Assert.Equal({"Office", "Maker", "5", "2", "1", office}, Row(main.lstRegApps, 0))
            ' Only the top-level app is listed, because Word has a parent and stays hidden until
            ' the suite box is ticked.
            Assert.Equal(1, main.lstRegApps.Items.Count)
            main.chkSuite.Checked = True
            ' Ticking the box adds the member as a second row with zero counts of its own. Take(5)
            ' drops the AppNo column, whose value was not kept.
            Assert.Equal({"Word", "Maker", "0", "0", "0"}, Row(main.lstRegApps, 1).Take(5).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DeletingASuiteAsksForItsChildLinksThenRemovesItAndItsUsageButKeepsTheMembers()
        EmptyDatabase()
        Dim office As String = AddApp("Office", "office.exe", "")
        AddApp("Word", "word.exe", office)
        Sql("insert into tblRegisteredUsage (AppNo, WorkstationName) values (@p0, 'PC1')", office)
        Using main = MainWindow()
            main.TabControl1.SelectedTab = main.tbReg
            main.lstRegApps.Items(0).Selected = True
            ' Every dialog shown inside this scope is answered Yes, and its text is recorded in
            ' Seen.
            Using answers As New Dialogs(DialogResult.Yes)
                Handler(main, "Button7_Click")
                ' The delete asks twice, and the second prompt is about child links.
                Assert.Equal(2, answers.Seen.Count)
                Assert.Contains("Child links", answers.Seen(1))
            End Using
            Assert.Null(Sql("select AppNo from tblRegisteredApps where Description='Office'"))
            Assert.Equal(0, CInt(Sql("select count(*) from tblRegisteredUsage")))
            ' The member is unlinked, with ParentAppNo set to "", not deleted.
            Assert.Equal("", CStr(Sql("select ParentAppNo from tblRegisteredApps where Description='Word'")))
            Assert.Equal({"Word"}, main.lstRegApps.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CreateAndEditOpenTheApplicationDialogAndTheListShowsTheResult()
        EmptyDatabase()
        Using main = MainWindow()
            ' The dialog's Tag is empty on create and set on edit. So the first dialog registers
            ' Paint and the edit dialog renames it to Paint Pro.
            Using dialog As New Dialogs(Sub(f)
                                            Dim app = CType(f, frmAddNewApp)
                                            app.txtAppName.Text = If(app.Tag = "", "Paint", "Paint Pro")
                                            app.txtProcName.Text = "mspaint.exe"
                                            Handler(app, "OK_Button_Click")
                                        End Sub)
                Handler(main, "Button6_Click")
                main.TabControl1.SelectedTab = main.tbReg
            main.lstRegApps.Items(0).Selected = True
                Handler(main, "Button5_Click")
                Assert.Equal({"Register Application", "Edit Registered Application"}, dialog.Seen)
            End Using
            ' One row carrying the new name shows that the edit updated the record instead of
            ' adding one.
            Assert.Equal("Paint Pro", main.lstRegApps.Items(0).Text)
            Assert.Equal(1, CInt(Sql("select count(*) from tblRegisteredApps")))
        End Using
    End Sub

    ''' <summary>
    ''' Two rows for the same process that differ only in version, so tests can tell whether an
    ''' action touched one version or every version.
    ''' </summary>
    Private Function DiscoveryWindow() As frmSoftwareMetering
        EmptyDatabase()
        Sql("insert into tblUnregisteredUsage (ProcName, Lang, Ver, starttime, endTime, Manufacturer, UserName, ProductName, WorkstationName, OriginalExeName) values " &
            "('calc.exe', 'EN', '1.0', '2026-01-05 09:00:00', '2026-01-05 10:00:00', 'Maker', 'bob', 'Calculator', 'PC1', 'calc.exe'), " &
            "('calc.exe', 'EN', '2.0', '2026-01-06 09:00:00', '2026-01-06 10:00:00', 'Maker', 'bob', 'Calculator', 'PC1', 'calc.exe')")
        Dim main = MainWindow()
        main.TabControl1.SelectedTab = main.tbUnreg
        ' Subitem 4 is the version column, and the 1.0 row is selected.
        main.lstNewApps.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(4).Text = "1.0").Selected = True
        Return main
    End Function

    <Fact>
    Public Sub RegisterAsApplicationPrefillsTheDialogAndMovesTheProcessUsage()
        Using main = DiscoveryWindow()
            Using dialog As New Dialogs(Sub(f)
                                            Dim app = CType(f, frmAddNewApp)
                                            ' The dialog comes prefilled from the selected row:
                                            ' product name, process, maker, language and version.
                                            Assert.Equal({"Calculator", "calc.exe", "Maker", "EN", "1.0"}, {app.txtAppName.Text, app.txtProcName.Text, app.txtMan.Text, app.txtLang.Text, app.txtVer.Text})
                                            Handler(app, "OK_Button_Click")
                                        End Sub)
                Handler(main, "btnRegisterApp_Click")
                Assert.Equal({"Register Application"}, dialog.Seen)
            End Using
            Dim appNo = Sql("select AppNo from tblRegisteredApps where Exe='calc.exe'")
            Assert.Equal(1, CInt(Sql("select count(*) from tblRegisteredUsage where AppNo=@p0 and WorkstationName='PC1'", appNo)))
            ' Only the 2.0 row is left, because registering moved the 1.0 row's usage into
            ' tblRegisteredUsage.
            Assert.Equal({"2.0"}, main.lstNewApps.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(4).Text).ToArray())
            Assert.Equal("Calculator", main.lstRegApps.Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddToIgnoreListAppendsTheProcessAndDeletesAllItsUsage()
        Using main = DiscoveryWindow()
            Using answers As New Dialogs(DialogResult.Yes)
                Handler(main, "btnIgnore_Click")
            End Using
            ' The ignore list sits in data\ToClient under the folder stored as the server's
            ' FilePath value.
            Dim ignoreFile = Path.Combine(Registry.GetValue(ServerKey, "FilePath", ""), "data", "ToClient", "MeterIgnore.in")
            Assert.Contains("calc.exe", File.ReadAllLines(ignoreFile))
            ' The ignore file is emptied so that later tests, including the service's imports,
            ' start without this entry.
            File.WriteAllText(ignoreFile, "")
            ' Both versions' usage is gone, not only the selected one.
            Assert.Equal(0, CInt(Sql("select count(*) from tblUnregisteredUsage")))
            Assert.Equal(0, main.lstNewApps.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteProcessRemovesOnlyThatVersionAndViewUsageReportsItsRows()
        Using main = DiscoveryWindow()
            Using answers As New Dialogs(DialogResult.OK)
                Handler(main, "btnViewUsage_Click")
                ' Both rows share a user, yet only one row is copied into the report table, the
                ' selected version's.
                Assert.Equal(1, CInt(Sql("select count(*) from tblTempDetailedReport where UserName='bob'")))
            End Using
            Using answers As New Dialogs(DialogResult.No)
                ' Answering No to the confirmation leaves both rows.
                Handler(main, "btnDelete_Click")
            End Using
            Assert.Equal(2, CInt(Sql("select count(*) from tblUnregisteredUsage")))
            Using answers As New Dialogs(DialogResult.Yes)
                Handler(main, "btnDelete_Click")
            End Using
            ' A single scalar coming back as 2.0 means only the unselected version is left.
            Assert.Equal("2.0", CStr(Sql("select Ver from tblUnregisteredUsage")))
            main.lstNewApps.SelectedItems.Clear()
            Using answers As New Dialogs(DialogResult.OK)
                Handler(main, "btnRegisterApp_Click")
                ' With nothing selected, the only dialog is this message, and no registration
                ' dialog opens.
                Assert.Equal({"Nothing Selected"}, answers.Seen)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveSettingsWritesConfigAndRegistryAndTheNextStartReadsThem()
        EmptyDatabase()
        Using main = MainWindow()
            main.chkMeter.Checked = True
            main.chkAudit.Checked = False
            ' Index 4 is written to the config as 86400 seconds and read back by the next window
            ' as "1 day".
            main.lstAudit.SelectedIndex = 4
            Handler(main, "btnSave_Click")
            Dim config = File.ReadAllText(Path.Combine(Registry.GetValue(ServerKey, "FilePath", ""), "data", "ToClient", "Config.in"))
            Assert.Contains("MeterEnabled=True" & vbCrLf & "AuditEnabled=False" & vbCrLf & "AuditInterval=86400" & vbCrLf, config)
            ' Ticking the box on the open window is enough for a new window to enable its
            ' intersite button. The box is unticked at the end so later windows start without it.
            main.chkIntersite.Checked = True
            Using again = MainWindow()
                Assert.Equal("1 day", again.lstAudit.SelectedItem)
                Assert.True(again.chkMeter.Checked)
                Assert.True(again.btnIntersite.Enabled)
            End Using
            main.chkIntersite.Checked = False
        End Using
    End Sub

    <Fact>
    Public Sub CostCentresAreAddedWithMembersAndDeleted()
        EmptyDatabase()
        ' Two users in registered usage give the membership dialog names to offer.
        Sql("insert into tblRegisteredUsage (UserName) values ('alice'), ('bob')")
        Using main = MainWindow()
            Using answers As New Dialogs(Sub(f)
                                             If TypeOf f Is frmNewCostCentre Then
                                                 Dim box = CType(f, frmNewCostCentre)
                                                 ' The first OK with an empty name shows the message
                                                 ' asserted below, and the second OK saves "Sales".
                                                 Handler(box, "OK_Button_Click")
                                                 box.txtCostCentre.Text = "Sales"
                                                 Handler(box, "OK_Button_Click")
                                             ElseIf TypeOf f Is frmEditCostCentre Then
                                                 Dim edit = CType(f, frmEditCostCentre)
                                                 ' Moving one user into the centre and saving leaves
                                                 ' exactly one link row.
                                                 edit.lstNot.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "bob").Selected = True
                                                 Handler(edit, "Button1_Click")
                                                 Handler(edit, "OK_Button_Click")
                                             Else
                                                 ' Any other dialog, such as the delete confirmation,
                                                 ' is answered Yes.
                                                 f.DialogResult = DialogResult.Yes
                                             End If
                                         End Sub)
                main.TabControl1.SelectedTab = main.tbSettings
                Handler(main, "btnNew_Click")
                Assert.Equal("Sales", main.lstCost.Items(0).Text)
                Handler(main, "btnEdit_Click")
                Assert.Equal("bob", CStr(Sql("select UserName from tblSysUserCostCentreLink")))
                Handler(main, "btnDel_Click")
                Assert.Contains("Please enter a name for the Cost Centre", answers.Seen)
            End Using
            ' Deleting the centre also removes its member links.
            Assert.Equal(0, main.lstCost.Items.Count)
            Assert.Equal(0, CInt(Sql("select count(*) from tblSysUserCostCentreLink")))
        End Using
    End Sub

    <Fact>
    Public Sub ACostCentreWhoseMembersCannotBeReadSaysSoAndCannotBeSaved()
        EmptyDatabase()
        Sql("insert into tblRegisteredUsage (UserName) values ('bob')")
        ' Without the link table the dialog cannot read the centre's members.
        Sql("drop table tblSysUserCostCentreLink")
        Try
            Using answers As New Dialogs(DialogResult.OK)
                Dim edit As New frmEditCostCentre With {.Tag = "1"}
                edit.Show()
                ' Exactly one message is shown, and OK stays disabled so nothing can be saved.
                Assert.Single(answers.Seen)
                Assert.False(edit.OK_Button.Enabled)
                edit.Close()
            End Using
        Finally
            ' Finally recreates the table even if an assertion fails, so the other tests still
            ' find it.
            Sql("CREATE TABLE [dbo].[tblSysUserCostCentreLink]([RecordNo] [int] IDENTITY(1,1) NOT NULL,[UserName] [varchar](255) NOT NULL,[CostCentreRecordNo] [bigint] NOT NULL)")
        End Try
    End Sub

    <Fact>
    Public Sub MaintenanceMonthsAndActivationKeyAreStoredForTheService()
        Dim meter As New frmMeterMaint, audit As New frmAuditMaint, activate As New frmActivate
        Handler(meter, "frmMeterMaint_Load")
        ' Load reads the stored months, which the maintenance tests put back to 24 when they
        ' finish.
        Assert.Equal(24D, meter.nudMonths.Value)
        meter.nudMonths.Value = 6
        Handler(meter, "OK_Button_Click")
        audit.nudMonths.Value = 12
        Handler(audit, "OK_Button_Click")
        ' Both month counts are stored as strings under the server key.
        Assert.Equal({"6", "12"}, {Registry.GetValue(ServerKey, "MeterDelete", ""), Registry.GetValue(ServerKey, "AuditDelete", "")})
        Using answers As New Dialogs(DialogResult.OK)
            Handler(activate, "OK_Button_Click")
            ' An empty key shows only this message.
            Assert.Equal({"Please enter an Activation key"}, answers.Seen)
        End Using
        ' Spaces around the key are trimmed before it is stored.
        activate.txtKey.Text = "  ABCD-1234 "
        Handler(activate, "OK_Button_Click")
        Assert.Equal("ABCD-1234", Registry.GetValue(ServerKey, "Key", ""))
    End Sub

    <Fact>
    Public Sub HomePicturesAndTheirLabelsOpenTheirTabs()
        EmptyDatabase()
        Using main = MainWindow()
            ' Each picture and its two labels lead to the same tab.
            Dim links As New Dictionary(Of Control, TabPage) From {
                {main.PictureBox1, main.tbReg}, {main.Label2, main.tbReg}, {main.Label4, main.tbReg},
                {main.PictureBox2, main.tbUnreg}, {main.Label5, main.tbUnreg}, {main.Label6, main.tbUnreg},
                {main.PictureBox3, main.tbReports}, {main.Label7, main.tbReports}, {main.Label8, main.tbReports},
                {main.PictureBox4, main.tbSettings}, {main.Label9, main.tbSettings}, {main.Label10, main.tbSettings}}
            For Each link In links
                ' Going back to Home first means a link that does nothing fails the check instead
                ' of passing on the previous tab.
                main.TabControl1.SelectedTab = main.tbHome
                ' Calling the control's protected OnClick raises Click the way a user's click
                ' would.
                Handler(link.Key, "OnClick", EventArgs.Empty)
                Assert.Same(link.Value, main.TabControl1.SelectedTab)
            Next
        End Using
    End Sub
End Class
