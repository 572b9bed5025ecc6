''' <summary>
''' Reads every tblTempOverReport row once, when constructed. An error while reading ends the load
''' with its message, keeping only the rows read before it.
''' </summary>
Class OverList
    ''' <summary>
    ''' Read once for each instance, as it is created. A missing key gives Nothing, and the
    ''' constructor's Open then fails with only a message shown.
    ''' </summary>
    Private Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    ''' <summary>
    ''' This initializer runs after Datasource's and before New. The registry text is the full
    ''' connection string.
    ''' </summary>
    Private ConnectionString As String = Datasource
    Private m_Overlist As List(Of Usage)

    Public Sub New()
        m_Overlist = New List(Of Usage)

        Dim cmdString As String = "SELECT AppName, LicCount, MeterCount, AuditCount FROM tblTempOverReport"
        Dim SqlConn As New SqlClient.SqlConnection(ConnectionString)
        Dim SqlComm As New SqlClient.SqlCommand(cmdString, SqlConn)

        Dim AppName As String = ""
        Dim AppCnt As String = ""
        Dim MeterCnt As String = ""
        Dim AuditCnt As String = ""

        Try
            SqlConn.Open()
            Dim SqlDatareader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            While SqlDatareader.Read()
                AppName = Trim(SqlDatareader.GetValue(0))
                ' The counts stay trimmed text until they are passed to Usage, whose parameters
                ' are Integer. Text " 12 " becomes 12. Empty or non-numeric text throws there and
                ' ends the load at that row.
                AppCnt = Trim(SqlDatareader.GetValue(1))
                MeterCnt = Trim(SqlDatareader.GetValue(2))
                AuditCnt = Trim(SqlDatareader.GetValue(3))

                m_Overlist.Add(New Usage(AppName, AppCnt, MeterCnt, AuditCnt))
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SqlConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the constructor's own list, not a copy.
    ''' </summary>
    Public Function GetOver() As List(Of Usage)
        Return m_Overlist
    End Function

    ''' <summary>
    ''' Behaves like DetailList.GetAppName. No match or any exception returns "", and with several
    ''' matches the last description read wins.
    ''' </summary>
    Private Function GetAppName(ByVal Appno As Object) As String
        Dim appname As String
        Dim cmdString As String = "SELECT Description FROM tblregisteredApps WHERE Appno = @Appno"
        Dim SqlConn As New SqlClient.SqlConnection(ConnectionString)

        Dim SqlComm As New SqlClient.SqlCommand(cmdString, SqlConn)
        SqlComm.Parameters.AddWithValue("@Appno", Trim(Appno))

        appname = ""
        Try
            SqlConn.Open()
            Dim SqlDatareader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            While SqlDatareader.Read()
                appname = Trim(SqlDatareader.GetValue(0))
            End While

            SqlConn.Close()
        Catch ex As Exception
            appname = ""
        End Try
        Return appname
    End Function

End Class

''' <summary>
''' Holds one summary row. The counts are stored as Integer, converted from the text read by
''' OverList.
''' </summary>
Class Usage
    Private m_AppName As String
    Private m_LicCnt As Integer
    Private m_MeterCnt As Integer
    Private m_AuditCnt As Integer

    Public Property AppName() As String
        Get
            Return m_AppName
        End Get
        Set(ByVal value As String)
            m_AppName = value
        End Set
    End Property
    Public Property LicCnt() As Integer
        Get
            Return m_LicCnt
        End Get
        Set(ByVal value As Integer)
            m_LicCnt = value
        End Set
    End Property
    Public Property MeterCnt() As Integer
        Get
            Return m_MeterCnt
        End Get
        Set(ByVal value As Integer)
            m_MeterCnt = value
        End Set
    End Property
    Public Property AuditCnt() As Integer
        Get
            Return m_AuditCnt
        End Get
        Set(ByVal value As Integer)
            m_AuditCnt = value
        End Set
    End Property
    Public Sub New(ByVal AppName As String, ByVal LicCnt As Integer, _
    ByVal MeterCnt As Integer, ByVal AuditCnt As Integer)
        m_AppName = AppName
        m_LicCnt = LicCnt
        m_MeterCnt = MeterCnt
        m_AuditCnt = AuditCnt
    End Sub

End Class
