Imports System.Reflection
Imports CybeTix

''' <summary>The import service's steps, called as its worker thread calls them.</summary>
Public Class ServiceTests
    ''' <summary>
    ''' FromClient, ToClient and Processed, the folders used below, all sit under this data folder.
    ''' </summary>
    Private ReadOnly DataPath As String = Registry.GetValue(ServerKey, "FilePath", "") & "/data"

    ' A service as WorkProcess leaves it before its loop: connected, with the data folder known.
    Private Function Service() As Service1
        EmptyDatabase()
        Dim worker As New Service1
        ' Only the private ServerPath field is set, and the tests call the import and maintenance
        ' steps directly instead of running the loop.
        worker.GetType().GetField("ServerPath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(worker, DataPath)
        Return worker
    End Function

    Private Sub ClientFile(ByVal Name As String, ByVal ParamArray Lines() As String)
        ' In each argument, | stands for the tab that separates fields in client files.
        File.WriteAllLines(Path.Combine(DataPath, "FromClient", Name), Lines.Select(Function(l) l.Replace("|", vbTab)))
    End Sub

    ''' <summary>
    ''' Joins each row's columns with | and writes database nulls as "NULL", so whole rows compare
    ''' as strings.
    ''' </summary>
    Private Function Rows(ByVal Text As String) As String()
        Dim found As New List(Of String)
        Using conn As New SqlConnection(ConnectionString()), cmd As New SqlCommand(Text, conn)
            conn.Open()
            Using reader = cmd.ExecuteReader()
                Do While reader.Read()
                    found.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) If(reader.IsDBNull(i), "NULL", CStr(reader.GetValue(i))))))
                Loop
            End Using
        End Using
        Return found.ToArray()
    End Function

    <Fact>
    Public Sub ImportsAuditAndMeterFilesIntoTheirTablesAndMovesThemToProcessed()
        Dim worker = Service()
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, ParentAppNo) values ('Word', 'winword.exe', 'EN', '14', '')")
        Dim word = Sql("select AppNo from tblRegisteredApps")
        ' Listing explorer.exe here is why its START line below produces no usage row.
        File.WriteAllText(Path.Combine(DataPath, "ToClient", "MeterIgnore.in"), "explorer.exe" & vbCrLf)
        ' Paint is found and then removed a day later, which sets its RemovedDate. Complete files
        ' end with the line of asterisks.
        ClientFile("1_Audit00001PC7.out",
                   "NewAppFound|ann|2026-03-01 08:00:00|Word|14|C:\Office|EN|20260101|uninst.exe",
                   "NewAppFound|ann|2026-03-01 08:00:00|Paint|6|C:\Paint|EN|20250101|unpaint.exe",
                   "AppRemoved|ann|2026-03-02 08:00:00|Paint",
                   "**********")
        ' The workstation, PC7, comes from the end of the file name, and ClientInstall records the
        ' client version 3.1 for it. STOP closes the run with PID 100, and DENY logs a denial for
        ' Word.
        ClientFile("2_Meter00001PC7.out",
                   "ClientInstall|3.1|2026-03-01 07:00:00",
                   "START|ann|2026-03-01 09:00:00|100|winword.exe|C:\word.exe|Word|Maker|14|EN|",
                   "START|ann|2026-03-01 09:05:00|200|calc.exe|C:\calc.exe||Maker|1|EN|calc.exe",
                   "START|ann|2026-03-01 09:06:00|300|explorer.exe|C:\explorer.exe|Explorer|Maker|1|EN|explorer.exe",
                   "STOP|ann|2026-03-01 10:00:00|100",
                   "DENY|ann|2026-03-01 11:00:00|400|winword.exe|14|EN",
                   "**********")
        worker.importagent()
        ' This file has no closing asterisk line and holds a malformed line. It stays in
        ' FromClient, and its one usage row is left open and flagged as importing.
        ClientFile("3_Meter00001PC8.out", "START|bob|2026-03-01 09:00:00|500|winword.exe|C:\word.exe|Word|Maker|14|EN|", "BROKEN")
        ' A file that does not match the naming pattern is still moved to Processed.
        ClientFile("x.out", "odd")
        worker.importagent()
        ' CStr of the RemovedDate value depends on the current culture, and the Replace maps one
        ' such form back to the inserted text.
        Assert.Equal({"Paint|2026-03-02 08:00:00|0", "Word|NULL|0"}, Rows("select AppName, RemovedDate, ImportingFlag from tblAudit order by AppName").Select(Function(r) r.Replace("03/02/2026 08:00:00", "2026-03-02 08:00:00")).ToArray())
        Assert.Equal({"PC7|3.1"}, Rows("select WorkstationName, Version from tblSysWorkstation"))
        Assert.Equal({word & "|100|ann|PC7|False|closed", word & "|500|bob|PC8|True|open"},
                     Rows("select AppNo, PID, UserName, WorkstationName, ImportingFlag, case when EndTime is null then 'open' else 'closed' end from tblRegisteredUsage order by PID"))
        Assert.Equal({"calc.exe|calc.exe"}, Rows("select ProcName, ProductName from tblUnregisteredUsage"))
        Assert.Equal({"Word|ann|400"}, Rows("select Description, UserName, PID from tblDenial"))
        Assert.Equal({"1_Audit00001PC7.out", "2_Meter00001PC7.out", "x.out"}, Directory.GetFiles(Path.Combine(DataPath, "Processed")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
        Assert.Equal({"3_Meter00001PC8.out"}, Directory.GetFiles(Path.Combine(DataPath, "FromClient")).Select(Function(f) Path.GetFileName(f)).ToArray())
        ' the file that failed leaves rows still flagged as importing, which CleanData removes
        Handler(worker, "CleanData")
        ' Only the flagged row from the PC8 file is removed, which leaves the finished Word run.
        Assert.Equal(1, CInt(Sql("select count(*) from tblRegisteredUsage")))
        ' Clears both folders and the ignore list so the other tests start empty.
        For Each folder In {"FromClient", "Processed"}
            For Each f In Directory.GetFiles(Path.Combine(DataPath, folder))
                File.Delete(f)
            Next
        Next
        File.WriteAllText(Path.Combine(DataPath, "ToClient", "MeterIgnore.in"), "")
    End Sub

    <Fact>
    Public Sub WorkerWaitsForTheTablesAndStartsWithoutAnIgnoreList()
        Dim worker = Service()
        Dim field = Function(Name As String) GetType(Service1).GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic)
        ' An empty Initial Catalog leaves CleanData unable to reach the tables, so SQLClean stays
        ' False.
        field("connectionstring").SetValue(worker, ConnectionString().Replace("Initial Catalog=Welvelia;", "Initial Catalog=;"))
        Handler(worker, "CleanData")
        Assert.False(CBool(field("SQLClean").GetValue(worker)))

        Dim ignore As String = Path.Combine(DataPath, "ToClient", "MeterIgnore.in")
        ' Removing the ignore list checks that WorkProcess starts without it.
        File.Delete(ignore)
        Dim failed As Exception = Nothing
        ' WorkProcess runs on its own thread for eight seconds and is then aborted. The abort
        ' exception is expected, and any other exception is kept and fails the assertion.
        Dim running As New Threading.Thread(Sub()
                                                Try
                                                    worker.WorkProcess()
                                                Catch ex As Threading.ThreadAbortException
                                                Catch ex As Exception
                                                    failed = ex
                                                End Try
                                            End Sub)
        running.Start()
        Threading.Thread.Sleep(8000)
        running.Abort()
        running.Join()
        File.WriteAllText(ignore, "")
        Assert.Null(failed)
    End Sub

    <Fact>
    Public Sub StartFindsTheAppWithBlankLanguageOrVersionTheOriginalNameAndBooksSuiteMembersToTheirParent()
        Dim worker = Service()
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, OriginalFilename, UseOriginal, ParentAppNo) values " &
            "('Office', 'office.exe', '', '', '', 0, ''), ('AnyLang', 'tool.exe', '', '2', '', 0, ''), ('Renamed', 'x.exe', 'EN', '5', 'orig.exe', 1, '')")
        Dim office = Sql("select AppNo from tblRegisteredApps where Description='Office'")
        ' Excel is a member of the Office suite.
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, OriginalFilename, UseOriginal, ParentAppNo) values ('Excel', 'excel.exe', 'EN', '14', '', 0, @p0)", office)
        ClientFile("1_Meter00001PC1.out",
                   "START|ann|2026-03-01 09:00:00|1|tool.exe|f|Tool|M|2|FR|",
                   "START|ann|2026-03-01 09:00:00|2|copy.exe|f|Renamed|M|5|EN|orig.exe",
                   "START|ann|2026-03-01 09:00:00|3|excel.exe|f|Excel|M|14|EN|",
                   "START|ann|2026-03-01 09:00:00|4|office.exe|f|Office|M|16|DE|",
                   "**********")
        worker.importagent()
        ' tool.exe in French matches AnyLang, and copy.exe matches Renamed through orig.exe.
        ' Excel's run is booked to its parent, Office, and office.exe version 16 in German matches
        ' Office's blank language and version.
        Assert.Equal({"1|AnyLang", "2|Renamed", "3|Office", "4|Office"},
                     Rows("select u.PID, a.Description from tblRegisteredUsage u, tblRegisteredApps a where u.AppNo=a.AppNo order by u.PID"))
        File.Delete(Path.Combine(DataPath, "Processed", "1_Meter00001PC1.out"))
    End Sub

    <Fact>
    Public Sub MaintenancePurgesOnlyRowsPastTheirMonthsAndKeepsOpenRuns()
        Dim worker = Service()
        Registry.SetValue(ServerKey, "AuditDelete", "6")
        Registry.SetValue(ServerKey, "MeterDelete", "3")
        ' old is one day past the given months and recent is one day inside them.
        Dim old = Function(months As Integer) Today.AddMonths(-months).AddDays(-1)
        Dim recent = Function(months As Integer) Today.AddMonths(-months).AddDays(1)
        Sql("insert into tblAudit (AppName, starttime) values ('old', @p0), ('new', @p1)", old(6), recent(6))
        ' The open run, with a NULL EndTime, starts as far back as the old row but must survive
        ' the purge.
        Sql("insert into tblRegisteredUsage (UserName, startTime, EndTime) values ('old', @p0, @p0), ('new', @p1, @p1), ('open', @p0, NULL)", old(3), recent(3))
        ' The old row here is gone while the recent one stays, which puts the cutoff for
        ' unregistered usage between one day over and one day under two months.
        Sql("insert into tblUnregisteredUsage (UserName, starttime, endTime) values ('old', @p0, @p0), ('new', @p1, @p1)", old(2), recent(2))
        Handler(worker, "MaintAgent")
        Assert.Equal({"new"}, Rows("select AppName from tblAudit"))
        Assert.Equal({"new", "open"}, Rows("select UserName from tblRegisteredUsage order by UserName"))
        Assert.Equal({"new"}, Rows("select UserName from tblUnregisteredUsage"))
        ' the console's check box turns the usage plan off, and the service then keeps old runs
        Sql("insert into tblRegisteredUsage (UserName, startTime, EndTime) values ('old', @p0, @p0)", old(3))
        Using main As New MeterUI.frmSoftwareMetering, messages As New Dialogs(DialogResult.OK)
            main.Show()
            ' Unticking the box disables its button and turns off the usage purge, so the old row
            ' inserted above is kept.
            main.chkMeterMaint.Checked = False
            Assert.False(main.btnMeterMaint.Enabled)
            Handler(worker, "MaintAgent")
            ' The box is ticked again and both month values are set back to 24 so the other tests
            ' see the usual settings.
            main.chkMeterMaint.Checked = True
        End Using
        Assert.Equal({"new", "old", "open"}, Rows("select UserName from tblRegisteredUsage order by UserName"))
        Registry.SetValue(ServerKey, "AuditDelete", "24")
        Registry.SetValue(ServerKey, "MeterDelete", "24")
    End Sub

    <Fact>
    Public Sub IntersiteSendsFinishedUsageOnceAndKeepsRowsWhoseAppTheParentLacks()
        Dim here As String = ConnectionString()
        ' An empty result from setting up the second server means no errors, and ConnectionString
        ' then points at that database.
        Assert.Empty(SetupDatabase(Env("TEST_SQL_SERVER2"), Env("TEST_SQL_PASSWORD")))
        ' Filler takes the parent's first AppNo, so Word's AppNo differs between the two databases
        ' and the sent row has to be remapped.
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, ParentAppNo) values ('Filler', 'f.exe', '', '', ''), ('Word at parent', 'winword.exe', 'EN', '14', '')")
        Dim parentWord = Sql("select AppNo from tblRegisteredApps where Exe='winword.exe'")
        Dim parent As String = ConnectionString()
        Registry.SetValue(ServerKey, "DataSource", here)
        Dim worker = Service()
        Sql("insert into tblRegisteredApps (Description, Exe, Lang, Ver, ParentAppNo) values ('Word', 'winword.exe', 'EN', '14', ''), ('Local', 'local.exe', 'EN', '1', '')")
        Dim word = Sql("select AppNo from tblRegisteredApps where Exe='winword.exe'")
        Dim local = Sql("select AppNo from tblRegisteredApps where Exe='local.exe'")
        ' Four runs: one finished, one still open, one for an app the parent lacks, and one still
        ' flagged as importing.
        Sql("insert into tblRegisteredUsage (AppNo, UserName, WorkstationName, startTime, EndTime, ImportingFlag) values (@p0, 'done', 'PC1', '2026-03-01 09:00:00', '2026-03-01 10:00:00', 0), (@p0, 'open', 'PC1', '2026-03-01 09:00:00', NULL, 0), (@p1, 'unknown', 'PC1', '2026-03-01 09:00:00', '2026-03-01 10:00:00', 0), (@p0, 'importing', 'PC1', '2026-03-01 09:00:00', '2026-03-01 10:00:00', 1)", word, local)
        Sql("insert into tblUnregisteredUsage (ProcName, UserName, starttime, endTime, ImportingFlag) values ('calc.exe', 'done', '2026-03-01 09:00:00', '2026-03-01 10:00:00', 0), ('calc.exe', 'importing', '2026-03-01 09:00:00', '2026-03-01 10:00:00', 1)")

        ' With a parent that cannot be reached, nothing is marked as sent.
        Registry.SetValue(ServerKey, "IntersiteParent", "127.0.0.1,1")
        Handler(worker, "ExecuteIntersite")
        Assert.Equal(0, CInt(Sql("select count(*) from tblRegisteredUsage where ReplFlag=1")))

        Registry.SetValue(ServerKey, "IntersiteParent", Env("TEST_SQL_SERVER2"))
        ' Running twice shows that each row is sent once. Only finished, non-importing rows whose
        ' app exists at the parent get ReplFlag 1.
        Handler(worker, "ExecuteIntersite")
        Handler(worker, "ExecuteIntersite")
        Assert.Equal({"done|1", "importing|NULL", "open|NULL", "unknown|NULL"}, Rows("select UserName, ReplFlag from tblRegisteredUsage order by UserName"))
        Assert.Equal({"done|1", "importing|NULL"}, Rows("select UserName, ReplFlag from tblUnregisteredUsage order by UserName"))
        ' Pointing DataSource at the parent shows what arrived there. A single row under the
        ' parent's own AppNo confirms both the remapping and the single send.
        Registry.SetValue(ServerKey, "DataSource", parent)
        Assert.Equal({parentWord & "|done|PC1"}, Rows("select AppNo, UserName, WorkstationName from tblRegisteredUsage"))
        Assert.Equal({"calc.exe|done"}, Rows("select ProcName, UserName from tblUnregisteredUsage"))
        ' DataSource is set back to the local database for the other tests.
        Registry.SetValue(ServerKey, "DataSource", here)
    End Sub
End Class
