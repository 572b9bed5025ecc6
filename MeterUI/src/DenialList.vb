''' <summary>
''' Loads every tblDenial row once, in the constructor, into a list of Denial objects. Each row's
''' application number is also looked up in tblregisteredApps through GetAppName, which opens its
''' own connection for each row, so n rows cost n+1 queries. The connection string is the DataSource
''' registry value, used exactly as stored. GetDenials hands out the list itself, so callers share
''' it, and only a new instance sees rows added later.
''' </summary>
Friend Class DenialList

    Private Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Private ConnectionString As String = Datasource 'if not integrated security add 'uid=<user name>;pwd=<password>; 
    Private m_Denials As List(Of Denial) = New List(Of Denial)

    Public Sub New()
        Dim readerStoredProcedureName As String 
        Dim readerSqlCommand As SqlClient.SqlCommand
        Dim readerSqlConnection As SqlClient.SqlConnection
        Dim DenialTime As String
        Dim UserName As String
        Dim Description As String
        Dim AppNo As String

        ' Only three columns are read, and Appno at index 2 is used twice.
        readerStoredProcedureName = "SELECT Denialtime, Username, Appno FROM tblDenial"
        readerSqlConnection = New SqlClient.SqlConnection(ConnectionString)
        readerSqlCommand = New SqlClient.SqlCommand(readerStoredProcedureName, readerSqlConnection)
        DenialTime = ""
        UserName = ""
        Description = ""
        AppNo = ""
        ' Any exception stops reading with its message, and rows already added stay in the list. A
        ' NULL text column or a non-numeric Appno does this.
        Try
            readerSqlConnection.Open()
            Dim myData As SqlClient.SqlDataReader = readerSqlCommand.ExecuteReader()
            While (myData.Read())
                DenialTime = Trim(myData.GetValue(0))
                UserName = Trim(myData.GetValue(1))
                ' The application name becomes Description; tblDenial's own description is never
                ' selected.
                Description = GetAppName(Trim(myData.GetValue(2)))
                AppNo = Trim(myData.GetValue(2))
                m_Denials.Add(New Denial(DenialTime, UserName, Description, AppNo))
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            readerSqlConnection.Close()
        End Try
        Return
    End Sub
    Public Function GetDenials() As List(Of Denial)
        Return m_Denials
    End Function
    ''' <summary>
    ''' Returns the Description of the last matching tblregisteredApps row, or "" when nothing
    ''' matches or the query throws, so a bad lookup leaves the denial in the list with a blank
    ''' name. The key is trimmed first, so " 7 " is looked up as "7".
    ''' </summary>
    Private Function GetAppName(ByVal Appno) As String
        Dim readerStoredProcedureName As String = "SELECT Description FROM tblregisteredApps WHERE Appno = @Appno"
        Dim readerSqlConnection As New SqlClient.SqlConnection(ConnectionString)
        Dim readerSqlCommand As New SqlClient.SqlCommand(readerStoredProcedureName, readerSqlConnection)
        readerSqlCommand.Parameters.AddWithValue("@Appno", Trim(Appno))
        Dim Description As String = ""
        Try
            readerSqlConnection.Open()
            Dim myData As SqlClient.SqlDataReader = readerSqlCommand.ExecuteReader()
            While (myData.Read())
                Description = Trim(myData.GetValue(0))
            End While
            readerSqlConnection.Close()
        Catch ex As Exception
            Description = ""
        End Try

        Return Description
    End Function
End Class
