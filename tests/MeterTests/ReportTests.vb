Imports MeterUI

''' <summary>The Reports tab: each report's table-filling steps, then the list its form binds.</summary>
Public Class ReportTests
    ''' <summary>
    ''' Opens a fresh main window, runs one report handler with every dialog answered OK, and
    ''' returns the texts shown, which is the report's title when it opens normally.
    ''' </summary>
    Private Function Report(ByVal Click As String) As List(Of String)
        Using main As New frmSoftwareMetering
            main.Show()
            Using shown As New Dialogs(DialogResult.OK)
                Handler(main, Click)
                Return shown.Seen
            End Using
        End Using
    End Function

    Private Sub AddApp(ByVal Name As String, ByVal Licences As Integer, ByVal Metered As Integer, ByVal Audited As Integer)
        ' InvName equals the description, so the audit rows below, which use that name, match the
        ' app.
        Sql("insert into tblRegisteredApps (Description, Ver, Manufacturer, InvName, ParentAppNo) values (@p0, '1', 'Maker', @p0, '')", Name)
        Dim appNo = Sql("select AppNo from tblRegisteredApps where Description=@p0", Name)
        Sql("insert into tblLicenses (NoOfLicenses, RegisteredAppNo, PurchaseDate, Supplier, Comments) values (@p0, @p1, '2026-01-02', 'Shop', 'none')", Licences, appNo)
        ' Metered and audited rows use workstations PC1 to PCn, one row each.
        For i = 1 To Metered
            Sql("insert into tblRegisteredUsage (AppNo, WorkstationName, UserName) values (@p0, @p1, 'u')", appNo, "PC" & i)
        Next
        For i = 1 To Audited
            Sql("insert into tblAudit (AppName, WorkstationName) values (@p0, @p1)", Name, "PC" & i)
        Next
    End Sub

    Private Function Rows() As String()
        ' Each row is written as name:licences/metered/audited and sorted, so table order does not
        ' matter. The name comes back with the version appended, as in "Over 1".
        Return New OverList().GetOver().Select(Function(u) u.AppName & ":" & u.LicCnt & "/" & u.MeterCnt & "/" & u.AuditCnt).OrderBy(Function(r) r).ToArray()
    End Function

    <Fact>
    Public Sub ComplianceListsEveryAppOverUsageAndSavingsKeepOnlyTheirSideAndEqualIsNeither()
        EmptyDatabase()
        ' Over exceeds its 5 licences on both counts, and Equal matches them. Both is under on
        ' metering (6 of 10) but over on audit (12 of 10), and Spare is under on both.
        AddApp("Over", 5, 7, 7)
        AddApp("Equal", 5, 5, 5)
        AddApp("Both", 10, 6, 12)
        AddApp("Spare", 8, 2, 3)
        Assert.Equal({"License Compliance Report"}, Report("PictureBox5_Click"))
        Assert.Equal({"Both 1:10/6/12", "Equal 1:5/5/5", "Over 1:5/7/7", "Spare 1:8/2/3"}, Rows())
        Assert.Equal({"Over Usage Report"}, Report("PictureBox10_Click"))
        ' The over-usage list keeps only apps where a count exceeds the licences: Over and Both.
        Assert.Equal({"Both 1:10/6/12", "Over 1:5/7/7"}, Rows())
        Report("Label14_Click")
        ' The savings list keeps only apps where a count falls below the licences, so Both appears
        ' in both lists and Equal in neither.
        Assert.Equal({"Both 1:10/6/12", "Spare 1:8/2/3"}, Rows())
        ' Each report layout is embedded as a resource named MeterUI.<name>.rdlc.
        Dim reports = GetType(frmRptOver).Assembly.GetManifestResourceNames()
        For Each name In {"rptComp", "rptOver", "rptSave", "rptInstalled", "rptLicPurch", "rptDenial", "rptDetailedCC"}
            Assert.Contains("MeterUI." & name & ".rdlc", reports)
        Next
        ' a table that can be neither emptied nor filled: each step says so
        Sql("drop table tblTempOverReport")
        Try
            ' Four texts are expected instead of the single title, and Finally recreates the table
            ' with its four columns for the other report tests.
            Assert.Equal(4, Report("PictureBox5_Click").Count)
        Finally
            Sql("CREATE TABLE [dbo].[tblTempOverReport]([AppName] [varchar](255) NULL,[LicCount] [int] NULL,[MeterCount] [int] NULL, [AuditCount] [int] NULL)")
        End Try
    End Sub

    <Fact>
    Public Sub InstalledPurchaseAndDenialReportsListTheirTablesWithAppNames()
        EmptyDatabase()
        AddApp("Paint", 3, 0, 0)
        Dim appNo = Sql("select AppNo from tblRegisteredApps")
        Sql("insert into tblAudit (AppName, Lang, Ver, starttime, WorkstationName, Username, installDate) values ('Paint', 'EN', '2', '2026-01-05 10:00:00', 'PC9', 'ann', '20260101')")
        Sql("insert into tblDenial (DenialTime, AppNo, UserName, PID) values ('2026-02-03 11:00:00', @p0, 'ann', 42)", appNo)
        Assert.Equal({"Installed Applications Report"}, Report("PictureBox11_Click"))
        ' The install date comes back as the same eight-digit text it was stored as, with exactly
        ' one row for the one audit entry.
        Assert.Equal("Paint EN 2 PC9 ann 20260101", New InstalledList().GetInstalled().Select(Function(i) String.Join(" ", i.AppName, i.Lang, i.Ver, i.wkstn, i.UserName, i.InstalDate)).Single())
        Report("PictureBox12_Click")
        Dim purchase = New LicPurchList().GetLicPurch().Single()
        ' The licence name comes from the app, and the supplier and count come from the licence
        ' row.
        Assert.Equal({"Paint", "Shop", "3"}, {purchase.LicenseName, purchase.Supplier, CStr(purchase.NoOfLicenses)})
        Report("PictureBox9_Click")
        Dim denial = New DenialList().GetDenials().Single()
        ' The denial's Description is the app's, looked up through its AppNo.
        Assert.Equal({"ann", "Paint"}, {denial.UserName, denial.Description})
    End Sub

    <Fact>
    Public Sub IndividualUsageReportsTakeTheRowsOfThePickInTheDateRange()
        EmptyDatabase()
        AddApp("Paint", 1, 0, 0)
        Dim appNo = Sql("select AppNo from tblRegisteredApps")
        ' Two runs fall in March, on PC1 and PC2 under different users, and the third falls in
        ' April, outside the range picked below.
        Sql("insert into tblRegisteredUsage (AppNo, startTime, EndTime, WorkstationName, UserName) values " &
            "(@p0, '2026-03-01 09:00:00', '2026-03-01 10:00:00', 'PC1', 'ann'), (@p0, '2026-03-09 09:00:00', '2026-03-09 10:00:00', 'PC2', 'bob'), " &
            "(@p0, '2026-04-01 09:00:00', '2026-04-01 10:00:00', 'PC1', 'ann')", appNo)
        Sql("insert into tblSysCostCentre (CostCentreName) values ('Sales')")
        ' Links the PC2 user to the Sales centre, so a cost-centre pick returns only that run.
        Sql("insert into tblSysUserCostCentreLink (UserName, CostCentreRecordNo) values ('bob', @p0)", Sql("select RecordNo from tblSysCostCentre"))
        ' Opens the selection form in the mode given by Tag, lets the caller set the criteria,
        ' fixes the range to March, and presses OK. It returns the sorted rows of the detail list.
        Dim pick = Function(Kind As String, Choose As Action(Of frmrptselectoverusage)) As String()
                       Dim form As New frmrptselectoverusage With {.Tag = Kind}
                       form.Show()
                       Choose(form)
                       form.dtFrom.Value = New Date(2026, 3, 1)
                       form.dtTo.Value = New Date(2026, 3, 31)
                       Using shown As New Dialogs(DialogResult.OK)
                           Handler(form, "OK_Button_Click")
                       End Using
                       Return New DetailList().GetDetail().Select(Function(d) d.AppName & " " & d.UserName & " " & d.wkstn).OrderBy(Function(r) r).ToArray()
                   End Function
        ' Picking by application returns both March runs and leaves out the April one.
        Assert.Equal({"Paint ann PC1", "Paint bob PC2"}, pick("Application", Sub(f) f.cmbSelect.SelectedIndex = 0))
        ' Picking by cost centre keeps only the Sales member's run.
        Assert.Equal({"Paint bob PC2"}, pick("Detailed", Sub(f)
                                                              f.rdoCost.Checked = True
                                                              f.cmbSelect.SelectedIndex = 0
                                                          End Sub))
        ' Picking by workstation keeps only PC1's March run.
        Assert.Equal({"Paint ann PC1"}, pick("Detailed", Sub(f)
                                                              f.rdoWkstn.Checked = True
                                                              f.cmbSelect.SelectedItem = "PC1"
                                                          End Sub))
    End Sub
End Class
