' Runs as a Windows service whose single worker thread turns tab-separated files dropped by client
' machines into rows of a SQL Server database and keeps that database trimmed. OnStart starts the
' thread on WorkProcess, which first waits for the registry's InstallComplete flag. It then calls
' CleanData every 5 seconds until the database answers, and after that wakes every 5 seconds to
' run importagent about every 15 seconds and MaintAgent hourly after a first delay of 6 minutes.
' Imported rows carry ImportingFlag 1 until a file's end-marker line sets them to 0, and CleanData
' deletes rows still at 1 when the service next starts. The worker raises ThreadSafeToClose only
' while sleeping, and OnStop waits for it before aborting the thread; most settings are read from
' the registry each time they are needed, and log lines are appended to ServiceDebug.txt beside
' the executable.
Imports System.ServiceProcess
Imports System.IO

''' <summary>
''' Service object driven by the service control manager through OnStart and OnStop; the fields
''' below are shared between that control thread and the one worker thread, and the
''' ThreadSafeToClose flag is the only coordination between them.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Service1
    Inherits System.ServiceProcess.ServiceBase

#Region " Component Designer generated code "

    ''' <summary>
    ''' Construction also runs the field initializers of the Declarations region right after
    ''' MyBase.New, so the DataSource registry read and the creation of the still unstarted worker
    ''' thread happen here, before OnStart.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'UserService overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally lets the base class release its own resources even when disposing the
        ' designer container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' The main entry point for the process
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object.
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New Service1}

        ' Run hands the array to the service control manager and blocks until every service in it
        ' has stopped; here the array holds a single Service1.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.ServiceName = "Service1"
    End Sub

#End Region


#Region " Declarations "
    ''' <summary>
    ''' Connection string for every local database call. This first read happens at construction;
    ''' WorkProcess reads DataSource again once InstallComplete is set and overwrites it, so a value
    ''' written by setup after the service started is still picked up.
    ''' </summary>
    Dim connectionstring As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "DataSource", "")
    ''' <summary>
    ''' Handshake with OnStop: the worker sets this True just before each 5-second sleep and back to
    ''' False on waking, so OnStop waits for one of those sleeps before aborting the thread.
    ''' </summary>
    Private ThreadSafeToClose As Boolean
    ''' <summary>
    ''' Read once in OnStart; when True, failures and progress steps are appended to the log file.
    ''' Some failure messages below are written whether or not it is set.
    ''' </summary>
    Private Debug As Boolean
    ''' <summary>
    ''' Gates the most frequent messages: one per loop pass, one per import of each line type and
    ''' one per ignore-list entry, which can grow the log quickly.
    ''' </summary>
    Private DetailedDebug As Boolean
    Private strFilePath As String = My.Application.Info.DirectoryPath & "\Data\"
    ''' <summary>
    ''' Folder of the running executable; every log line goes to ServiceDebug.txt inside it,
    ''' appended through WriteAllText's append argument.
    ''' </summary>
    Private strDebugPath As String = My.Application.Info.DirectoryPath

    Private ImportInterval As Long
    ''' <summary>
    ''' Set True only by CleanData, and only after its first connection opened and its first count
    ''' query succeeded; WorkProcess stays in its cleanup loop until then.
    ''' </summary>
    Private SQLClean As Boolean = False
    ''' <summary>
    ''' Built with the object and started once in OnStart; a Thread instance cannot be started
    ''' twice, so one Service1 serves one start of the service.
    ''' </summary>
    Dim thread As New Threading.Thread(AddressOf WorkProcess)
    ''' <summary>
    ''' Holds the string array read from ToClient\MeterIgnore.in, one process name per line. It
    ''' stays Nothing until a read succeeds, and CheckIgnore loops over it, so the START handling of
    ''' an unregistered app needs it loaded.
    ''' </summary>
    Private MeterIgnoreList As Object
    ''' <summary>
    ''' FilePath registry value with \data appended, set once in WorkProcess before the first
    ''' importagent call; importagent looks for the ignore list under it.
    ''' </summary>
    Private ServerPath As String
    ''' <summary>
    ''' Write time of the ignore-list file at its last successful load; a different write time
    ''' triggers a reload.
    ''' </summary>
    Private ignoredate As Date
    ''' <summary>
    ''' Most recent write time read from the ignore-list file, compared with ignoredate.
    ''' </summary>
    Private NewFileDate As Date


#End Region

    ''' <summary>
    ''' Returns quickly after starting the worker, so all waiting for installation and for the
    ''' database happens off the control thread and the start request is not held up.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)

        If DetailedDebug = True Then
            DetailedDebug = True
            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "DetailedDebug Enabled : " & Date.Now & vbCrLf, True)
        End If

        ' Val turns the registry string into a number, so "1" or any non-zero numeric text enables
        ' Debug, while "0", text that does not start with a number, or the default "0" for a
        ' missing value leaves it off. This flag comes from the client key, not the Server key the
        ' rest of the service reads.
        Debug = Val(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\client", "Debug", "0")) <> 0
        ' Written whether or not Debug is set, so each service start leaves at least this line in
        ' the log.
        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Debug = " & Debug & vbCrLf, True)
        If Debug = True Then
            Debug = True
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Debug Enabled : " & Date.Now & vbCrLf, True)
        End If

        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "About to load startup heartbeat.dat from " & strFilePath & vbCrLf, True)
        ' Started only after Debug is set, because the worker reads that field throughout.
        thread.Start()

    End Sub

    ''' <summary>
    ''' Spins until the worker reports it is sleeping, then aborts the thread. While the worker is
    ''' busy in a long import or maintenance pass, the stop request waits for it to reach its next
    ''' sleep.
    ''' </summary>
    Protected Overrides Sub OnStop()
        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Service Stop Received" & vbCrLf, True)
        ' Rechecks the shared field continuously until the worker is inside one of its sleeps, for
        ' as long as that takes.
        Do Until ThreadSafeToClose = True
        Loop
        If ThreadSafeToClose = True Then
            ' Abort raises ThreadAbortException in the worker thread, ending it from the sleep it
            ' was found in.
            thread.Abort()
        End If
        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Service Stopped Successfully" & vbCrLf, True)

    End Sub


    ''' <summary>
    ''' Worker thread body with three phases run in order: wait for installation, wait for CleanData
    ''' to succeed, then loop on the import and maintenance timers. It ends only when an exception
    ''' escapes it or OnStop aborts the thread.
    ''' </summary>
    Public Sub WorkProcess()
        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Checking if Installed Successfully" & vbCrLf, True)

        ' Polls every 5 seconds while InstallComplete reads "False" or blank. A missing value
        ' takes the default "False"; a missing key makes GetValue return Nothing, which Trim turns
        ' into "", so that also keeps waiting. Any other text, such as "True", ends the wait.
        Do While My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "InstallComplete", "False") = "False" _
         Or Trim(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "InstallComplete", "False")) = ""
            ' The flag is raised only around the sleep, so a stop request during the installation
            ' wait is honored within about 5 seconds.
            ThreadSafeToClose = True
            System.Threading.Thread.Sleep(5000)
            ThreadSafeToClose = False

        Loop
        ' Reread now because setup may have written DataSource after the service object was
        ' constructed.
        Dim strConnectionString As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "DataSource", "")
        connectionstring = strConnectionString

        ' Written unconditionally, once per service start, to mark the end of the installation
        ' wait.
        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Now & " : " & "InstallComplete" & vbCrLf, True)
        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Checking if SQL Alive, datasource = " & strConnectionString & vbCrLf, True)

        'Checking if the SQL is on and is connectable
        Do Until SQLClean = True
            ' CleanData exits early without setting SQLClean when it cannot open a connection or
            ' run its first count, so the worker retries every 5 seconds until the database
            ' answers. Once it gets through, it also prunes old processed files.
            CleanData()
            ThreadSafeToClose = True
            System.Threading.Thread.Sleep(5000)
            ThreadSafeToClose = False
        Loop


        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "SQL is Alive" & vbCrLf, True)

        ' First import about 5 seconds from now and first maintenance 360 seconds (6 minutes) from
        ' now. Deadlines are checked only after each 5-second sleep, so a run starts on the first
        ' wake-up past its time; the first import usually comes on the first pass.
        Dim Importdate As Date = DateAndTime.Now.AddSeconds(5)
        Dim Maintdate As Date = DateAndTime.Now.AddSeconds(360)

        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Starting Main Process" & vbCrLf, True)

        ' Registry FilePath plus \data, the same base that importagent uses for FromClient and
        ' Processed; read once here for the location of the ignore list.
        ServerPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "FilePath", "") & "\data"

        ' For a missing file, GetLastWriteTime returns a fixed placeholder time rather than
        ' throwing, so the comparison below still differs and it is the read inside the Try that
        ' fails.
        NewFileDate = File.GetLastWriteTime(ServerPath & "\ToClient\MeterIgnore.in")
        ' Any change in the write time reloads the list, including a restored older file.
        ' ignoredate starts at Date's default value, so the first check always loads. A missing
        ' file is left for importagent to load once it appears, as it does on each run.
        Try
            If NewFileDate <> ignoredate Then
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "About to load new ignore list" & vbCrLf, True)

                MeterIgnoreList = System.IO.File.ReadAllLines(ServerPath & "\ToClient\MeterIgnore.in")
                ' Updated only after a successful read, so a failed read is tried again on the
                ' next import pass.
                ignoredate = NewFileDate
            End If
        Catch
        End Try

        ' Each pass sleeps 5 seconds with ThreadSafeToClose raised, then checks the two deadlines;
        ' import runs before maintenance when both are due in the same pass.
        Do While True
            ThreadSafeToClose = True
            System.Threading.Thread.Sleep(5000)
            ThreadSafeToClose = False

            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : Execute 2 seconds" & vbCrLf, True)


            ' Importdate is reset only after importagent returns, so the next import is 15 seconds
            ' after this one finishes, not after it started. Example: an import starting at t and
            ' taking 40 seconds puts the next one on the first wake-up after t+55.
            If DateTime.Now > Importdate Then
                If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : Execute Import handler" & vbCrLf, True)
                importagent()
                Importdate = DateAndTime.Now.AddSeconds(15)
                If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : Import Handler Completed" & vbCrLf, True)
            End If

            ' Same pattern for maintenance: after the first run at about 6 minutes, each run is
            ' scheduled one hour after the previous one ends.
            If DateTime.Now > Maintdate Then
                If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : Execute Maintenance handler" & vbCrLf, True)
                MaintAgent()
                Maintdate = DateAndTime.Now.AddMinutes(60)
            End If

        Loop

    End Sub


    ''' <summary>
    ''' Runs three steps in order, each behind its own Server registry flag: purge old audit rows,
    ''' send finished usage to a parent site when enterprise intersite is on, and purge old usage
    ''' rows. Database failures inside each delete are caught and logged only with Debug on, and
    ''' later steps still run.
    ''' </summary>
    Private Sub MaintAgent()
        'Audit maintenance
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "InvMaint", "True") = "True" Then
            Dim intMonths As Short
            ' AuditDelete is a month count with default "24"; CType to Short throws if the value
            ' is not numeric, and that exception is outside the Try, so it leaves MaintAgent and
            ' reaches WorkProcess.
            intMonths = CType(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "AuditDelete", "24"), Short)
            ' AddMonths on today's midnight gives the same day that many months back, clamped to
            ' the last day of a shorter month. Example: one month back from the 31st of a 31-day
            ' month lands on the 30th, or on the last day of February, when the earlier month is
            ' shorter.
            Dim Saveddate As Date = DateAndTime.Today.AddMonths(-intMonths)
            ' Today carries no time of day, so the literal ends in 00:00:00 and any row whose
            ' starttime is at or before that midnight is deleted.
            Dim convertedDate As Object = Saveddate.ToString("yyyy-MM-dd HH:mm:ss")
            Dim strSqlDel As String = "Delete from tblAudit where starttime<='" & convertedDate & "'"
            Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
            Dim sqlDel As New SqlClient.SqlCommand(strSqlDel, sqlCon)
            Try
                sqlCon.Open()
                sqlDel.ExecuteNonQuery()
            Catch ex As Exception
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to perform maintenance on tblAudit" & ex.Message & vbCrLf, True)
            End Try
            sqlCon.Close()
        End If


        ' Intersite needs both Enterprise and Intersite set to "True" and, checked below, a
        ' non-empty IntersiteParent.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "Enterprise", "False") = "True" _
        AndAlso My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "Intersite", "False") = "True" Then

            'Run Intersite Synchronisation
            Dim hours As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteHours", "111111111111111111111111")
            Dim Parent As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteParent", "")
            If Parent <> "" Then
                ' IntersiteHours holds one character per hour of the day and Mid is 1-based, so
                ' hour 0 reads character 1 and hour 23 reads character 24. Example: at 14:20,
                ' character 15 must be "1". A string shorter than 24 characters gives "" for the
                ' missing hours, which skips them, and since MaintAgent runs about hourly, each
                ' enabled hour gets about one send.
                Dim intHour As Short = CType(Hour(Now), Short)
                If Mid(hours, intHour + 1, 1) = "1" Then ExecuteIntersite()
            End If
        End If


        'Snapshot Maintenance

        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "MeterMaint", "True") = "True" Then
            Dim intMonths As Short
            ' MeterDelete is a separate month count for registered usage, also defaulting to "24"
            ' and also converted outside any Try.
            intMonths = CType(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "MeterDelete", "24"), Short)
            Dim Saveddate As Date = DateAndTime.Today.AddMonths(-intMonths)
            Dim convertedDate As Object = Saveddate.ToString("yyyy-MM-dd HH:mm:ss")
            ' Rows still running have a NULL Endtime, which the <= comparison never matches in
            ' SQL, so only finished runs are purged; open runs wait for a STOP or METERSTART line
            ' to close them.
            Dim strSqlDel As String = "Delete from tblRegisteredUsage where Endtime<='" & convertedDate & "'"
            Dim sqlcon1 As New SqlClient.SqlConnection(connectionstring)
            Dim sqlDel1 As New SqlClient.SqlCommand(strSqlDel, sqlcon1)
            Try
                sqlcon1.Open()
                sqlDel1.ExecuteNonQuery()
            Catch ex As Exception
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to perform maintenance on tblRegisteredUsage" & ex.Message & vbCrLf, True)
            End Try
            sqlcon1.Close()


            Saveddate = DateAndTime.Today.AddMonths(-2) ' this maintains the UnRegisteredUsage to a fixed 2 month, not user configurible.
            convertedDate = Saveddate.ToString("yyyy-MM-dd HH:mm:ss")
            ' Same NULL rule as above: only unregistered runs that have ended are removed.
            strSqlDel = "Delete from tblUnRegisteredUsage where Endtime<='" & convertedDate & "'"
            Dim sqlcon2 As New SqlClient.SqlConnection(connectionstring)
            Dim sqlDel2 As New SqlClient.SqlCommand(strSqlDel, sqlcon2)
            Try
                sqlcon2.Open()
                sqlDel2.ExecuteNonQuery()
            Catch ex As Exception
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to perform maintenance on tblUnregisteredUsage" & ex.Message & vbCrLf, True)
            End Try
            sqlcon2.Close()

        End If

    End Sub

    ''' <summary>
    ''' Opens one connection to the parent site and sends unregistered usage first, then registered
    ''' usage, both through SendIntersite on that connection. If the parent cannot be reached, it
    ''' logs and returns, and the rows keep ReplFlag NULL for the next enabled hour.
    ''' </summary>
    Private Sub ExecuteIntersite()
        ' Prepare to execute intersite if needed
        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "About to execute intersite" & vbCrLf, True)

        Dim RunIntersite As Boolean = True

        ' The parent site is the SQL Server named in IntersiteParent, reached with this site's login
        ' and catalog.
        Dim ParentBuilder As New SqlClient.SqlConnectionStringBuilder(connectionstring)
        ParentBuilder.DataSource = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "IntersiteParent", "")
        Dim ParentCon As New SqlClient.SqlConnection(ParentBuilder.ConnectionString)
        Try
            ' Opening the parent first means an unreachable parent is reported once, before any
            ' local rows are read.
            ParentCon.Open()
        Catch ex As Exception
            ' Logged whether or not Debug is set, so a parent connection problem leaves a trace
            ' without Debug.
            My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to reach intersite parent " & ParentBuilder.DataSource & ". " & ex.Message & vbCrLf, True)
            Exit Sub
        End Try
        ' One Try covers both sends: an exception in the first skips the second. Rows already sent
        ' keep ReplFlag=1 and the rest are picked up on the next run.
        Try
            ' Finished usage only (EndTime set) of a finished import (ImportingFlag=0) that has not been sent before (ReplFlag NULL).
            SendIntersite(ParentCon, "Select RecordNo, ProcName, Lang, Ver, starttime, endTime, Manufacturer, AppName, UserName, PID, FileName, ProductName, WorkstationName, OriginalExeName from tblUnRegisteredUsage where EndTime is not null and ImportingFlag=0 and ReplFlag is null", "tblUnRegisteredUsage", "RecordNo")
            ' A registered run goes to the parent's app with the same Exe, Lang and Ver; a run
            ' whose app the parent lacks stays unsent and is tried again next time.
            SendIntersite(ParentCon, "Select u.Recordno, a.Exe, a.Lang, a.Ver, u.startTime, u.EndTime, u.PID, u.FileName, u.WorkstationName, u.UserName from tblRegisteredUsage u, tblRegisteredApps a where u.AppNo = a.AppNo and u.EndTime is not null and u.ImportingFlag=0 and u.ReplFlag is null", "tblRegisteredUsage", "Recordno")
        Catch ex As Exception
            My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to complete intersite. " & ex.Message & vbCrLf, True)
        End Try
        ' Closing after the Try also covers the case where a send threw part way through.
        ParentCon.Close()

    End Sub

    ''' <summary>
    ''' Copies the rows strSqlSel reads here into the same table at the parent, then sets ReplFlag=1
    ''' on each row sent. The first column is the row's key here; the rest are copied by name,
    ''' except that Exe, Lang and Ver of a registered run name the parent's app.
    ''' </summary>
    Private Sub SendIntersite(ByVal ParentCon As SqlClient.SqlConnection, ByVal strSqlSel As String, ByVal Table As String, ByVal KeyName As String)
        ' Rows are copied into memory and the reader's connection is closed before sending,
        ' because the same sqlCon is reopened for each ReplFlag update below, and a connection
        ' cannot run another command while a reader is open on it.
        Dim Rows As New List(Of Object())
        Dim Names As New List(Of String)
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim sqlSel As New SqlClient.SqlCommand(strSqlSel, sqlCon)
        sqlCon.Open()
        Dim reader As SqlClient.SqlDataReader = sqlSel.ExecuteReader()
        ' Column 0 is the local key and is not copied, so Names starts at the second column;
        ' Names(i - 1) below therefore pairs with Values(i).
        For i As Integer = 1 To reader.FieldCount - 1
            Names.Add(reader.GetName(i))
        Next
        Do While reader.Read
            ' A VB array declaration gives the upper bound, so Values(FieldCount - 1) holds
            ' exactly FieldCount items, which GetValues fills in column order.
            Dim Values(reader.FieldCount - 1) As Object
            reader.GetValues(Values)
            Rows.Add(Values)
        Loop
        sqlCon.Close()

        For Each Values As Object() In Rows
            ' A fresh copy of the names for each row, because the registered-usage branch edits
            ' the list and the next row needs it unchanged.
            Dim Columns As New List(Of String)(Names)
            ' Every copied column becomes a parameter named after it with @ in front, so one name
            ' list can build both the column list and the value list of the Insert.
            Dim sqlIns As New SqlClient.SqlCommand("", ParentCon)
            For i As Integer = 1 To Values.Length - 1
                sqlIns.Parameters.AddWithValue("@" & Names(i - 1), Values(i))
            Next
            If Table = "tblRegisteredUsage" Then
                ' The parent's row is found by the app's Exe, Lang and Ver, which are Values(1),
                ' Values(2) and Values(3) in the registered-usage select, rather than by copying
                ' this site's AppNo.
                Dim sqlApp As New SqlClient.SqlCommand("Select Appno from tblRegisteredApps Where Exe=@Exe and lang=@Lang and ver=@Ver", ParentCon)
                sqlApp.Parameters.AddWithValue("@Exe", Values(1))
                sqlApp.Parameters.AddWithValue("@Lang", Values(2))
                sqlApp.Parameters.AddWithValue("@Ver", Values(3))
                Dim ParentAppNo As Object = sqlApp.ExecuteScalar()
                ' ExecuteScalar gives Nothing when no row matches and DBNull when AppNo is NULL;
                ' either way the row is skipped with no insert and no ReplFlag update.
                If ParentAppNo Is Nothing OrElse IsDBNull(ParentAppNo) Then Continue For
                ' Example: the registered select's names after the key are Exe, Lang, Ver,
                ' startTime, EndTime, PID, FileName, WorkstationName, UserName; removing the first
                ' three and inserting AppNo gives AppNo, startTime, EndTime, PID, FileName,
                ' WorkstationName, UserName.
                Columns.RemoveRange(0, 3)
                Columns.Insert(0, "AppNo")
                sqlIns.Parameters.AddWithValue("@AppNo", ParentAppNo)
            End If
            ' ImportingFlag is written as 0, a value CleanData's deletes do not touch. Example for
            ' unregistered usage: Insert into tblUnRegisteredUsage (ImportingFlag, ProcName, Lang,
            ' Ver, starttime, ...) Values (0, @ProcName, @Lang, @Ver, @starttime, ...).
            sqlIns.CommandText = "Insert into " & Table & " (ImportingFlag, " & String.Join(", ", Columns) & ") Values (0, @" & String.Join(", @", Columns) & ")"
            ' The parent insert happens before the local flag is set, so if the update below fails
            ' the row is sent again on the next run.
            sqlIns.ExecuteNonQuery()

            ' Table and KeyName come from ExecuteIntersite's fixed arguments; only the key value
            ' is a parameter.
            Dim sqlUpd As New SqlClient.SqlCommand("Update " & Table & " set ReplFlag=1 where " & KeyName & "=@Key", sqlCon)
            sqlUpd.Parameters.AddWithValue("@Key", Values(0))
            ' The local connection is opened and closed around each single update.
            sqlCon.Open()
            sqlUpd.ExecuteNonQuery()
            sqlCon.Close()
            ' One log line per sent row, only with Debug on.
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Intersite sent " & Table & " row " & Values(0) & vbCrLf, True)
        Next
    End Sub

    ''' <summary>
    ''' Recovers from an interrupted import at startup by deleting rows still marked ImportingFlag=1
    ''' in tblAudit, tblRegisteredUsage and tblUnRegisteredUsage. Only a failed first open or first
    ''' count returns early without setting SQLClean; later failures are logged and skipped, and the
    ''' method still sets SQLClean and calls DeleteOldFiles. One connection object is opened and
    ''' closed around each command.
    ''' </summary>
    Private Sub CleanData()
        'clean any files that may have got partially imported due to lockup or server problem.
        Dim strSqlSel As String = "Select count(*) from  tblAudit where ImportingFlag=1"
        ' Count of flagged tblAudit rows; stays 0 if the query is not reached.
        Dim count As Long
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim sqlSel As New SqlClient.SqlCommand(strSqlSel, sqlCon)
        Try
            sqlCon.Open()
        Catch Ex As Exception
            ' Exiting here leaves SQLClean False, which is what makes WorkProcess call again after
            ' its sleep.
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - There is a file that has only been partially imported.  Cleanup will now be performed. " & Ex.Message & vbCrLf, True)
            Exit Sub
        End Try
        Try
            ' The count comes back as an Object and is converted to Long implicitly.
            count = sqlSel.ExecuteScalar
        Catch Ex As Exception
            ' A missing table also means the database is not ready yet: retried after the sleep.
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to check count for tblAudit cleanup. " & Ex.Message & vbCrLf, True)
            sqlCon.Close()
            Exit Sub
        End Try
        sqlCon.Close()
        ' Any non-zero count reads as True, so the delete runs only when flagged rows exist.
        If count Then
            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - There is a file that has only been partially imported.  Cleanup will now be performed" & vbCrLf, True)
            Dim strSqlDel As String = "Delete from  tblAudit where ImportingFlag=1"
            ' The closed sqlCon is reused for the delete; a closed SqlConnection can be opened
            ' again with the same connection string.
            Dim SqlDel As New SqlClient.SqlCommand(strSqlDel, sqlCon)
            Try
                sqlCon.Open()
                SqlDel.ExecuteScalar()
            Catch Ex As Exception
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to perform tblAudit cleanup. " & Ex.Message & vbCrLf, True)
            End Try
            sqlCon.Close()
        End If

        'Clean up tblregisteredusage
        strSqlSel = "Select count(*) from  tblRegisteredUsage where ImportingFlag=1"
        Dim SqlSel1 As New SqlClient.SqlCommand(strSqlSel, sqlCon)
        Dim count1 As Long
        Try
            sqlCon.Open()
            ' A failed count leaves count1 at 0, so the delete below is skipped rather than run
            ' without a count.
            count1 = SqlSel1.ExecuteScalar
        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to check count for tblRegisteredUsage cleanup. " & Ex.Message & vbCrLf, True)
        End Try
        sqlCon.Close()
        ' Same test as for tblAudit: any non-zero count triggers the delete.
        If count1 Then
            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - There is a file that has only been partially imported.  Cleanup will now be performed" & vbCrLf, True)
            Dim strSqlDel1 As String = "Delete from  tblRegisteredUsage where ImportingFlag=1"
            Dim SqlDel1 As New SqlClient.SqlCommand(strSqlDel1, sqlCon)
            Try
                sqlCon.Open()
                SqlDel1.ExecuteScalar()
            Catch Ex As Exception
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to perform tblRegisteredUsage cleanup. " & Ex.Message & vbCrLf, True)
            End Try
            sqlCon.Close()
        End If

        'Clean up tblunregistered
        strSqlSel = "Select count(*) from  tblUnRegisteredUsage where ImportingFlag=1"
        Dim SqlSel2 As New SqlClient.SqlCommand(strSqlSel, sqlCon)
        Dim count2 As Long
        Try
            sqlCon.Open()
            count2 = SqlSel2.ExecuteScalar
        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to Count tblUnRegisteredUsage cleanup. " & Ex.Message & vbCrLf, True)
        End Try
        sqlCon.Close()
        If count2 Then
            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - There is a file that has only been partially imported.  Cleanup will now be performed" & vbCrLf, True)
            Dim strSqlDel2 As String = "Delete from  tblUnRegisteredUsage where ImportingFlag=1"
            Dim SqlDel2 As New SqlClient.SqlCommand(strSqlDel2, sqlCon)
            Try
                sqlCon.Open()
                SqlDel2.ExecuteScalar()
            Catch Ex As Exception
                If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to perform tblUnRegisteredUsage cleanup. " & Ex.Message & vbCrLf, True)
            End Try
            sqlCon.Close()
        End If

        ' Set even when a later count or delete failed, so the worker can move on; rows that
        ' survived keep their flag until a later start.
        SQLClean = True
        ' Old processed files are pruned here, so this happens once per service start, not on the
        ' hourly maintenance.
        DeleteOldFiles()

    End Sub


    'Called during meter import routine
    Private Function CheckWorkstationExists(CLientName) As Boolean
        ' Quotes in the name are doubled so the literal stays valid. A failed query leaves count
        ' at 0, which reads as a new workstation and sends importagent down the insert path.
        Dim strSqlsel As String = "Select count(WorkstationName) from tblSysWorkstation where WorkstationName='" & Replace(CLientName, "'", "''") & "'"
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim sqlSel As New SqlClient.SqlCommand(strSqlsel, sqlCon)
        Dim count As Integer
        Try
            sqlCon.Open()
            count = sqlSel.ExecuteScalar()
        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to Check Workstation Exists" & Ex.Message & vbCrLf, True)
        End Try
        sqlCon.Close()
        ' count(WorkstationName) counts matching non-NULL names, so any existing row gives True.
        If count > 0 Then Return True Else Return False

    End Function

    ''' <summary>
    ''' Looks up UseOriginal for the original file name with progressively looser matches, stopping
    ''' at the first positive value. Example: for origexe "app.exe", Ver "2.0" and lang "en", the
    ''' tries are lang "en" with Ver "2.0", blank lang with Ver "2.0", lang "en" with blank Ver,
    ''' then both blank. A registration with a blank lang or Ver therefore matches any value of that
    ''' field.
    ''' </summary>
    Private Function CheckOriginal(origexe As String, Ver As String, lang As String) As Boolean
        Dim intOriginal As Integer
        Dim strOriginalSql As String = "Select UseOriginal from tblRegisteredApps where OriginalFilename='" & Replace(origexe, "'", "''") & "' and lang ='" & Replace(lang, "'", "''") & "' and Ver ='" & Replace(Ver, "'", "''") & "'"
        ' GetQueryScalarInt returns 0 both for no row and for a failed query, so either case falls
        ' through to the next, looser try.
        intOriginal = GetQueryScalarInt(strOriginalSql, "Unable to Get Original flag ")
        If intOriginal = 0 Then
            'Try by Ignoring the Lang field
            strOriginalSql = "Select UseOriginal from tblRegisteredApps where OriginalFilename='" & Replace(origexe, "'", "''") & "' and lang ='' and Ver ='" & Replace(Ver, "'", "''") & "'"
            intOriginal = GetQueryScalarInt(strOriginalSql, "Unable to Get Original flag ")
        End If
        If intOriginal = 0 Then
            'Try by Ignoring the Ver field
            strOriginalSql = "Select UseOriginal from tblRegisteredApps where OriginalFilename='" & Replace(origexe, "'", "''") & "' and lang ='" & Replace(lang, "'", "''") & "' and Ver =''"
            intOriginal = GetQueryScalarInt(strOriginalSql, "Unable to Get Original flag ")
        End If
        If intOriginal = 0 Then
            'Try by Ignoring both the Lang and Ver fields
            strOriginalSql = "Select UseOriginal from tblRegisteredApps where OriginalFilename='" & Replace(origexe, "'", "''") & "' and lang ='' and Ver =''"
            intOriginal = GetQueryScalarInt(strOriginalSql, "Unable to Get Original flag ")
        End If

        ' The Integer is returned through the Boolean result type, so any positive UseOriginal
        ' becomes True; zero, a negative value or no match gives False.
        If intOriginal > 0 Then Return intOriginal

        Return False

    End Function

    ''' <summary>
    ''' Runs the query on its own connection and converts the first column of the first row to
    ''' Integer. No row returns Nothing, which converts to 0; a NULL column fails the conversion
    ''' inside the Try and also leaves 0. Errors are logged with the caller's prefix only when Debug
    ''' is on, so callers cannot tell a failure from a missing match.
    ''' </summary>
    Private Function GetQueryScalarInt(ByVal SqlIns, ErrorString) As Integer
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim SqlQuery As New SqlClient.SqlCommand(SqlIns, sqlCon)
        Dim count As Integer
        Try
            sqlCon.Open()
            count = SqlQuery.ExecuteScalar()
        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", ErrorString & Ex.Message & vbCrLf, True)

        End Try
        sqlCon.Close()
        ' Callers treat 0 as not found and move on to their next fallback.
        Return count


    End Function
    'Selecting files from clients folder that ends out and adding the entries in tblaudit
    Public Sub importagent()
        ' Reread from the registry on each run, so a changed FilePath takes effect on the next
        ' pass for the client files, while the ignore list still comes from ServerPath set at
        ' startup.
        Dim ProcessedFilesPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "FilePath", "") & "\data"
        Try
            ' Same reload test as at startup in WorkProcess, repeated on every pass so an updated
            ' ignore list is picked up while the service runs.
            NewFileDate = File.GetLastWriteTime(ServerPath & "\ToClient\MeterIgnore.in")
            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : checking new meterignore list - newdate" & NewFileDate & vbCrLf, True)
            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : checking old meterignore list " & ignoredate & vbCrLf, True)
            If NewFileDate <> ignoredate Then
                If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : Loading new meterignore list " & vbCrLf, True)

                MeterIgnoreList = System.IO.File.ReadAllLines(ServerPath & "\ToClient\MeterIgnore.in")
                ignoredate = NewFileDate
                If DetailedDebug Then
                    ' Only with DetailedDebug on, each loaded entry is logged trimmed and
                    ' upper-cased, the form CheckIgnore compares.
                    For Each line In MeterIgnoreList
                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : New ignorelist loaded : " & UCase(Trim(line)) & vbCrLf, True)
                    Next
                End If

            End If
        Catch
        End Try
        If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : Filepath " & ProcessedFilesPath & vbCrLf, True)
        ' Top-level *.out files in FromClient are processed one by one in the order GetFiles
        ' returns them; each file ends either moved to Processed, deleted as a duplicate of one
        ' already there, or left in place by the per-file Catch to be read again on the next pass.
        For Each FileName As String In My.Computer.FileSystem.GetFiles( _
            ProcessedFilesPath & "\FromClient", _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.out")

            ' Takes the file name without its folder: Mid is 1-based, and the +2 skips the
            ' backslash. The type is the five characters after the first underscore, and the
            ' workstation name starts ten characters after it. The last four characters (".out")
            ' are dropped. Example: "X_Audit12345PC7.out" gives type "Audit" and workstation
            ' "PC7". A name too short to hold a workstation gives "".
            Dim ClientFileName As String = Mid(FileName, Len(ProcessedFilesPath & "\FromClient") + 2)
            Dim strType As String = Mid(ClientFileName, InStr(ClientFileName, "_") + 1, 5)
            Dim WorkstationName As String = Mid(ClientFileName, InStr(ClientFileName, "_") + 11)
            WorkstationName = Mid(WorkstationName, 1, Math.Max(Len(WorkstationName) - 4, 0))

            Try
                ' A file that cannot be opened or read throws straight into the per-file Catch and
                ' waits for the next pass.
                Dim linesArr As String() = System.IO.File.ReadAllLines(FileName)
                For Each textline As String In linesArr
                    Dim tabsAsSeparators As Char() = New Char() {vbTab}
                    ' Each line is split on tabs; myArray(0) names the record and the other
                    ' indexes are fixed positions per record type. A line with too few fields
                    ' throws IndexOutOfRangeException, which abandons the rest of the file.
                    Dim myArray As String() = textline.Split(tabsAsSeparators)
                    ' The type comes from the file name, not the lines; anything other than
                    ' "Audit" or "Meter" reads the lines without any database work and the file is
                    ' still moved to Processed.
                    Select Case strType
                        Case "Audit"
                            ' NewAppFound layout, from the insert below: 1 user, 2 found time, 3
                            ' app name, 4 version, 5 install location, 6 language, 7 install date,
                            ' 8 uninstall string.
                            If myArray(0) = "NewAppFound" Then
                                ' Assigning the text to a Date parses it with the current culture;
                                ' text that does not parse throws into the per-file Catch.
                                Dim dtmJobdate As Date = myArray(2)
                                Dim convertedDate As Object = dtmJobdate.ToString("yyyy-MM-dd HH:mm:ss")


                                'is the app already in the table ?
                                Dim CheckAuditApp As Boolean = CheckExists(Replace(Trim(myArray(3)), "'", "''"), Replace(Trim(WorkstationName), "'", "''"))
                                ' An app already recorded for this workstation, whether or not it
                                ' was later marked removed, is not inserted again.
                                If CheckAuditApp = False Then

                                    ' New audit rows start with ImportingFlag 1, so if the file
                                    ' stops before its end-marker line, CleanData deletes them at
                                    ' the next start.
                                    Dim strSqlins As String = "Insert into tblAudit (UserName, StartTime, Appname, ImportingFlag, Ver, InstallLocation, WorkstationName, Lang, InstallDate, UninstallString) Values ('" _
                                           & Replace(Trim(myArray(1)), "'", "''") & "', '" _
                                           & convertedDate & "', '" _
                                           & Replace(Trim(myArray(3)), "'", "''") & "', '1' ,'" _
                                           & Replace(Trim(myArray(4)), "'", "''") & "', '" _
                                           & Replace(Trim(myArray(5)), "'", "''") & "', '" _
                                           & Replace(Trim(WorkstationName), "'", "''") & "', '" _
                                           & Replace(Trim(myArray(6)), "'", "''") & "','" _
                                           & Replace(Trim(myArray(7)), "'", "''") & "','" _
                                           & Replace(Trim(myArray(8)), "'", "''") & "')"


                                    'Update the application Audit table
                                    Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                    Dim sqlIns As New SqlClient.SqlCommand(strSqlins, sqlCon)
                                    Try
                                        sqlCon.Open()
                                        sqlIns.ExecuteNonQuery()
                                    Catch Ex As Exception
                                        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to Update tblAudit. " & Ex.Message & vbCrLf, True)
                                    End Try
                                    sqlCon.Close()
                                End If

                            End If
                            ' A line starting with ten asterisks is the end marker; every other
                            ' Audit line, NewAppFound and AppRemoved included, is echoed to the
                            ' console and needs at least four fields for myArray(3).
                            If Mid(myArray(0), 1, 10) <> "**********" Then
                                System.Console.WriteLine(myArray(3))

                            Else

                                'Clear the importing  flag in the snapshot files
                                Dim strSqlIns = "update tblAudit set ImportingFlag=0 where importingflag=1"
                                ' The end marker clears ImportingFlag on every flagged tblAudit
                                ' row, not only on rows from this file.
                                Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlIns As New SqlClient.SqlCommand(strSqlIns, sqlCon)
                                Dim Updaterows As Long
                                Try
                                    sqlCon.Open()
                                    ' An update returns no result row, so ExecuteScalar gives
                                    ' Nothing and Updaterows ends up 0.
                                    Updaterows = sqlIns.ExecuteScalar
                                Catch Ex As Exception
                                    If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to update importing flag in tblaudit. " & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()

                            End If

                            'update if the apps(from tblaudit) have been removed or uninstalled.

                            If myArray(0) = "AppRemoved" Then
                                ' AppRemoved uses the same positions as NewAppFound: field 2 is
                                ' the removal time and field 3 the app name.
                                Dim dtmJobdate As Date = myArray(2)
                                Dim convertedDate As Object = dtmJobdate.ToString("yyyy-MM-dd HH:mm:ss")

                                ' Marks every tblAudit row with this app name on this workstation;
                                ' if there is none, the update changes nothing and no row is
                                ' added.
                                Dim strSqlUpd As String = "Update tblAudit set RemovedDate='" & convertedDate _
                                & "' where Appname='" & Replace(Trim(myArray(3)), "'", "''") & "' and WorkstationName='" & Replace(Trim(WorkstationName), "'", "''") & "'"

                                Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlUpd As New SqlClient.SqlCommand(strSqlUpd, sqlCon)

                                Try
                                    sqlCon.Open()
                                    sqlUpd.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' Logged even with Debug off.
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set app removed date.  " & ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()

                            End If

                        ' Meter lines are matched by a series of independent Ifs on myArray(0):
                        ' ClientInstall, DENY, METERSTART, STOP, START and the end marker. Any
                        ' other record name does nothing except the console echo at the end, and
                        ' each line first writes a Debug log entry.
                        Case "Meter"
                            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - importing. " & myArray(0) & vbCrLf, True)

                            'update workstation table
                            If myArray(0) = "ClientInstall" Then 'add a new workstation to the db
                                ' ClientInstall: field 1 is the client version and field 2 the
                                ' install time. An existing workstation only gets its Version
                                ' updated; a new one is inserted with both the install time and
                                ' the version.
                                Dim Check As Boolean = CheckWorkstationExists(Trim(WorkstationName))
                                If Check = True Then 'already exists then update versionnumber only
                                    ' The date is parsed in this branch as well, so an unparsable
                                    ' time stops the file on this line.
                                    Dim dtmJobdate As Date = myArray(2)
                                    Dim convertedDate As Object = dtmJobdate.ToString("yyyy-MM-dd HH:mm:ss")
                                    Dim strSqlUpd As String = "Update tblSysWorkstation set Version='" & Replace(Trim(myArray(1)), "'", "''") & "' where (WorkstationName='" & Replace(Trim(WorkstationName), "'", "''") & "')"
                                    Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                    Dim sqlUpd As New SqlClient.SqlCommand(strSqlUpd, sqlCon)
                                    Try
                                        sqlCon.Open()
                                        sqlUpd.ExecuteNonQuery()
                                    Catch ex As Exception
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to Update version.  " & ex.Message & vbCrLf, True)
                                    End Try
                                    sqlCon.Close()
                                Else 'add a new workstation to the db

                                    Dim dtmJobdate As Date = myArray(2)
                                    Dim convertedDate As Object = dtmJobdate.ToString("yyyy-MM-dd HH:mm:ss")
                                    Dim strSqlIns As String = "Insert into tblSysWorkstation (WorkstationName, ClientInstallDate, Version) Values ('" _
                                            & Replace(Trim(WorkstationName), "'", "''") & "','" _
                                            & convertedDate & "','" & Replace(Trim(myArray(1)), "'", "''") & "')"
                                    Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                    Dim sqlIns As New SqlClient.SqlCommand(strSqlIns, sqlCon)
                                    Try
                                        sqlCon.Open()
                                        sqlIns.ExecuteNonQuery()
                                    Catch ex As Exception
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to Add new workstation.  " & ex.Message & vbCrLf, True)

                                    End Try
                                    sqlCon.Close()

                                End If
                            End If

                            'This section captures what apps it access denied to be running
                            If myArray(0) = "DENY" Then
                                ' DENY layout: 1 user, 2 time, 3 PID, 4 exe, 5 version, 6
                                ' language. Unlike START, the app must match on Exe, ver and lang
                                ' exactly, with no blank-field fallback.
                                Dim AppNo As Long
                                Dim strSQL As String = "Select Appno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and ver='" & Replace(myArray(5), "'", "''") & "' and lang='" & Replace(myArray(6), "'", "''") & "'"
                                Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlSel As New SqlClient.SqlCommand(strSQL, sqlCon)
                                Try
                                    sqlCon.Open()
                                    AppNo = sqlSel.ExecuteScalar
                                Catch Ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to get AppNo from tblregisteredapps.  " & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()
                                ' A non-zero AppNo reads as True; an unregistered exe, or a failed
                                ' lookup that left AppNo at 0, records no denial.
                                If AppNo Then

                                    Dim convertedDate As Object = CType(myArray(2), Date).ToString("yyyy-MM-dd HH:mm:ss")
                                    ' The app's Description from tblRegisteredApps is stored with
                                    ' the denial; a failed lookup stores an empty description.
                                    Dim Description As String = GetAppName(AppNo)
                                    strSQL = "Insert into tblDenial (DenialTime, AppNo, UserName, PID, Description) values ('" & convertedDate & "','" & AppNo & "','" & Replace(myArray(1), "'", "''") & "','" & Replace(myArray(3), "'", "''") & "','" & Replace(Description, "'", "''") & "')"
                                    Dim sqlCon1 As New SqlClient.SqlConnection(connectionstring)
                                    Dim sqlSel1 As New SqlClient.SqlCommand(strSQL, sqlCon1)
                                    Try
                                        sqlCon1.Open()
                                        Dim Result As Object = sqlSel1.ExecuteScalar
                                        ' Logged on success as well, even with Debug off.
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Write Denial Trans. Appno= " & AppNo & ",user=" & myArray(1) & ", PID=" & myArray(3) & vbCrLf, True)
                                    Catch Ex As Exception
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to Write Denial Trans. Appno= " & AppNo & ",user=" & myArray(1) & ", PID=" & myArray(3) & Ex.Message & vbCrLf, True)
                                    End Try
                                    sqlCon1.Close()
                                End If
                            End If

                            ' METERSTART closes every usage row still open for this workstation,
                            ' registered and unregistered, at the meter start time, and makes sure
                            ' the workstation is listed. Field 2 is the start time; fields beyond
                            ' it are not read here.
                            If myArray(0) = "METERSTART" Then 'Client Sent metering information at meter started up. (only once)
                                Dim convertedDate As Object
                                ' A blank time field falls back to the server's current time, so
                                ' this line type accepts a missing time where STOP and START would
                                ' throw.
                                If Trim(myArray(2)) <> "" Then
                                    convertedDate = CType(myArray(2), Date).ToString("yyyy-MM-dd HH:mm:ss")
                                Else
                                    convertedDate = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
                                End If

                                ' check for any orphan open ended reg apps and shut them.
                                Dim strSql As String = "Update tblRegisteredUsage set endtime='" & convertedDate & "' where (WorkstationName='" & Replace(Trim(WorkstationName), "'", "''") & "') and (endtime IS NULL)"
                                Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlUpd As New SqlClient.SqlCommand(strSql, sqlCon)
                                ' This has no Catch of its own, so a failure goes to the per-file
                                ' Catch and leaves the file in FromClient for the next run.
                                Try
                                    sqlCon.Open()
                                    sqlUpd.ExecuteScalar()
                                Finally
                                    sqlCon.Close()
                                End Try

                                ' check for any orphan open ended reg apps and shut them.
                                strSql = "Update tblUnRegisteredUsage set endtime='" & convertedDate & "' where (WorkstationName='" & Replace(Trim(WorkstationName), "'", "''") & "') and (endtime IS NULL)"

                                ' The unregistered close reuses sqlCon; unlike the first update it
                                ' has its own Catch, so its failure is only logged and the file
                                ' goes on.
                                Dim sqlUpd2 As New SqlClient.SqlCommand(strSql, sqlCon)
                                Try
                                    sqlCon.Open()
                                    sqlUpd2.ExecuteScalar()
                                Catch Ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set endtime on tblunregisteredusage.  " & strSql & "." & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()

                                'Update tblSysWorkstation if not already set and insert workstation if not in the list, this added as fix for subpub
                                'as the preinstall adds workstation on subpub no way to get clientinstall message.
                                strSql = "Select ClientInstallDate from tblSysWorkstation Where WorkstationName='" & Replace(Trim(WorkstationName), "'", "''") & "'"
                                Dim sqlCon1 As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlSel1 As New SqlClient.SqlCommand(strSql, sqlCon1)
                                ' No row makes ExecuteScalar return Nothing, which compares equal
                                ' to "" in VB; a failed read leaves the initial "". Either way the
                                ' insert below runs.
                                Dim ClientInstallDate As String = ""
                                Try
                                    sqlCon1.Open()
                                    ClientInstallDate = sqlSel1.ExecuteScalar()
                                Catch ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to get workstationName from tblsysWorkstation.  " & ex.Message & vbCrLf, True)
                                End Try
                                sqlCon1.Close()

                                ' Example: a workstation that never sent ClientInstall has no row
                                ' on its first METERSTART, so it is inserted with that start time
                                ' as ClientInstallDate and no Version.
                                If ClientInstallDate = "" Then
                                    ' Logged unconditionally before the insert.
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - About to write time out. time = " & convertedDate & vbCrLf, True)
                                    Dim strSqlIns As String = "Insert into tblSysWorkstation (WorkstationName, ClientInstallDate) Values ('" _
                                     & Replace(Trim(WorkstationName), "'", "''") & "','" _
                                     & convertedDate & "')"
                                    Dim sqlIns As New SqlClient.SqlCommand(strSqlIns, sqlCon)
                                    Try
                                        sqlCon.Open()
                                        sqlIns.ExecuteScalar()
                                    Catch ex As Exception
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set ClientInstallDate on tblsysWorkstation.  " & ex.Message & vbCrLf, True)

                                    End Try
                                    sqlCon.Close()

                                End If

                            End If

                            ' STOP: field 2 is the end time and field 3 the PID. Every row on this
                            ' workstation with that PID, in both usage tables, gets this end time,
                            ' including rows that had already ended.
                            If myArray(0) = "STOP" Then
                                Dim convertedDate As Object = CType(myArray(2), Date).ToString("yyyy-MM-dd HH:mm:ss")
                                Dim strSqlUpd As String = "Update tblRegisteredUsage set endtime='" & convertedDate & "' where WorkstationName='" & Replace(WorkstationName, "'", "''") & "' and PID='" & Replace(Trim(myArray(3)), "'", "''") & "'"
                                Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlComm As New SqlClient.SqlCommand(strSqlUpd, sqlCon)
                                Try
                                    sqlCon.Open()
                                    sqlComm.ExecuteScalar()
                                Catch Ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set endtime on tblregisteredusage.  " & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()

                                ' The unregistered update has its own Catch, so a failure here is
                                ' logged and the file goes on.
                                strSqlUpd = "Update tblUnRegisteredUsage set endtime='" & convertedDate & "' where WorkstationName='" & Replace(WorkstationName, "'", "''") & "' and PID='" & Replace(myArray(3), "'", "''") & "'"
                                Dim sqlComm1 As New SqlClient.SqlCommand(strSqlUpd, sqlCon)
                                Try
                                    sqlCon.Open()
                                    sqlComm1.ExecuteScalar()
                                Catch Ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set endtime 1 on tblunregisteredusage.  " & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()
                                If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - set endtime on tblunregisteredusage. sql= " & strSqlUpd & vbCrLf, True)
                            End If

                            ' START layout: 1 user, 2 start time, 3 PID, 4 exe, 5 file name, 6
                            ' product name, 7 manufacturer, 8 version, 9 language, 10 original
                            ' file name. myArray(10) is read first, so a START line needs eleven
                            ' fields.
                            If myArray(0) = "START" Then

                                Dim original As String
                                Dim check1 As Boolean
                                Dim Parent As Long
                                original = myArray(4)
                                check1 = False

                                ' With an original file name present, CheckOriginal decides
                                ' whether the app is matched by that name instead of by its exe; a
                                ' blank field skips the check and the exe is used.
                                If myArray(10) <> "" Then 'If original product field is not blank then check if use original filename true
                                    If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - About to check original=" & myArray(10) & "," & myArray(8) & "," & myArray(9) & vbCrLf, True)

                                    ' Arguments follow CheckOriginal's order: original name,
                                    ' version, then language.
                                    check1 = CheckOriginal(myArray(10), myArray(8), myArray(9))

                                    If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - About to check original=" & check1 & vbCrLf, True)
                                End If

                                ' get the parent app 
                                Dim strSQL As String

                                ' The parent lookup runs the same four tries as CheckOriginal, by
                                ' OriginalFilename when UseOriginal is set and by Exe otherwise,
                                ' stopping at the first non-zero ParentAppno. Example: with exe
                                ' "a.exe", ver "1" and lang "en", a registration of "a.exe" with
                                ' blank lang and ver "1" matches on the second try.
                                If check1 = True Then
                                    strSQL = "Select ParentAppno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                    Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    If Parent = 0 Then
                                        strSQL = "Select ParentAppno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                        Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    End If
                                    If Parent = 0 Then
                                        strSQL = "Select ParentAppno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver=''"
                                        Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    End If
                                    If Parent = 0 Then
                                        strSQL = "Select ParentAppno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='' and ver=''"
                                        Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    End If
                                Else
                                    strSQL = "Select ParentAppno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                    Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    If Parent = 0 Then
                                        strSQL = "Select ParentAppno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                        Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    End If
                                    If Parent = 0 Then
                                        strSQL = "Select ParentAppno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver=''"
                                        Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    End If
                                    If Parent = 0 Then
                                        strSQL = "Select ParentAppno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='' and ver=''"
                                        Parent = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get ParentAppNo from tblregisteredapps.  ")
                                    End If
                                End If

                                Dim Appno As Long 'v3.1.07 - added for suppliment app runs
                                ' A non-zero ParentAppno means the run is recorded against the
                                ' parent app; only when it is 0 is the app's own Appno looked up.
                                If Parent Then
                                    Appno = Parent
                                Else
                                    'populating registerusage table
                                    If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - About to get appno as not a suite child" & vbCrLf, True)
                                    ' Same four-step fallback as the parent lookup, now returning
                                    ' the app's own Appno; a run matching none of the four ends
                                    ' with 0.
                                    If check1 = True Then
                                        strSQL = "Select Appno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                        Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        ' This line is written even with Debug off.
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - About to get appno as not a suite child, result 1a=" & Appno & "," & strSQL & vbCrLf, True)

                                        If Appno = 0 Then
                                            strSQL = "Select Appno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                            Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        End If
                                        If Appno = 0 Then
                                            strSQL = "Select Appno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver=''"
                                            Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        End If
                                        If Appno = 0 Then
                                            strSQL = "Select Appno from tblRegisteredApps Where OriginalFilename='" & Replace(myArray(10), "'", "''") & "' and lang='' and ver=''"
                                            Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        End If
                                    Else
                                        strSQL = "Select Appno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                        Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - About to get appno as not a suite child, result 2a=" & Appno & "," & strSQL & vbCrLf, True)
                                        If Appno = 0 Then
                                            strSQL = "Select Appno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='' and ver='" & Replace(myArray(8), "'", "''") & "'"
                                            Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        End If
                                        If Appno = 0 Then
                                            strSQL = "Select Appno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='" & Replace(myArray(9), "'", "''") & "' and ver=''"
                                            Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        End If

                                        If Appno = 0 Then
                                            strSQL = "Select Appno from tblRegisteredApps Where Exe='" & Replace(myArray(4), "'", "''") & "' and lang='' and ver=''"
                                            Appno = GetQueryScalarInt(strSQL, DateAndTime.Now & " : ServerService - Unable to get appno from tblregisteredapps.  ")
                                        End If
                                        If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Get Appno.  " & strSQL & vbCrLf, True)

                                    End If
                                End If 'end added for suppliment app runs

                                ' Example: an exe with no registration under any of the four
                                ' matches reaches the Else branch with Appno 0 and is handled as
                                ' unregistered.
                                If Appno Then
                                    Dim convertedDate As Object = CType(myArray(2), Date).ToString("yyyy-MM-dd HH:mm:ss")
                                    ' Registered runs are inserted with ImportingFlag 1 and no
                                    ' EndTime; STOP or METERSTART later fills EndTime, and the end
                                    ' marker clears the flag.
                                    Dim strSqlins As String = "insert into tblRegisteredUsage (Appno, StartTime,ImportingFlag,PID,Filename,WorkstationName, Username) Values ('" & Appno & "','" _
                                    & convertedDate & "', '1','" _
                                    & Replace(Trim(myArray(3)), "'", "''") & "', '" _
                                    & Replace(Trim(myArray(5)), "'", "''") & "', '" _
                                    & Replace(Trim(WorkstationName), "'", "''") & "', '" _
                                    & Replace(Trim(myArray(1)), "'", "''") & "')"

                                    Dim CnString As New SqlClient.SqlConnection(connectionstring)
                                    Dim sqlIns = New SqlClient.SqlCommand(strSqlins, CnString)
                                    Try
                                        CnString.Open()
                                        sqlIns.ExecuteNonQuery()
                                    Catch Ex As Exception
                                        My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to insert into tblregisteredusage.  " & Ex.Message & vbCrLf, True)
                                    End Try
                                    CnString.Close()
                                Else
                                    'check if app not registered if ignored
                                    If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Meter : Unregistered app running, check if ignored" & myArray(4) & vbCrLf, True)
                                    ' The process name is trimmed here and again in CheckIgnore,
                                    ' which also compares case-insensitively. An ignored exe is
                                    ' neither inserted nor updated.
                                    Dim IgnoreCheck As Boolean = CheckIgnore(Trim(myArray(4)))
                                    If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - IgnoreCheck=  " & IgnoreCheck & "," & myArray(4) & vbCrLf, True)
                                    If IgnoreCheck = False Then
                                        'check if already in unregistered usage table
                                        Dim UusageRecno As String = ""

                                        ' Looks for an earlier row with the same workstation,
                                        ' user, exe, version, language and original name, so
                                        ' repeated runs of one unregistered app reuse a single
                                        ' row.
                                        UusageRecno = GetUregRecNo(Trim(WorkstationName), myArray(1), myArray(4), myArray(8), myArray(9), myArray(10))
                                        Dim convertedDate1 As DateTime = CType(myArray(2), Date)

                                        Dim convertedDate As Object = CType(myArray(2), Date).ToString("yyyy-MM-dd HH:mm:ss")
                                        Dim strSqlUpd As String = ""
                                        Dim strProductName As String = ""
                                        If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - ProductName=  " & Trim(myArray(6)) & "- " & Len(Trim(myArray(6))) & vbCrLf, True)
                                        ' A blank product name is replaced by the exe name, so
                                        ' ProductName is filled on every row inserted or updated
                                        ' below.
                                        If Trim(myArray(6)) = "" Then
                                            strProductName = Trim(myArray(4))
                                            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - fixing ProductName=  " & Trim(myArray(4)) & "- " & Len(Trim(myArray(4))) & vbCrLf, True)
                                        Else
                                            strProductName = Trim(myArray(6))
                                        End If

                                        ' An empty RecordNo means no earlier row, so a new row is
                                        ' inserted with ImportingFlag 1; otherwise the existing
                                        ' row is restarted.
                                        If UusageRecno = "" Then
                                            strSqlUpd = "Insert into tblUnRegisteredUsage (StartTime,ImportingFlag,PID,Filename,WorkstationName, Username, ProcName, Ver, Lang, ProductName, Manufacturer, OriginalexeName) Values ('" _
                                                & convertedDate & "', 1,'" _
                                                & Replace(myArray(3), "'", "''") & "', '" _
                                                & Replace(myArray(5), "'", "''") & "', '" _
                                                & Replace(Trim(WorkstationName), "'", "''") & "', '" _
                                                & Replace(myArray(1), "'", "''") & "','" _
                                                & Replace(myArray(4), "'", "''") & "','" _
                                                & Replace(myArray(8), "'", "''") & "','" _
                                                & Replace(myArray(9), "'", "''") & "','" _
                                                & Replace(strProductName, "'", "''") & "','" _
                                                & Replace(myArray(7), "'", "''") & "','" _
                                                & Replace(myArray(10), "'", "''") & "')"
                                            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - sql=  " & strSqlUpd & vbCrLf, True)
                                        Else
                                            ' Restarts the existing row: new start time, PID, file
                                            ' name, user, product and manufacturer, ImportingFlag
                                            ' 1 and EndTime cleared, so the row describes the
                                            ' latest run of that combination.
                                            strSqlUpd = "Update tblUnRegisteredUsage set starttime='" & convertedDate & "', importingflag='1', PID='" _
                                            & Replace(myArray(3), "'", "''") & "', Filename='" _
                                            & Replace(myArray(5), "'", "''") & "', Username='" _
                                            & Replace(myArray(1), "'", "''") & "', ProductName='" _
                                            & Replace(Trim(strProductName), "'", "''") & "', Manufacturer='" _
                                            & Replace(myArray(7), "'", "''") & "', endtime=NULL where RecordNo='" & UusageRecno & "'"
                                            If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - sql=  " & strSqlUpd & vbCrLf, True)
                                        End If
                                        Dim CnString As New SqlClient.SqlConnection(connectionstring)
                                        Dim sqlIns = New SqlClient.SqlCommand(strSqlUpd, CnString)
                                        Try
                                            CnString.Open()
                                            sqlIns.ExecuteNonQuery()
                                        Catch Ex As Exception
                                            My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to insert into tblUnregisteredusage.  " & Ex.Message & vbCrLf, True)
                                        End Try
                                        CnString.Close()
                                    End If
                                End If
                            End If
                            'Updating the importing flag if the Meter is not importing as 0
                            If Mid(myArray(0), 1, 10) = "**********" Then

                                ' End marker for Meter files: every row still flagged 1 in both
                                ' usage tables is released, so CleanData no longer deletes them at
                                ' the next start.
                                Dim strSqlUpd = "update tblRegisteredUsage set ImportingFlag='0' where importingflag='1'"
                                Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlUpd = New SqlClient.SqlCommand(strSqlUpd, sqlCon)

                                Try
                                    sqlCon.Open()
                                    sqlUpd.ExecuteScalar()
                                Catch Ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set importing falg on tblregisteredusage.  " & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon.Close()

                                strSqlUpd = "update tblUnRegisteredUsage set ImportingFlag='0' where importingflag='1'"
                                Dim sqlCon1 As New SqlClient.SqlConnection(connectionstring)
                                Dim sqlUpd1 = New SqlClient.SqlCommand(strSqlUpd, sqlCon1)
                                Try
                                    sqlCon1.Open()
                                    sqlUpd1.ExecuteScalar()
                                Catch Ex As Exception
                                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Unable to set importing flag on tblunregisteredusage.  " & Ex.Message & vbCrLf, True)
                                End Try
                                sqlCon1.Close()
                            End If

                            ' Every Meter line is echoed to the console; lines other than the end
                            ' marker also echo fields 1 and 2, so they need at least three fields
                            ' or the file stops here.
                            System.Console.WriteLine(myArray(0))
                            If Mid(myArray(0), 1, 10) <> "**********" Then
                                System.Console.WriteLine(myArray(1))
                                System.Console.WriteLine(myArray(2))
                            End If
                    End Select

                Next

                ' If a same-named file is already in Processed, this copy is deleted instead of
                ' moved, so the first processed copy is kept.
                If My.Computer.FileSystem.FileExists(ProcessedFilesPath & "\Processed\" & ClientFileName) Then
                    My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Move file to processed : File aldready exisits.  " & FileName & vbCrLf, True)
                    My.Computer.FileSystem.DeleteFile(FileName)
                Else
                    My.Computer.FileSystem.MoveFile(FileName, ProcessedFilesPath & "\Processed\" & ClientFileName)
                End If
            Catch Ex As Exception
                ' Any exception without a nearer Catch ends this file: rows it already wrote keep
                ' ImportingFlag 1, the file stays in FromClient, and the whole file is read again
                ' on the next pass.
                My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", Date.Now & " : ServerService - Problem processing file :   " & FileName & " : " & Ex.Message & vbCrLf, True)

            End Try

        Next

    End Sub

    'Called during meter import routine
    Private Function CheckExists(ByVal AppName As String, ByVal WorkstationName As String) As Boolean
        ' Callers pass values already quote-doubled, so they are placed into the SQL text as
        ' given.
        Dim strSqlsel As String = "Select Recno from tblAudit where AppName='" & AppName & "' and WorkstationName='" & WorkstationName & "'"
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim sqlSel As New SqlClient.SqlCommand(strSqlsel, sqlCon)
        Dim count As String = ""
        Try
            sqlCon.Open()
            count = sqlSel.ExecuteScalar()

        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to Check Audit App already exists.  " & Ex.Message & vbCrLf, True)
        End Try
        sqlCon.Close()
        ' ExecuteScalar returns the first Recno or Nothing; Val of Nothing or "" is 0, so no row
        ' and a failed query both count as not existing.
        If Val(count) > 0 Then Return True Else Return False

    End Function

    'Called during meter import routine

    Private Function CheckIgnore(strProcName As String) As Boolean
        ' Linear scan with an early exit at the first match; both sides are trimmed and
        ' upper-cased, so "app.exe " matches a list line "APP.EXE". A blank list line matches only
        ' a blank process name.
        Dim found As Boolean = False
        For Each line In MeterIgnoreList
            If UCase(Trim(line)) = UCase(Trim(strProcName)) Then
                found = True
                If DetailedDebug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Meter : Found Ignore running " & strProcName & ", not importing" & vbCrLf, True)
                Exit For

            End If
        Next

        If found Then Return True Else Return False

    End Function

    Private Function GetAppName(Appno As String) As String
        ' Appno arrives from the DENY branch as a Long converted to String and is quoted in the
        ' SQL text.
        Dim strSqlSel As String = "Select Description from tblRegisteredApps where Appno='" & Appno & "'"
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim sqlSel As New SqlClient.SqlCommand(strSqlSel, sqlCon)
        Dim count As String = ""
        Try
            sqlCon.Open()
            count = sqlSel.ExecuteScalar()
        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to obtain Description for Denied App.  " & Ex.Message & vbCrLf, True)
        End Try
        sqlCon.Close()
        ' Returns "" when the query fails or the column is NULL, since the String conversion then
        ' throws inside the Try; returns Nothing when no row matches.
        Return count

    End Function


    Private Function GetUregRecNo(WorkstationName As String, Username As String, ProcName As String, Ver As String, Lang As String, OriginalexeName As String) As String
        ' Matches all six fields exactly, each quote-doubled; a blank original name matches only
        ' rows whose Originalexename is also blank.
        Dim strSqlSel As String = "Select RecordNo from tblUnregisteredUsage where Originalexename='" & Replace(OriginalexeName, "'", "''") & "' and lang ='" & Replace(Lang, "'", "''") & "' and Ver ='" & Replace(Ver, "'", "''") & "' and WorkstationName ='" & Replace(WorkstationName, "'", "''") & "' and UserName ='" & Replace(Username, "'", "''") & "' and ProcName ='" & Replace(ProcName, "'", "''") & "'"
        Dim sqlCon As New SqlClient.SqlConnection(connectionstring)
        Dim sqlSel As New SqlClient.SqlCommand(strSqlSel, sqlCon)
        Dim ReturnValue As String = ""
        Try
            sqlCon.Open()
            ReturnValue = sqlSel.ExecuteScalar()
        Catch Ex As Exception
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Unable to obtain RecordNo for Unreg App.  " & Ex.Message & vbCrLf, True)
        End Try
        sqlCon.Close()
        ' No row yields Nothing, which the caller's comparison with "" treats as no match; a
        ' failed query returns "".
        Return ReturnValue
    End Function


    ''' <summary>
    ''' Deletes files in the Processed folder last written before midnight ten days ago and counts
    ''' the successful deletes. It is called only from CleanData, so it runs once per service start.
    ''' Example: with today's midnight at T, a file last written at 23:00 eleven days before T is
    ''' deleted and one written at 01:00 ten days before T is kept.
    ''' </summary>
    Private Sub DeleteOldFiles()
        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "About to delete old files" & vbCrLf, True)
        Dim count As Long = 0
        ' The same Processed folder that importagent moves files to, under the FilePath registry
        ' value.
        Dim strDir As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server", "FilePath", "") & "\data\Processed"
        ' Today has no time of day, so the cutoff is midnight ten days back rather than exactly
        ' 240 hours before now.
        Dim backdate As DateTime = Today.AddDays(-10)
        Dim di As New IO.DirectoryInfo(strDir)
        Dim bfail As Boolean
        ' A missing folder is logged with Debug on and nothing else happens.
        If di.Exists = True Then
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)
            Dim fi As IO.FileInfo
            For Each fi In aryFi

                Dim strName As String = fi.Name
                Dim lngSize As Long = fi.Length
                Dim dtmModified As DateTime = fi.LastWriteTime

                Dim strOrigName As String
                ' Names longer than 28 characters are logged without their first 28 characters;
                ' the shortened name is used only in the failure message.
                If Len(strName) > 28 Then
                    strOrigName = Mid(strName, 29)
                Else
                    strOrigName = strName
                End If

                If dtmModified < backdate Then
                    bfail = False
                    Try
                        ' A file that cannot be deleted, for example one still in use, is logged
                        ' and skipped; the next service start tries again.
                        fi.Delete()
                    Catch ex As Exception
                        bfail = True
                        If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Delete Old Files Failed : " & ex.Message & "(" & strOrigName & ")" & vbCrLf, True)
                    Finally
                        ' bfail keeps failed deletes out of count, which the summary line reports.
                        If bfail = False Then
                            count = count + 1
                        End If
                    End Try
                End If
            Next fi
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Delete Old Files : " & count & " files deleted" & vbCrLf, True)

        Else
            If Debug Then My.Computer.FileSystem.WriteAllText(strDebugPath & "\ServiceDebug.txt", "Delete Old Files Failed : No such directory : " & strDir & vbCrLf, True)

        End If
    End Sub

End Class
