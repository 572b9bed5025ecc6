''' <summary>
''' Reads every tblAudit row once, when constructed. An error while reading ends the load with its
''' message, keeping only the rows read before it.
''' </summary>
Class InstalledList
    ''' <summary>
    ''' The registry value serves as the whole connection string.
    ''' </summary>
    Private Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Private ConnectionString As String = Datasource
    Private m_Installed As List(Of Installed)

    Public Sub New()
        m_Installed = New List(Of Installed)

        ' Column order here must match the GetValue indexes below.
        Dim cmdString As String = "SELECT AppName, Lang, Ver, starttime, WorkstationName, Username, installDate FROM tblAudit"
        Dim SqlConn As New SqlClient.SqlConnection(ConnectionString)
        Dim SqlComm As New SqlClient.SqlCommand(cmdString, SqlConn)

        Dim AppName As String = ""
        Dim Lang As String = ""
        Dim Ver As String = ""
        Dim StartTime As String = ""
        Dim Wkstn As String = ""
        Dim UserName As String = ""
        Dim InstallDate As String = ""


        Try
            SqlConn.Open()
            Dim SqlDatareader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            While SqlDatareader.Read()
                ' Every column, dates included, is kept as trimmed text, and a NULL in any column
                ' ends the load at that row.
                AppName = Trim(SqlDatareader.GetValue(0))
                Lang = Trim(SqlDatareader.GetValue(1))
                Ver = Trim(SqlDatareader.GetValue(2))
                StartTime = Trim(SqlDatareader.GetValue(3))
                Wkstn = Trim(SqlDatareader.GetValue(4))
                UserName = Trim(SqlDatareader.GetValue(5))
                InstallDate = Trim(SqlDatareader.GetValue(6))

                ' Workstation comes before user name here, the reverse of DetailedUsage's
                ' constructor.
                m_Installed.Add(New Installed(AppName, Lang, Ver, StartTime, Wkstn, UserName, InstallDate))
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SqlConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the stored list itself, not a copy.
    ''' </summary>
    Public Function GetInstalled() As List(Of Installed)
        Return m_Installed
    End Function


End Class


Class Installed
    Private AppName_Renamed As String
    Private Lang_Renamed As String
    Private Ver_Renamed As String
    Private StartTime_Renamed As String
    Private Wkstn_Renamed As String
    Private UserName_Renamed As String
    Private InstallDate_Renamed As String

    Public Property AppName() As String
        Get
            Return AppName_Renamed
        End Get
        Set(ByVal value As String)
            AppName_Renamed = value
        End Set
    End Property
    Public Property Lang() As String
        Get
            Return Lang_Renamed
        End Get
        Set(ByVal value As String)
            Lang_Renamed = value
        End Set
    End Property
    Public Property Ver() As String
        Get
            Return Ver_Renamed
        End Get
        Set(ByVal value As String)
            Ver_Renamed = value
        End Set
    End Property
    Public Property StartTime() As String
        Get
            Return StartTime_Renamed
        End Get
        Set(ByVal value As String)
            StartTime_Renamed = value
        End Set
    End Property
    Public Property wkstn() As String
        Get
            Return Wkstn_Renamed
        End Get
        Set(ByVal value As String)
            Wkstn_Renamed = value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return UserName_Renamed
        End Get
        Set(ByVal value As String)
            UserName_Renamed = value
        End Set
    End Property
    ''' <summary>
    ''' The property is spelled InstalDate while the field and constructor use InstallDate, and
    ''' lookups by name must use this spelling.
    ''' </summary>
    Public Property InstalDate() As String
        Get
            Return InstallDate_Renamed
        End Get
        Set(ByVal value As String)
            InstallDate_Renamed = value
        End Set
    End Property
    Public Sub New(ByVal AppName As String, ByVal Lang As String, ByVal Ver As String, _
                    ByVal StartTime As String, ByVal Wkstn As String, ByVal UserName As String, ByVal InstallDate As String)
        AppName_Renamed = AppName
        Lang_Renamed = Lang
        Ver_Renamed = Ver
        StartTime_Renamed = StartTime
        Wkstn_Renamed = Wkstn
        UserName_Renamed = UserName
        InstallDate_Renamed = InstallDate
    End Sub

End Class
