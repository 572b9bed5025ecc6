' Collects database connection choices, stores a connection string in the registry, then drops and
' recreates the application database and its tables. OK_Click builds the base string, either for
' the local SQLExpress instance with integrated security or for a user-entered server with a SQL
' login or integrated security, writes it under the server key and calls CreateDB. CreateDB
' rereads that stored string rather than using its argument, recreates the database with files
' under the chosen folder, appends the catalog and runs each CREATE TABLE through SQLExecQry. The
' registry value "dbCreated" is the completion flag OK_Click checks before closing. The radio and
' text handlers keep the inputs consistent with the chosen option.
Imports Microsoft.Win32
Imports System.Data.Sql
Imports System.Data.SqlClient

''' <summary>
''' Final setup dialog. It picks a connection, recreates the Welvelia database and records progress
''' under the SoftMeter Server registry key.
''' </summary>
Public Class frmFinalSetup
    Dim Connectionstring As String
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim datapath As String
        Dim DataSource As String

        If rdoDB.Checked Then
            DataSource = "Integrated Security=SSPI;Data Source=.\SQLExpress;"
            ' If FilePath is missing, GetValue returns the "" default, so datapath is empty.
            datapath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "FilePath", "")
        Else
            Dim builder As New SqlConnectionStringBuilder()
            builder.DataSource = Trim(txtDBServer.Text)
            ' Only when both fields are blank is Windows authentication used; any non-blank field
            ' switches to a SQL login. The password is not trimmed, so surrounding spaces stay
            ' part of it. For example, "sa" with an empty password gives UserID=sa and
            ' Password="".
            If Trim(txtDBAdminUsername.Text) = "" And Trim(txtDBAdminPassword.Text) = "" Then
                builder.IntegratedSecurity = True
            Else
                builder.UserID = Trim(txtDBAdminUsername.Text)
                builder.Password = txtDBAdminPassword.Text
            End If
            ' The trailing semicolon is needed in both branches because CreateDB appends "Initial
            ' Catalog=...;" directly. For example, "Data Source=srv;Integrated Security=True;"
            ' becomes "...;Initial Catalog=;".
            DataSource = builder.ConnectionString & ";"

            datapath = Trim(txtDBPath.Text)
        End If

        ' This must be written before CreateDB runs, because CreateDB reads the connection string
        ' back from this value and ignores its DataSource argument.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", DataSource)
        CreateDB(DataSource, datapath)

        ' CreateDB writes "dbCreated". The form closes only when that value is non-empty.
        Dim CheckDBExists As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "dbCreated", "")
        If CheckDBExists = "" Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' End terminates the whole application at once, not just this dialog.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        End
    End Sub

    Private Sub PasswordLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordLabel.Click

    End Sub

    ''' <summary>
    ''' Both parameters are untyped, so they arrive as Object. Only datapath is used.
    ''' </summary>
    Private Sub CreateDB(ByVal DataSource, ByVal datapath)
        Dim Datasource2 As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
        Dim SqlCmd1 As SqlCommand
        Dim SqlConn1 As SqlConnection
        Dim Sql1 As String
        Dim Dropped As Boolean

        Sql1 = "IF  EXISTS (SELECT name FROM sys.databases WHERE name = N'Welvelia')DROP DATABASE [Welvelia]"
        ' An empty Initial Catalog leaves the catalog unset, so the session opens in the login's
        ' default database rather than in the one being dropped.
        SqlConn1 = New  _
                SqlConnection(Datasource2 & "Initial Catalog=;")
        SqlCmd1 = New  _
                SqlCommand(Sql1, SqlConn1)

        ' Any error from opening or dropping is caught and ignored apart from closing the
        ' connection, so the CREATE below always runs.
        Try
            SqlConn1.Open()
            SqlCmd1.ExecuteScalar()
            SqlConn1.Close()
        Catch ex As Exception
            SqlConn1.Close()
        End Try
        ' Single quotes in datapath are doubled to keep the T-SQL literal valid, e.g. C:\My'Data
        ' becomes C:\My''Data. A backslash is added before each file name, so "C:\EM" yields
        ' C:\EM\Welvelia_data.mdf. Both files start at 3 MB; the data file grows by 10% and the
        ' log by 1 MB.
        Sql1 = "CREATE DATABASE Welvelia ON PRIMARY(Name=Welvelia, filename='" & Replace(datapath, "'", "''") & "\Welvelia_data.mdf', size=3,maxsize=UNLIMITED, filegrowth=10%)log on(name=Welvelia_log, filename='" & Replace(datapath, "'", "''") & "\Welvelia_log.ldf',size=3,maxsize=unlimited,filegrowth=1)"

        ' This is the only step that can stop the build. On a SqlException CreateDBQry returns
        ' False, and CreateDB exits before writing dbCreated, so OK_Click leaves the form open.
        Dropped = CreateDBQry(Sql1, Datasource2 & "Initial Catalog=;")
        If Dropped = False Then
            Exit Sub
        End If

        ' From here on, the stored string names Welvelia, so later readers connect straight to the
        ' new database.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", Datasource2 & "Initial Catalog=Welvelia;")
        ' From this point every table statement targets the new database.
        Datasource2 = Datasource2 & "Initial Catalog=Welvelia;"

        ' Each table is created on its own connection. A SqlException shows a message, and the
        ' remaining statements still run, so dbCreated is set even if a single table fails.
        Sql1 = "CREATE TABLE tblSysUser(RecordNo bigint IDENTITY(1,1) NOT NULL,LoginID varchar(48) NULL,FullName varchar(48) NULL,Administrator bit NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE tblInvUsage(RecordNo bigint NOT NULL,AppNo int NULL,WorkstnName varchar(48) NULL,Date datetime NULL,Path varchar(255) NULL,UserName varchar(255) NULL,AppName varchar(255) NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblSysWorkstation]([WorkstationName] [varchar](48) NOT NULL,[ClientInstallDate] [datetime] NOT NULL, [Version] [varchar](48) NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblSysSettings]([AuditInterval] [int] NOT NULL) ON [PRIMARY]"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblUnregisteredUsage]([RecordNo] [bigint] IDENTITY(1,1) NOT NULL,[ProcName] [varchar](255) NULL,[Lang] [varchar](100) NULL,[Ver] [varchar](255) NULL,[starttime] [datetime] NULL,[endTime] [datetime] NULL,[Manufacturer] [varchar](255) NULL,[AppName] [varchar](255) NULL,[ImportingFlag] [bit] NULL,[UserName] [varchar](255) NULL,[PID] [bigint] NULL,[FileName] [varchar](255) NULL,[ProductName] [varchar](255) NULL,[WorkstationName] [varchar](255) NULL,[OriginalExeName] [varchar](255) NULL, [ReplFlag] [int] NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblRegisteredApps]([AppNo] [int] IDENTITY(1,1) NOT NULL,[Description] [varchar](255) NULL,[Exe] [varchar](255) NULL,[Lang] [varchar](255) NULL,[Ver] [varchar](255) NULL,[OriginalFilename] [varchar](255) NULL,[Manufacturer] [varchar](255) NULL,[InvName] [varchar](255) NULL,[ParentAppNo] [int] NULL,[UseOriginal] [int] NULL, [Consol] [int] NULL, [OwnserSite] [varchar] (255) NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblLicenses]([RecordNo] [bigint] IDENTITY(1,1) NOT NULL,[LicenseName] [varchar](255) NULL,[Supplier] [varchar](255) NULL,[NoOfLicenses] [int] NULL,[PurchaseDate] [datetime] NULL,[RegisteredAppNo] [bigint] NULL,[Comments] [nvarchar](max) NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblAudit]([RecNo] [bigint] IDENTITY(1,1) NOT NULL,[AppName] [varchar](255) NULL,[Lang] [varchar](255) NULL,[Ver] [varchar](255) NULL,[starttime] [datetime] NULL,[endtime] [datetime] NULL,[Username] [varchar](255) NULL,[WorkstationName] [varchar](255) NULL,[InstallDate] [varchar](255) NULL,[UninstallString] [varchar](255) NULL,[InstallLocation] [varchar](255) NULL,[ImportingFlag] [int] NULL,[RemovedDate] [datetime] NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblRegisteredUsage]([Recordno] [bigint] IDENTITY(1,1) NOT NULL,[AppNo] [int] NULL,[startTime] [datetime] NULL,[EndTime] [datetime] NULL,[ImportingFlag] [bit] NULL,[PID] [bigint] NULL,[FileName] [varchar](255) NULL,[WorkstationName] [varchar](48) NULL,[UserName] [varchar](255) NULL, [ReplFlag] [int] NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblSysCostCentre]([RecordNo] [bigint] IDENTITY(1,1) NOT NULL,[CostCentreName] [varchar](10) NULL) ON [PRIMARY]"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblSysUserCostCentreLink]([RecordNo] [int] IDENTITY(1,1) NOT NULL,[UserName] [varchar](255) NOT NULL,[CostCentreRecordNo] [bigint] NOT NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblTempOverReport]([AppName] [varchar](255) NULL,[LicCount] [int] NULL,[MeterCount] [int] NULL, [AuditCount] [int] NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblDenial]([DenialTime] [datetime] NULL, [AppNo] [int],[UserName] [varchar](255) NULL,[Description] [varchar](255) NULL,[PID] [bigint] NULL)"
        SQLExecQry(Sql1, Datasource2)

        Sql1 = "CREATE TABLE [dbo].[tblTempDetailedReport]([RecNo] [bigint] IDENTITY(1,1) NOT NULL,[AppNo] [int] NULL,[startTime] [datetime] NULL,[EndTime] [datetime] NULL,[FileName] [varchar](255) NULL,[WorkstationName] [varchar](48) NULL,[UserName] [varchar](255) NULL, [AppName] [varchar](255) NULL)"
        SQLExecQry(Sql1, Datasource2)

        ' Mid needs a start of at least 1, so this expects FilePath to be non-empty. One trailing
        ' backslash is removed before "\data" is appended: "C:\EM\" becomes "C:\EM", then
        ' "C:\EM\data".
        Dim FilePath As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "FilePath", "")
        If Mid(FilePath, Len(FilePath), 1) = "\" Then
            FilePath = Mid(FilePath, 1, Len(FilePath) - 1)
        End If

        FilePath = FilePath & "\data"

        ' The "1" is written only after database creation succeeded and every table statement has
        ' run. OK_Click checks it for any non-empty value.
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "dbCreated", "1")

    End Sub

    ''' <summary>
    ''' Open sits outside the Try, so connection failures reach the caller as exceptions. Only
    ''' SqlExceptions from execution are shown and swallowed; the connection is closed either way.
    ''' </summary>
    Private Sub SQLExecQry(ByVal Sql As String, ByVal connString As String)

        Dim SqlConn1 As New SqlConnection(connString)
        Dim SqlCmd1 As New SqlCommand(Sql, SqlConn1)
        SqlConn1.Open()

        Try
            SqlCmd1.ExecuteNonQuery()
        Catch Sqle As SqlException
            MessageBox.Show(Sqle.Message.ToString)
            ' Exit Sub still runs the Finally block, so the connection is closed on this path too.
            Exit Sub
        Finally
            SqlConn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The return type is undeclared, so it is Object holding a Boolean. Open is inside the Try
    ''' here, unlike in SQLExecQry, so a SqlException while connecting is also shown and becomes
    ''' False. Exceptions of other types propagate to CreateDB.
    ''' </summary>
    Private Function CreateDBQry(ByVal Sql As String, ByVal connString As String)

        Dim SqlConn1 As New SqlConnection(connString)
        Dim SqlCmd1 As New SqlCommand(Sql, SqlConn1)

        Try
            SqlConn1.Open()
            SqlCmd1.ExecuteNonQuery()
        Catch Sqle As SqlException
            MessageBox.Show(Sqle.Message.ToString)
            CreateDBQry = False
            Exit Function
        Finally
            SqlConn1.Close()
        End Try
        CreateDBQry = True
    End Function

    ''' <summary>
    ''' This handler only disables inputs. They are re-enabled in rdoDB2's handler, and when rdoDB2
    ''' loses its check it clears txtDBPath, so the two handlers rely on the buttons being mutually
    ''' exclusive.
    ''' </summary>
    Private Sub rdoDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDB.CheckedChanged
        If rdoDB.Checked Then

            txtDBAdminUsername.Enabled = False
            txtDBAdminPassword.Enabled = False
            lblexpress.Visible = True
            txtDBServer.Enabled = False
            txtDBPath.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the fixed default folder used to prefill txtDBPath.
    ''' </summary>
    Private Function GetDBInstallDrive() As String

        Dim installDir As String = "C:\EM"

        GetDBInstallDrive = installDir
    End Function

    Private Sub rdoDB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDB2.CheckedChanged
        If rdoDB2.Checked Then
            txtDBAdminUsername.Enabled = True
            txtDBAdminPassword.Enabled = True
            txtDBServer.Enabled = True
            lblexpress.Visible = False
            txtDBPath.Enabled = True
            ' Checking rdoDB2 prefills the default folder; unchecking it clears the path.
            txtDBPath.Text = GetDBInstallDrive()
        Else
            txtDBPath.Text = ""
        End If
    End Sub

    Private Sub frmFinalSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Function GetFileInstallDrive()

        Dim installDir As String = "C:\EM"

        GetFileInstallDrive = installDir
    End Function

    Private Sub txtDBServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDBServer.TextChanged
        ' Every edit to the server name resets the data path to the default. A custom path must
        ' therefore be typed after the server name, or it will be overwritten.
        txtDBPath.Text = GetDBInstallDrive()
    End Sub

    Private Sub txtDBPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDBPath.TextChanged

    End Sub

    Private Sub lblexpress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblexpress.Click

    End Sub
End Class
