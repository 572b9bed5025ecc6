Imports MeterUI

''' <summary>The application dialog and the settings dialogs it and the Settings tab open.</summary>
Public Class AppDialogTests
    ''' <summary>
    ''' Folder under the server's FilePath registry value where the dialogs write MeterIgnore.in and
    ''' Denial.ini, read back here by the tests.
    ''' </summary>
    Private ReadOnly ToClient As String = Path.Combine(Registry.GetValue(ServerKey, "FilePath", ""), "data", "ToClient")

    ''' <summary>
    ''' Registers by process name (empty OriginalFilename, UseOriginal 0) and reads the AppNo back
    ''' by description, which relies on EmptyDatabase leaving no other row with that description.
    ''' </summary>
    Private Function RegisterApp(ByVal Description As String, ByVal Exe As String) As String
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, OriginalFilename, Manufacturer, InvName, ParentAppNo, UseOriginal) values (@p0, @p1, 'EN', '1', '', 'Maker', '', '', 0)", Description, Exe)
        Return CStr(Sql("select AppNo from tblRegisteredApps where Description=@p0", Description))
    End Function

    ''' <summary>
    ''' Uses the shared default instance, so state left on it carries into later tests; an empty Tag
    ''' is a new application, and an AppNo edits that one.
    ''' </summary>
    Private Function AppDialog(ByVal Tag As String) As frmAddNewApp
        Dim app = Forms.frmAddNewApp
        app.Tag = Tag
        app.Show()
        Return app
    End Function

    <Fact>
    Public Sub RefusesAnIgnoredProcessAndBooksASuiteMembersUsageToTheSuite()
        EmptyDatabase()
        ' Lists notepad in lower case, while the dialog is given NOTEPAD.EXE, so the refusal shows
        ' the comparison ignores case.
        File.WriteAllText(Path.Combine(ToClient, "MeterIgnore.in"), "notepad.exe" & vbCrLf)
        Dim office = RegisterApp("Office", "office.exe")
        Sql("insert into tblUnregisteredUsage (ProcName, Lang, Ver, UserName, WorkstationName, starttime) values ('winword.exe', 'EN', '14', 'ann', 'PC1', '2026-03-01 09:00:00')")
        Dim app = AppDialog("")
        app.txtAppName.Text = "Notes"
        app.txtProcName.Text = "NOTEPAD.EXE"
        ' Message boxes raised inside the block are answered OK and their texts gathered in Seen.
        Using answers As New Dialogs(DialogResult.OK)
            Handler(app, "OK_Button_Click")
            Assert.Equal({"Cannot save this application as it is currently registered as an ignored process"}, answers.Seen)
        End Using
        ' Only the Office row exists, so the refused save added nothing.
        Assert.Equal(1, CInt(Sql("select count(*) from tblRegisteredApps")))
        app.txtAppName.Text = "Word"
        app.txtProcName.Text = "winword.exe"
        app.txtLang.Text = "EN"
        app.txtVer.Text = "14"
        ' Suite entries read "AppNo - Description", so the Office entry is found by that prefix.
        app.cmbSuite.SelectedItem = app.cmbSuite.Items.Cast(Of String).First(Function(i) i.StartsWith(office & " - Office"))
        Handler(app, "OK_Button_Click")
        Assert.Equal(office, CStr(Sql("select ParentAppNo from tblRegisteredApps where Description='Word'")))
        ' The matching unregistered usage (same process, language and version) moves to registered
        ' usage booked to the suite's AppNo, not Word's.
        Assert.Equal(office, CStr(Sql("select AppNo from tblRegisteredUsage where UserName='ann'")))
        Assert.Equal(0, CInt(Sql("select count(*) from tblUnregisteredUsage")))
        ' Empties the ignore list so notepad is not ignored in later tests.
        File.WriteAllText(Path.Combine(ToClient, "MeterIgnore.in"), "")
    End Sub

    <Fact>
    Public Sub DenialHoursAreWrittenToDenialIniAndReadBackOnTheNextEdit()
        EmptyDatabase()
        ' Removed so the assertion reads only what this run writes.
        File.Delete(Path.Combine(ToClient, "Denial.ini"))
        Dim appNo = RegisterApp("Calculator", "calc.exe")
        Dim app = AppDialog(appNo)
        ' Answers the frmDenial opened by btnSettings with a time-based denial on Sunday from hour
        ' 10 to 15 and a message.
        Using dialog As New Dialogs(Sub(f)
                                        Dim denial = CType(f, frmDenial)
                                        denial.rdoTimes.Checked = True
                                        denial.sun1.Value = 10
                                        denial.Sun2.Value = 15
                                        denial.txtMessage.Text = "Not on Sundays"
                                        Handler(denial, "OK_Button_Click")
                                    End Sub)
            Handler(app, "btnSettings_Click")
        End Using
        ' The denial settings reach Denial.ini only when the application dialog's OK runs.
        Handler(app, "OK_Button_Click")
        ' Read as Windows-1252, where the "¦" separator in the key exe¦1¦language is a single
        ' byte.
        Assert.Contains("calc.exe¦1¦EN=", File.ReadAllText(Path.Combine(ToClient, "Denial.ini"), Text.Encoding.GetEncoding(1252)))
        ' A Tag with the same key makes the form load the saved settings.
        Dim again As New frmDenial With {.Tag = "calc.exe¦1¦EN"}
        again.Show()
        Assert.True(again.rdoTimes.Checked)
        Assert.Equal({10D, 15D}, {again.sun1.Value, again.Sun2.Value})
        Assert.Equal("Not on Sundays", again.txtMessage.Text)
        ' a fractional Sunday around no whole hour denies none and opens again as such
        again.sun1.Value = 9.25D
        again.Sun2.Value = 9.75D
        Handler(again, "OK_Button_Click")
        Dim fractional As New frmDenial With {.Tag = "*calc.exe¦1¦EN"}
        fractional.Show()
        Assert.Equal({0.5D, 0.5D}, {fractional.sun1.Value, fractional.Sun2.Value})
        fractional.Close()
        ' Clears the hours label on the shared instance so later tests start without it.
        Forms.frmAddNewApp.lblHours.Text = ""
    End Sub

    <Fact>
    Public Sub AnOriginalNameAppGetsItsOwnUsageAndAnEditKeepsTheChosenRecognition()
        EmptyDatabase()
        ' Old is recognised by original filename: an empty Exe and UseOriginal 1.
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, OriginalFilename, Manufacturer, InvName, ParentAppNo, UseOriginal) values ('Old', '', 'EN', '1', 'old.exe', 'Maker', '', '', 1)")
        ' The usage row's process name differs from its original exe name, so only recognition by
        ' original name can match it.
        Sql("insert into tblUnregisteredUsage (ProcName, OriginalExeName, Lang, Ver, UserName) values ('copy.exe', 'new.exe', 'EN', '1', 'ann')")
        Dim app = AppDialog("")
        app.txtAppName.Text = "New"
        app.rdoOrig.Checked = True
        app.txtOrig.Text = "new.exe"
        app.txtLang.Text = "EN"
        app.txtVer.Text = "1"
        Handler(app, "OK_Button_Click")
        ' The new application took the usage row, matched on OriginalExeName.
        Assert.Equal(CInt(Sql("select AppNo from tblRegisteredApps where Description='New'")), CInt(Sql("select AppNo from tblRegisteredUsage where UserName='ann'")))
        Dim old = CStr(Sql("select AppNo from tblRegisteredApps where Description='Old'"))
        app = AppDialog(old)
        ' The edit opens with the recognition stored in UseOriginal.
        Assert.True(app.rdoOrig.Checked)
        app.rdoProcName.Checked = True
        app.txtProcName.Text = "old.exe"
        Handler(app, "OK_Button_Click")
        ' Switching to process name stores UseOriginal 0.
        Assert.Equal(0, CInt(Sql("select UseOriginal from tblRegisteredApps where AppNo=@p0", old)))
    End Sub

    <Fact>
    Public Sub MaintainLicencesAddsEditsAndDeletesPurchasesAndTotalsThem()
        EmptyDatabase()
        Dim appNo = RegisterApp("Paint", "mspaint.exe")
        Dim app = AppDialog(appNo)
        ' Snapshots taken inside the modal licence form, checked after it closes.
        Dim seen As New List(Of String)
        Using answers As New Dialogs(Sub(f)
                                         If TypeOf f Is frmMaintainLic Then
                                             ' shown modally, as the application dialog shows it: Edit and Delete keep it open
                                             Dim licences = CType(f, frmMaintainLic)
                                             ' Add opens frmNewLic with an empty Tag, answered
                                             ' with quantity 5; lblQty then shows the total.
                                             licences.btnAdd.PerformClick()
                                             seen.Add(licences.lblQty.Text)
                                             licences.lstLic.Items(0).Selected = True
                                             ' Edit opens frmNewLic with a non-empty Tag, answered
                                             ' with 7; the snapshot holds supplier, list quantity,
                                             ' stored quantity and a DialogResult of None, showing
                                             ' the form stayed open.
                                             licences.btnEdit.PerformClick()
                                             seen.Add(licences.lstLic.Items(0).SubItems(1).Text & " " & licences.lstLic.Items(0).SubItems(2).Text & " " & CInt(Sql("select NoOfLicenses from tblLicenses where RegisteredAppNo=@p0", appNo)) & " " & licences.DialogResult.ToString())
                                             licences.lstLic.Items(0).Selected = True
                                             licences.btnDelete.PerformClick()
                                             seen.Add(licences.lstLic.Items.Count & " " & licences.DialogResult.ToString())
                                             licences.btnExit.PerformClick()
                                         ElseIf TypeOf f Is frmNewLic Then
                                             Dim purchase = CType(f, frmNewLic)
                                             purchase.txtSupplier.Text = "Shop"
                                             purchase.txtQty.Text = If(purchase.Tag = "", "5", "7")
                                             Handler(purchase, "OK_Button_Click")
                                         Else
                                             ' Any other dialog, such as the delete confirmation,
                                             ' is answered Yes.
                                             f.DialogResult = DialogResult.Yes
                                         End If
                                     End Sub)
            Handler(app, "btnMaintain_Click")
            ' No message starting with "error" was shown.
            Assert.DoesNotContain(answers.Seen, Function(m) m.StartsWith("error"))
        End Using
        Assert.Equal({"5", "Shop 7 7 None", "0 None"}, seen)
        Assert.Equal(0, CInt(Sql("select count(*) from tblLicenses")))
        ' The application dialog's licence total is refreshed to 0 after maintenance.
        Assert.Equal("0", app.lblLic.Text)
        app.Close()
    End Sub

    <Fact>
    Public Sub LicencePurchasesTheirListAndTheirReportSayWhenTheDatabaseCannotBeReached()
        Dim here As String = ConnectionString()
        ' Port 1 on loopback has nothing listening, so every connection the forms make fails.
        Registry.SetValue(ServerKey, "DataSource", "Data Source=127.0.0.1,1;User ID=sa;Password=x;Initial Catalog=Welvelia;")
        ' forms read the connection when made: the licence list is made anew here and dropped after
        Forms.frmMaintainLic = Nothing
        Try
            Dim purchase As New frmNewLic
            purchase.Show()
            purchase.txtQty.Text = "2"
            Using answers As New Dialogs(DialogResult.OK)
                Handler(purchase, "OK_Button_Click")
                ' The purchase list comes back empty rather than throwing when the database cannot
                ' be reached.
                Assert.Empty(New LicPurchList().GetLicPurch())
                Dim licences = Forms.frmMaintainLic
                licences.Tag = "1"
                licences.Show()
                ' The failed save, the list read and the licence form's load raise three messages
                ' in all.
                Assert.Equal(3, answers.Seen.Count)
                licences.Close()
            End Using
            ' The failed save leaves the purchase dialog open with no result.
            Assert.Equal(DialogResult.None, purchase.DialogResult)
            purchase.Close()
        Finally
            Forms.frmMaintainLic = Nothing
            ' Restores the real connection for the other tests, whatever happened above.
            Registry.SetValue(ServerKey, "DataSource", here)
        End Try
    End Sub

    <Fact>
    Public Sub IgnoreListAddsAProcessDeletingItsUsageRefusesARegisteredOneAndDeletes()
        EmptyDatabase()
        RegisterApp("Word", "winword.exe")
        Sql("insert into tblUnregisteredUsage (ProcName, UserName) values ('game.exe', 'ann')")
        Dim ignore As New frmIgnore
        ignore.Show()
        Using answers As New Dialogs(DialogResult.Yes)
            ignore.txtNew.Text = "winword.exe"
            ' winword.exe is registered, so this add is refused with the message checked below.
            Handler(ignore, "btnNew_Click")
            ignore.txtNew.Text = "game.exe"
            ' The Yes answer confirms adding game.exe, which also deletes its unregistered usage.
            Handler(ignore, "btnNew_Click")
            Assert.Equal("This process is already registered as an application", answers.Seen(0))
        End Using
        Assert.Equal({"game.exe"}, File.ReadAllLines(Path.Combine(ToClient, "MeterIgnore.in")))
        Assert.Equal(0, CInt(Sql("select count(*) from tblUnregisteredUsage")))
        ignore.lstIgnore.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "game.exe").Selected = True
        Using answers As New Dialogs(DialogResult.Yes)
            ' The deletion's confirmation is answered Yes.
            Handler(ignore, "btnDel_Click")
        End Using
        Assert.DoesNotContain("game.exe", File.ReadAllLines(Path.Combine(ToClient, "MeterIgnore.in")))
        ignore.Close()
    End Sub

    <Fact>
    Public Sub IntersiteParentAndHoursAreSavedForTheService()
        Dim intersite As New frmIntersite
        intersite.Show()
        ' Surrounding spaces are trimmed before saving.
        intersite.txtParent.Text = " HQSERVER "
        intersite.CheckBox3.Checked = False
        Handler(intersite, "OK_Button_Click")
        Assert.Equal("HQSERVER", Registry.GetValue(ServerKey, "IntersiteParent", ""))
        ' One character per hour, 24 in all; unchecking CheckBox3 sets the fourth character to 0.
        Assert.Equal("111011111111111111111111", Registry.GetValue(ServerKey, "IntersiteHours", ""))
        Dim again As New frmIntersite
        again.Show()
        ' A new form reads the saved hours back from the registry.
        Assert.False(again.CheckBox3.Checked)
        Assert.True(again.CheckBox4.Checked)
        again.Close()
    End Sub

    <Fact>
    Public Sub PushInstallWithoutADirectoryListsNothingAndSaysSo()
        EmptyDatabase()
        Dim push As New frmPush
        push.Show()
        push.txtDomain.Text = "corp"
        Using answers As New Dialogs(DialogResult.OK)
            ' With no directory to query, listing domain "corp" finds nothing, so the push that
            ' follows has nothing selected; an empty domain is then refused.
            Handler(push, "Button1_Click")
            Handler(push, "btnPush_Click")
            push.txtDomain.Text = ""
            Handler(push, "Button1_Click")
            ' Only the first two messages are compared.
            Assert.Equal({"Nothing Selected", "No Domain Specified"}, answers.Seen.Take(2))
        End Using
        Assert.Equal(0, push.lstNotInstalled.Items.Count + push.lstInstalled.Items.Count)
        push.Close()
    End Sub

    <Fact>
    Public Sub EditingASuiteListsItsMembersAndTheInventoryDetails()
        EmptyDatabase()
        Dim office = RegisterApp("Office", "office.exe")
        ' Makes Word a member of Office.
        Sql("update tblRegisteredApps set ParentAppNo=@p0 where AppNo=@p1", office, RegisterApp("Word", "winword.exe"))
        Sql("insert into tblAudit (AppName, Lang, Ver, UninstallString, InstallLocation) values ('Office 2010', 'EN', '14', 'remove.exe', 'C:\Office')")
        Dim app = AppDialog(office)
        ' The suite with a member cannot itself be put in a suite, and its members can be shown.
        Assert.False(app.cmbSuite.Enabled)
        Assert.True(app.btnShowSuite.Visible)
        ' The inventory choices come from tblAudit.
        Assert.Contains("Office 2010", app.cmbInv.Items.Cast(Of String))
        app.cmbInv.Text = "Office 2010"
        Using answers As New Dialogs(Sub(f)
                                         If TypeOf f Is frmSuiteMembers Then
                                             Assert.Equal({"Word"}, CType(f, frmSuiteMembers).lstSuiteMembers.Items.Cast(Of String))
                                         End If
                                         ' Each dialog is closed after its check, so Seen counts
                                         ' the member form and the details message.
                                         f.Close()
                                     End Sub)
            Handler(app, "btnShowSuite_Click")
            Handler(app, "btnDetails_Click")
            Assert.Equal(2, answers.Seen.Count)
            ' The details are joined with vbCr, one field per line.
            Assert.StartsWith("Application Name = Office 2010" & vbCr & "Language = EN" & vbCr & "Version = 14" & vbCr & "Uninstall String = remove.exe", answers.Seen(1))
        End Using
        app.Close()
    End Sub
End Class
