''' <summary>
''' Reads every tblLicenses row once, when constructed. A new instance is needed to see rows saved
''' later by frmNewLic. A failed read is shown to the user.
''' </summary>
Friend Class LicPurchList

    ''' <summary>
    ''' The registry value is the entire connection string. frmNewLic writes through its own fixed
    ''' string, so both must name the same database.
    ''' </summary>
    Private Datasource As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server\", "DataSource", "")
    Private ConnectionString As String = Datasource 'if not integrated security add 'uid=<user name>;pwd=<password>; 
    Private m_LicPurch As List(Of LicPurch) = New List(Of LicPurch)

    Public Sub New()
        Dim readerStoredProcedureName As String
        Dim readerSqlCommand As SqlClient.SqlCommand
        Dim readerSqlConnection As SqlClient.SqlConnection
        Dim LicenseName As String
        Dim Supplier As String
        Dim NoOfLicenses As String
        Dim PurchDate As String
        Dim RegAppNo As String
        Dim Comments As String

        readerStoredProcedureName = "SELECT LicenseName, Supplier,NoOfLicenses, PurchaseDate, RegisteredAppNo, Comments FROM tblLicenses"
        readerSqlConnection = New SqlClient.SqlConnection(ConnectionString)
        readerSqlCommand = New SqlClient.SqlCommand(readerStoredProcedureName, readerSqlConnection)
        LicenseName = ""
        Supplier = ""
        NoOfLicenses = ""
        PurchDate = ""
        RegAppNo = ""
        Comments = ""

        ' Any exception ends reading with its message and keeps the rows already added. A NULL in
        ' RegisteredAppNo or a text column, or a non-numeric NoOfLicenses, does this.
        Try
            readerSqlConnection.Open()
            Dim myData As SqlClient.SqlDataReader = readerSqlCommand.ExecuteReader()
            While (myData.Read())
                ' The shown name is the registered application's description, found through
                ' RegisteredAppNo in column 4. A lookup whose query fails gives an empty name and
                ' the load continues.
                LicenseName = GetAppName(myData.GetValue(4))
                Supplier = Trim(myData.GetValue(1))
                ' Stays text until the LicPurch constructor converts it to Integer.
                NoOfLicenses = Trim(myData.GetValue(2))
                ' Kept as the column's text, such as the long-date text frmNewLic stores.
                PurchDate = Trim(myData.GetValue(3))
                RegAppNo = Trim(myData.GetValue(4))
                Comments = Trim(myData.GetValue(5))
                m_LicPurch.Add(New LicPurch(LicenseName, Supplier, NoOfLicenses, PurchDate, RegAppNo, Comments))
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            readerSqlConnection.Close()
        End Try
        Return
    End Sub
    ''' <summary>
    ''' Returns the internal list itself, not a copy.
    ''' </summary>
    Public Function GetLicPurch() As List(Of LicPurch)
        Return m_LicPurch
    End Function
    ''' <summary>
    ''' Last match wins. An empty string comes back when no row matches or the query fails.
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
        Catch ex As Exception
            Description = ""
        Finally
            readerSqlConnection.Close()
        End Try

        Return Description
    End Function
End Class
