''' <summary>
''' Reads every tblAudit row once, when constructed. An error while reading ends the load with its
''' message, keeping only the rows read before it.
''' </summary>
Class InstalledList
    ''' <summary>
    ''' The registry is read once for each instance, as it is created. A missing key gives Nothing,
    ''' so the constructor's Open fails and the load shows only the error message.
    ''' </summary>
    Private Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    ''' <summary>
    ''' Declaration order makes this initializer run after Datasource's, and both run before New.
    ''' The registry text is used as the entire connection string.
    ''' </summary>
    Private ConnectionString As String = Datasource
    Private m_Installed As List(Of Installed)

    Public Sub New()
        m_Installed = New List(Of Installed)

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
                ' None of the seven columns is guarded against NULL. A DBNull in any of them
                ' cannot be converted to a string for Trim. The exception then stops the load at
                ' that row, keeping the earlier rows.
                AppName = Trim(SqlDatareader.GetValue(0))
                Lang = Trim(SqlDatareader.GetValue(1))
                Ver = Trim(SqlDatareader.GetValue(2))
                StartTime = Trim(SqlDatareader.GetValue(3))
                Wkstn = Trim(SqlDatareader.GetValue(4))
                UserName = Trim(SqlDatareader.GetValue(5))
                InstallDate = Trim(SqlDatareader.GetValue(6))

                ' Here Wkstn comes before UserName, matching the Installed constructor. This
                ' differs from the argument order DetailedUsage uses.
                m_Installed.Add(New Installed(AppName, Lang, Ver, StartTime, Wkstn, UserName, InstallDate))
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SqlConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the list built in the constructor, not a copy. Changes a caller makes are seen by
    ''' every later call.
    ''' </summary>
    Public Function GetInstalled() As List(Of Installed)
        Return m_Installed
    End Function


End Class


''' <summary>
''' Each field holds the trimmed column text as read, including the version and both dates. Nothing
''' is parsed or validated.
''' </summary>
Class Installed
    Private m_AppName As String
    Private m_Lang As String
    Private m_Ver As String
    Private m_StartTime As String
    Private m_Wkstn As String
    Private m_UserName As String
    Private m_InstallDate As String

    Public Property AppName() As String
        Get
            Return m_AppName
        End Get
        Set(ByVal value As String)
            m_AppName = value
        End Set
    End Property
    Public Property Lang() As String
        Get
            Return m_Lang
        End Get
        Set(ByVal value As String)
            m_Lang = value
        End Set
    End Property
    Public Property Ver() As String
        Get
            Return m_Ver
        End Get
        Set(ByVal value As String)
            m_Ver = value
        End Set
    End Property
    Public Property StartTime() As String
        Get
            Return m_StartTime
        End Get
        Set(ByVal value As String)
            m_StartTime = value
        End Set
    End Property
    Public Property wkstn() As String
        Get
            Return m_Wkstn
        End Get
        Set(ByVal value As String)
            m_Wkstn = value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal value As String)
            m_UserName = value
        End Set
    End Property
    ''' <summary>
    ''' InstalDate exposes the value passed to the constructor as InstallDate, which comes from the
    ''' installDate column.
    ''' </summary>
    Public Property InstalDate() As String
        Get
            Return m_InstallDate
        End Get
        Set(ByVal value As String)
            m_InstallDate = value
        End Set
    End Property
    Public Sub New(ByVal AppName As String, ByVal Lang As String, ByVal Ver As String, _
                    ByVal StartTime As String, ByVal Wkstn As String, ByVal UserName As String, ByVal InstallDate As String)
        m_AppName = AppName
        m_Lang = Lang
        m_Ver = Ver
        m_StartTime = StartTime
        m_Wkstn = Wkstn
        m_UserName = UserName
        m_InstallDate = InstallDate
    End Sub

End Class
