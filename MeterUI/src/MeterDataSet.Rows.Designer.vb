Partial Public Class MeterDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblLicensesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchaseDateNull()
            Me(Me.tabletblLicenses.PurchaseDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRegisteredAppNoNull() As Boolean
            Return Me.IsNull(Me.tabletblLicenses.RegisteredAppNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRegisteredAppNoNull()
            Me(Me.tabletblLicenses.RegisteredAppNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tabletblLicenses.CommentsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommentsNull()
            Me(Me.tabletblLicenses.CommentsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblRegisteredAppsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblRegisteredApps As tblRegisteredAppsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblRegisteredApps = CType(Me.Table,tblRegisteredAppsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppNo() As Integer
            Get
                Return CType(Me(Me.tabletblRegisteredApps.AppNoColumn),Integer)
            End Get
            Set
                Me(Me.tabletblRegisteredApps.AppNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredApps.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblRegisteredApps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredApps.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Exe() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredApps.ExeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Exe' in table 'tblRegisteredApps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredApps.ExeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lang() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredApps.LangColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lang' in table 'tblRegisteredApps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredApps.LangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ver() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredApps.VerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ver' in table 'tblRegisteredApps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredApps.VerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OriginalFilename() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredApps.OriginalFilenameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OriginalFilename' in table 'tblRegisteredApps' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredApps.OriginalFilenameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredApps.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblRegisteredApps.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExeNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredApps.ExeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExeNull()
            Me(Me.tabletblRegisteredApps.ExeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLangNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredApps.LangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLangNull()
            Me(Me.tabletblRegisteredApps.LangColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVerNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredApps.VerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVerNull()
            Me(Me.tabletblRegisteredApps.VerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOriginalFilenameNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredApps.OriginalFilenameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOriginalFilenameNull()
            Me(Me.tabletblRegisteredApps.OriginalFilenameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblRegisteredAuditRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblRegisteredAudit As tblRegisteredAuditDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblRegisteredAudit = CType(Me.Table,tblRegisteredAuditDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordNo() As Integer
            Get
                Return CType(Me(Me.tabletblRegisteredAudit.RecordNoColumn),Integer)
            End Get
            Set
                Me(Me.tabletblRegisteredAudit.RecordNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredAudit.AppNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppNo' in table 'tblRegisteredAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredAudit.AppNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WorkstnName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredAudit.WorkstnNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkstnName' in table 'tblRegisteredAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredAudit.WorkstnNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredAudit.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'tblRegisteredAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredAudit.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Path() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredAudit.PathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Path' in table 'tblRegisteredAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredAudit.PathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppNoNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredAudit.AppNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppNoNull()
            Me(Me.tabletblRegisteredAudit.AppNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWorkstnNameNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredAudit.WorkstnNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWorkstnNameNull()
            Me(Me.tabletblRegisteredAudit.WorkstnNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredAudit.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DateNull()
            Me(Me.tabletblRegisteredAudit.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPathNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredAudit.PathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPathNull()
            Me(Me.tabletblRegisteredAudit.PathColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblRegisteredUsageRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblRegisteredUsage As tblRegisteredUsageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblRegisteredUsage = CType(Me.Table,tblRegisteredUsageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Recordno() As Long
            Get
                Return CType(Me(Me.tabletblRegisteredUsage.RecordnoColumn),Long)
            End Get
            Set
                Me(Me.tabletblRegisteredUsage.RecordnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppNo() As Integer
            Get
                Return CType(Me(Me.tabletblRegisteredUsage.AppNoColumn),Integer)
            End Get
            Set
                Me(Me.tabletblRegisteredUsage.AppNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property startTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredUsage.startTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startTime' in table 'tblRegisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredUsage.startTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblRegisteredUsage.EndTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndTime' in table 'tblRegisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblRegisteredUsage.EndTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstartTimeNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredUsage.startTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstartTimeNull()
            Me(Me.tabletblRegisteredUsage.startTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndTimeNull() As Boolean
            Return Me.IsNull(Me.tabletblRegisteredUsage.EndTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndTimeNull()
            Me(Me.tabletblRegisteredUsage.EndTimeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSysCostCentreRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSysCostCentre As tblSysCostCentreDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSysCostCentre = CType(Me.Table,tblSysCostCentreDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordNo() As Long
            Get
                Return CType(Me(Me.tabletblSysCostCentre.RecordNoColumn),Long)
            End Get
            Set
                Me(Me.tabletblSysCostCentre.RecordNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostCentreName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSysCostCentre.CostCentreNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostCentreName' in table 'tblSysCostCentre' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSysCostCentre.CostCentreNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostCentreNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSysCostCentre.CostCentreNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostCentreNameNull()
            Me(Me.tabletblSysCostCentre.CostCentreNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSysUserRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSysUser As tblSysUserDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSysUser = CType(Me.Table,tblSysUserDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordNo() As Long
            Get
                Return CType(Me(Me.tabletblSysUser.RecordNoColumn),Long)
            End Get
            Set
                Me(Me.tabletblSysUser.RecordNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoginID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSysUser.LoginIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoginID' in table 'tblSysUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSysUser.LoginIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSysUser.FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'tblSysUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSysUser.FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Administrator() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSysUser.AdministratorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Administrator' in table 'tblSysUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSysUser.AdministratorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoginIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSysUser.LoginIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoginIDNull()
            Me(Me.tabletblSysUser.LoginIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSysUser.FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullNameNull()
            Me(Me.tabletblSysUser.FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdministratorNull() As Boolean
            Return Me.IsNull(Me.tabletblSysUser.AdministratorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdministratorNull()
            Me(Me.tabletblSysUser.AdministratorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSysUserCostCentreLinkRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSysUserCostCentreLink As tblSysUserCostCentreLinkDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSysUserCostCentreLink = CType(Me.Table,tblSysUserCostCentreLinkDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordNo() As Integer
            Get
                Return CType(Me(Me.tabletblSysUserCostCentreLink.RecordNoColumn),Integer)
            End Get
            Set
                Me(Me.tabletblSysUserCostCentreLink.RecordNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRecordNo() As Long
            Get
                Return CType(Me(Me.tabletblSysUserCostCentreLink.UserRecordNoColumn),Long)
            End Get
            Set
                Me(Me.tabletblSysUserCostCentreLink.UserRecordNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostCentreRecordNo() As Long
            Get
                Return CType(Me(Me.tabletblSysUserCostCentreLink.CostCentreRecordNoColumn),Long)
            End Get
            Set
                Me(Me.tabletblSysUserCostCentreLink.CostCentreRecordNoColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSysWorkstationRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSysWorkstation As tblSysWorkstationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSysWorkstation = CType(Me.Table,tblSysWorkstationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WorkstationName() As String
            Get
                Return CType(Me(Me.tabletblSysWorkstation.WorkstationNameColumn),String)
            End Get
            Set
                Me(Me.tabletblSysWorkstation.WorkstationNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientInstallDate() As Date
            Get
                Return CType(Me(Me.tabletblSysWorkstation.ClientInstallDateColumn),Date)
            End Get
            Set
                Me(Me.tabletblSysWorkstation.ClientInstallDateColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblUnregisteredUsageRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblUnregisteredUsage As tblUnregisteredUsageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblUnregisteredUsage = CType(Me.Table,tblUnregisteredUsageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordNo() As Long
            Get
                Return CType(Me(Me.tabletblUnregisteredUsage.RecordNoColumn),Long)
            End Get
            Set
                Me(Me.tabletblUnregisteredUsage.RecordNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExeName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblUnregisteredUsage.ExeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExeName' in table 'tblUnregisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUnregisteredUsage.ExeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lang() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblUnregisteredUsage.LangColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lang' in table 'tblUnregisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUnregisteredUsage.LangColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ver() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblUnregisteredUsage.VerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ver' in table 'tblUnregisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUnregisteredUsage.VerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property starttime() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblUnregisteredUsage.starttimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'starttime' in table 'tblUnregisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUnregisteredUsage.starttimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property endTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblUnregisteredUsage.endTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'endTime' in table 'tblUnregisteredUsage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUnregisteredUsage.endTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExeNameNull() As Boolean
            Return Me.IsNull(Me.tabletblUnregisteredUsage.ExeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExeNameNull()
            Me(Me.tabletblUnregisteredUsage.ExeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLangNull() As Boolean
            Return Me.IsNull(Me.tabletblUnregisteredUsage.LangColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLangNull()
            Me(Me.tabletblUnregisteredUsage.LangColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
