''' <summary>
''' Reads every row of tblTempDetailedReport once, when constructed. An error while reading ends the
''' load with its message, keeping only the rows read before it, possibly none.
''' </summary>
Class DetailList
    ''' <summary>
    ''' The registry value is read once for each instance, as it is created. A missing key gives
    ''' Nothing, so Open fails in the constructor and only the error message is shown.
    ''' </summary>
    Private Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body. So ConnectionString
    ''' already holds the registry text when New and GetAppName use it. That text serves as the
    ''' whole connection string.
    ''' </summary>
    Private ConnectionString As String = Datasource
    Private m_Detaillist As List(Of DetailedUsage)

    Public Sub New()
        m_Detaillist = New List(Of DetailedUsage)

        Dim cmdString As String = "SELECT AppNo, StartTime, EndTime, UserName, WorkstationName FROM tblTempDetailedReport"
        Dim SqlConn As New SqlClient.SqlConnection(ConnectionString)
        Dim SqlComm As New SqlClient.SqlCommand(cmdString, SqlConn)

        Dim AppName As String = ""
        Dim StartTime As String = ""
        Dim EndTime As String = ""
        Dim UserName As String = ""
        Dim Wkstn As String = ""

        Try
            SqlConn.Open()
            Dim SqlDatareader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            While SqlDatareader.Read()
                ' Each row costs one more query, on a second connection opened while this reader
                ' is still open. An AppNo with no registered description, or a failed lookup,
                ' gives an empty AppName rather than ending the load.
                AppName = GetAppName(Trim(SqlDatareader.GetValue(0)))
                ' A NULL column cannot be trimmed to a string, so it ends the load at that row. A
                ' run still open has no end time and is shown with a blank one.
                StartTime = Trim(SqlDatareader.GetValue(1))
                ' Concatenating with "" turns a DBNull value into an empty string before Trim.
                ' This is why this column alone may be NULL.
                EndTime = Trim(SqlDatareader.GetValue(2) & "")
                UserName = Trim(SqlDatareader.GetValue(3))
                Wkstn = Trim(SqlDatareader.GetValue(4))
                m_Detaillist.Add(New DetailedUsage(AppName, StartTime, EndTime, UserName, Wkstn))
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SqlConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the constructor's own list rather than a copy. Items a caller adds or removes show
    ''' up in every later call, and nothing here reloads the table.
    ''' </summary>
    Public Function GetDetail() As List(Of DetailedUsage)
        Return m_Detaillist
    End Function

    ''' <summary>
    ''' The number is converted to trimmed text, so it is sent as a string parameter. No match or
    ''' any exception gives "". If several rows match, the last one read wins.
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


Class DetailedUsage

    Private m_AppName As String
    Private m_StartTime As String
    Private m_EndTime As String
    Private m_Wkstn As String
    Private m_UserName As String


    Public Property AppName() As String
        Get
            Return m_AppName
        End Get
        Set(ByVal value As String)
            m_AppName = value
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
    Public Property EndTime() As String
        Get
            Return m_EndTime
        End Get
        Set(ByVal value As String)
            m_EndTime = value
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
    ''' Arguments follow the query's column order, with UserName before Wkstn. Fields are assigned
    ''' by name, so the assignment order does not matter.
    ''' </summary>
    Public Sub New(ByVal AppName As String, ByVal StartTime As String, ByVal EndTime As String, _
    ByVal UserName As String, ByVal Wkstn As String)
        m_AppName = AppName
        m_StartTime = StartTime
        m_EndTime = EndTime
        m_Wkstn = Wkstn
        m_UserName = UserName
    End Sub

End Class
