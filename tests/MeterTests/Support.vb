Imports System.Reflection

''' <summary>
''' What the tests share: the database made once through the console's own setup dialog on the SQL
''' Server stand-in that tests/run.sh starts, plain SQL to arrange and read rows, calls of the forms'
''' private handlers, and answers to the message boxes and dialogs that the jobs open.
''' </summary>
Public Module Support
    Public Const ServerKey As String = "HKEY_LOCAL_MACHINE\Software\Welvelia\SoftMeter\Server"
    Private Created As Boolean

    Public Function Env(ByVal Name As String) As String
        Return Environment.GetEnvironmentVariable(Name)
    End Function

    ''' <summary>The setup dialog's OK with the server option; gives the messages it showed.</summary>
    Public Function SetupDatabase(ByVal Server As String, ByVal Password As String) As List(Of String)
        Registry.SetValue(ServerKey, "dbCreated", "")
        ' connections that forms left open, and those in the pool, would keep setup from dropping the database
        GC.Collect()
        GC.WaitForPendingFinalizers()
        SqlConnection.ClearAllPools()
        Dim setup As New MeterUI.frmFinalSetup
        setup.rdoDB2.Checked = True
        setup.txtDBServer.Text = Server
        setup.txtDBAdminUsername.Text = "sa"
        setup.txtDBAdminPassword.Text = Password
        setup.txtDBPath.Text = Path.GetTempPath()
        Using messages As New Dialogs(DialogResult.OK)
            Handler(setup, "OK_Click")
            Return messages.Seen
        End Using
    End Function

    ''' <summary>An empty Welvelia database, made through frmFinalSetup the first time.</summary>
    Public Sub EmptyDatabase()
        If Not Created Then
            Assert.Empty(SetupDatabase(Env("TEST_SQL_SERVER"), Env("TEST_SQL_PASSWORD")))
            Created = True
        End If
        For Each table In {"tblRegisteredApps", "tblLicenses", "tblAudit", "tblRegisteredUsage", "tblUnregisteredUsage", "tblSysCostCentre", "tblSysUserCostCentreLink", "tblTempOverReport", "tblTempDetailedReport", "tblDenial", "tblSysWorkstation"}
            Sql("delete from " & table)
        Next
    End Sub

    Public Function ConnectionString() As String
        Return Registry.GetValue(ServerKey, "DataSource", "")
    End Function

    ''' <summary>Runs SQL with @p0, @p1... taken from Args; gives the first value of the first row.</summary>
    Public Function Sql(ByVal Text As String, ByVal ParamArray Args() As Object) As Object
        Using conn As New SqlConnection(ConnectionString()), cmd As New SqlCommand(Text, conn)
            For i As Integer = 0 To Args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Args(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Calls a form's private handler or member as its event or caller would.</summary>
    Public Function Handler(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Dim owner As Type = Target.GetType()
        Dim method As MethodInfo = owner.GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Do While method Is Nothing
            owner = owner.BaseType
            method = owner.GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Loop
        If Args.Length = 0 AndAlso method.GetParameters().Length = 2 Then Args = {Nothing, EventArgs.Empty}
        Try
            Return method.Invoke(Target, Args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>The console's default form instances, as its own code reaches them.</summary>
    Friend Function Forms() As MeterUI.My.MyProject.MyForms
        Return MeterUI.My.MyProject.Forms
    End Function

    Public Function Registry() As Microsoft.VisualBasic.MyServices.RegistryProxy
        Return New Microsoft.VisualBasic.Devices.Computer().Registry
    End Function
End Module

''' <summary>
''' While in use, answers every modal window that opens: Answer is called with it on its own thread,
''' and Seen keeps each window's message (a message box) or title.
''' </summary>
Public Class Dialogs
    Implements IDisposable
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answer As Action(Of Form)
    Private ReadOnly Known As New HashSet(Of Form)
    Private ReadOnly Poll As Threading.Timer

    Public Sub New(ByVal Answer As Action(Of Form))
        Me.Answer = Answer
        For Each f As Form In Application.OpenForms
            If f.Modal Then Known.Add(f)
        Next
        Poll = New Threading.Timer(AddressOf Look, Nothing, 150, 150)
    End Sub

    Public Sub New(ByVal Result As DialogResult)
        Me.New(Sub(f) f.DialogResult = Result)
    End Sub

    Private Sub Look(ByVal state As Object)
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.Visible AndAlso f.Modal AndAlso Known.Add(f) Then
                    AddHandler f.FormClosed, Sub() Known.Remove(f)
                    Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    SyncLock Seen
                        Seen.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                    End SyncLock
                    f.BeginInvoke(Sub() Reply(f))
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ' a failed answer is kept in Seen and closes the window, so the test fails instead of waiting
    Private Sub Reply(ByVal f As Form)
        Try
            Answer(f)
        Catch ex As Exception
            SyncLock Seen
                Seen.Add("error: " & ex.Message)
            End SyncLock
            f.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Dispose()
    End Sub
End Class
