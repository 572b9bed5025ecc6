'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MeterDataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class MeterDataSet1
    Inherits Global.System.Data.DataSet
    
    Private tabletblLicenses As tblLicensesDataTable
    
    Private tabletblRegisteredApps As tblRegisteredAppsDataTable
    
    Private tabletblRegisteredAudit As tblRegisteredAuditDataTable
    
    Private tabletblRegisteredUsage As tblRegisteredUsageDataTable
    
    Private tabletblSysCostCentre As tblSysCostCentreDataTable
    
    Private tabletblSysUser As tblSysUserDataTable
    
    Private tabletblSysUserCostCentreLink As tblSysUserCostCentreLinkDataTable
    
    Private tabletblSysWorkstation As tblSysWorkstationDataTable
    
    Private tabletblUnregisteredUsage As tblUnregisteredUsageDataTable
    
    Private tabletlSysSettings As tlSysSettingsDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tblLicenses")) Is Nothing) Then
                MyBase.Tables.Add(New tblLicensesDataTable(ds.Tables("tblLicenses")))
            End If
            If (Not (ds.Tables("tblRegisteredApps")) Is Nothing) Then
                MyBase.Tables.Add(New tblRegisteredAppsDataTable(ds.Tables("tblRegisteredApps")))
            End If
            If (Not (ds.Tables("tblRegisteredAudit")) Is Nothing) Then
                MyBase.Tables.Add(New tblRegisteredAuditDataTable(ds.Tables("tblRegisteredAudit")))
            End If
            If (Not (ds.Tables("tblRegisteredUsage")) Is Nothing) Then
                MyBase.Tables.Add(New tblRegisteredUsageDataTable(ds.Tables("tblRegisteredUsage")))
            End If
            If (Not (ds.Tables("tblSysCostCentre")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysCostCentreDataTable(ds.Tables("tblSysCostCentre")))
            End If
            If (Not (ds.Tables("tblSysUser")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysUserDataTable(ds.Tables("tblSysUser")))
            End If
            If (Not (ds.Tables("tblSysUserCostCentreLink")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysUserCostCentreLinkDataTable(ds.Tables("tblSysUserCostCentreLink")))
            End If
            If (Not (ds.Tables("tblSysWorkstation")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysWorkstationDataTable(ds.Tables("tblSysWorkstation")))
            End If
            If (Not (ds.Tables("tblUnregisteredUsage")) Is Nothing) Then
                MyBase.Tables.Add(New tblUnregisteredUsageDataTable(ds.Tables("tblUnregisteredUsage")))
            End If
            If (Not (ds.Tables("tlSysSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tlSysSettingsDataTable(ds.Tables("tlSysSettings")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblLicenses() As tblLicensesDataTable
        Get
            Return Me.tabletblLicenses
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblRegisteredApps() As tblRegisteredAppsDataTable
        Get
            Return Me.tabletblRegisteredApps
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblRegisteredAudit() As tblRegisteredAuditDataTable
        Get
            Return Me.tabletblRegisteredAudit
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblRegisteredUsage() As tblRegisteredUsageDataTable
        Get
            Return Me.tabletblRegisteredUsage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSysCostCentre() As tblSysCostCentreDataTable
        Get
            Return Me.tabletblSysCostCentre
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSysUser() As tblSysUserDataTable
        Get
            Return Me.tabletblSysUser
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSysUserCostCentreLink() As tblSysUserCostCentreLinkDataTable
        Get
            Return Me.tabletblSysUserCostCentreLink
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSysWorkstation() As tblSysWorkstationDataTable
        Get
            Return Me.tabletblSysWorkstation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblUnregisteredUsage() As tblUnregisteredUsageDataTable
        Get
            Return Me.tabletblUnregisteredUsage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tlSysSettings() As tlSysSettingsDataTable
        Get
            Return Me.tabletlSysSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As MeterDataSet1 = CType(MyBase.Clone,MeterDataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblLicenses")) Is Nothing) Then
                MyBase.Tables.Add(New tblLicensesDataTable(ds.Tables("tblLicenses")))
            End If
            If (Not (ds.Tables("tblRegisteredApps")) Is Nothing) Then
                MyBase.Tables.Add(New tblRegisteredAppsDataTable(ds.Tables("tblRegisteredApps")))
            End If
            If (Not (ds.Tables("tblRegisteredAudit")) Is Nothing) Then
                MyBase.Tables.Add(New tblRegisteredAuditDataTable(ds.Tables("tblRegisteredAudit")))
            End If
            If (Not (ds.Tables("tblRegisteredUsage")) Is Nothing) Then
                MyBase.Tables.Add(New tblRegisteredUsageDataTable(ds.Tables("tblRegisteredUsage")))
            End If
            If (Not (ds.Tables("tblSysCostCentre")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysCostCentreDataTable(ds.Tables("tblSysCostCentre")))
            End If
            If (Not (ds.Tables("tblSysUser")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysUserDataTable(ds.Tables("tblSysUser")))
            End If
            If (Not (ds.Tables("tblSysUserCostCentreLink")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysUserCostCentreLinkDataTable(ds.Tables("tblSysUserCostCentreLink")))
            End If
            If (Not (ds.Tables("tblSysWorkstation")) Is Nothing) Then
                MyBase.Tables.Add(New tblSysWorkstationDataTable(ds.Tables("tblSysWorkstation")))
            End If
            If (Not (ds.Tables("tblUnregisteredUsage")) Is Nothing) Then
                MyBase.Tables.Add(New tblUnregisteredUsageDataTable(ds.Tables("tblUnregisteredUsage")))
            End If
            If (Not (ds.Tables("tlSysSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tlSysSettingsDataTable(ds.Tables("tlSysSettings")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblLicenses = CType(MyBase.Tables("tblLicenses"),tblLicensesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblLicenses) Is Nothing) Then
                Me.tabletblLicenses.InitVars
            End If
        End If
        Me.tabletblRegisteredApps = CType(MyBase.Tables("tblRegisteredApps"),tblRegisteredAppsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblRegisteredApps) Is Nothing) Then
                Me.tabletblRegisteredApps.InitVars
            End If
        End If
        Me.tabletblRegisteredAudit = CType(MyBase.Tables("tblRegisteredAudit"),tblRegisteredAuditDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblRegisteredAudit) Is Nothing) Then
                Me.tabletblRegisteredAudit.InitVars
            End If
        End If
        Me.tabletblRegisteredUsage = CType(MyBase.Tables("tblRegisteredUsage"),tblRegisteredUsageDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblRegisteredUsage) Is Nothing) Then
                Me.tabletblRegisteredUsage.InitVars
            End If
        End If
        Me.tabletblSysCostCentre = CType(MyBase.Tables("tblSysCostCentre"),tblSysCostCentreDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSysCostCentre) Is Nothing) Then
                Me.tabletblSysCostCentre.InitVars
            End If
        End If
        Me.tabletblSysUser = CType(MyBase.Tables("tblSysUser"),tblSysUserDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSysUser) Is Nothing) Then
                Me.tabletblSysUser.InitVars
            End If
        End If
        Me.tabletblSysUserCostCentreLink = CType(MyBase.Tables("tblSysUserCostCentreLink"),tblSysUserCostCentreLinkDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSysUserCostCentreLink) Is Nothing) Then
                Me.tabletblSysUserCostCentreLink.InitVars
            End If
        End If
        Me.tabletblSysWorkstation = CType(MyBase.Tables("tblSysWorkstation"),tblSysWorkstationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSysWorkstation) Is Nothing) Then
                Me.tabletblSysWorkstation.InitVars
            End If
        End If
        Me.tabletblUnregisteredUsage = CType(MyBase.Tables("tblUnregisteredUsage"),tblUnregisteredUsageDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblUnregisteredUsage) Is Nothing) Then
                Me.tabletblUnregisteredUsage.InitVars
            End If
        End If
        Me.tabletlSysSettings = CType(MyBase.Tables("tlSysSettings"),tlSysSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletlSysSettings) Is Nothing) Then
                Me.tabletlSysSettings.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "MeterDataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/MeterDataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblLicenses = New tblLicensesDataTable
        MyBase.Tables.Add(Me.tabletblLicenses)
        Me.tabletblRegisteredApps = New tblRegisteredAppsDataTable
        MyBase.Tables.Add(Me.tabletblRegisteredApps)
        Me.tabletblRegisteredAudit = New tblRegisteredAuditDataTable
        MyBase.Tables.Add(Me.tabletblRegisteredAudit)
        Me.tabletblRegisteredUsage = New tblRegisteredUsageDataTable
        MyBase.Tables.Add(Me.tabletblRegisteredUsage)
        Me.tabletblSysCostCentre = New tblSysCostCentreDataTable
        MyBase.Tables.Add(Me.tabletblSysCostCentre)
        Me.tabletblSysUser = New tblSysUserDataTable
        MyBase.Tables.Add(Me.tabletblSysUser)
        Me.tabletblSysUserCostCentreLink = New tblSysUserCostCentreLinkDataTable
        MyBase.Tables.Add(Me.tabletblSysUserCostCentreLink)
        Me.tabletblSysWorkstation = New tblSysWorkstationDataTable
        MyBase.Tables.Add(Me.tabletblSysWorkstation)
        Me.tabletblUnregisteredUsage = New tblUnregisteredUsageDataTable
        MyBase.Tables.Add(Me.tabletblUnregisteredUsage)
        Me.tabletlSysSettings = New tlSysSettingsDataTable
        MyBase.Tables.Add(Me.tabletlSysSettings)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblLicenses() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblRegisteredApps() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblRegisteredAudit() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblRegisteredUsage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSysCostCentre() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSysUser() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSysUserCostCentreLink() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSysWorkstation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblUnregisteredUsage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetlSysSettings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As MeterDataSet1 = New MeterDataSet1
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblLicensesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnRecordNo As Global.System.Data.DataColumn
        
        Private columnLicenseName As Global.System.Data.DataColumn
        
        Private columnManufacturer As Global.System.Data.DataColumn
        
        Private columnNoOfLicenses As Global.System.Data.DataColumn
        
        Private columnPurchaseDate As Global.System.Data.DataColumn
        
        Private columnRegisteredAppNo As Global.System.Data.DataColumn
        
        Private columnComments As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblLicenses"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecordNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LicenseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ManufacturerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnManufacturer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoOfLicensesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoOfLicenses
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchaseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RegisteredAppNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegisteredAppNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComments
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblLicensesRow
            Get
                Return CType(Me.Rows(index),tblLicensesRow)
            End Get
        End Property
        
        Public Event tblLicensesRowChanging As tblLicensesRowChangeEventHandler
        
        Public Event tblLicensesRowChanged As tblLicensesRowChangeEventHandler
        
        Public Event tblLicensesRowDeleting As tblLicensesRowChangeEventHandler
        
        Public Event tblLicensesRowDeleted As tblLicensesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblLicensesRow(ByVal row As tblLicensesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblLicensesRow(ByVal LicenseName As String, ByVal Manufacturer As String, ByVal NoOfLicenses As Integer, ByVal PurchaseDate As Date, ByVal RegisteredAppNo As Long, ByVal Comments As String) As tblLicensesRow
            Dim rowtblLicensesRow As tblLicensesRow = CType(Me.NewRow,tblLicensesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LicenseName, Manufacturer, NoOfLicenses, PurchaseDate, RegisteredAppNo, Comments}
            rowtblLicensesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblLicensesRow)
            Return rowtblLicensesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByRecordNo(ByVal RecordNo As Integer) As tblLicensesRow
            Return CType(Me.Rows.Find(New Object() {RecordNo}),tblLicensesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblLicensesDataTable = CType(MyBase.Clone,tblLicensesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblLicensesDataTable
        End Function
        
    End Class
    
End Class
