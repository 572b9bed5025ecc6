Option Strict Off
Option Explicit On

Partial Public Class MeterDataSet1
    Inherits Global.System.Data.DataSet

    Partial Public Class tblLicensesDataTable
        Inherits Global.System.Data.DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Columns are looked up by name, so each name here must match the one given in
            ' InitClass. A mismatch leaves the field as Nothing.
            Me.columnRecordNo = MyBase.Columns("RecordNo")
            Me.columnLicenseName = MyBase.Columns("LicenseName")
            Me.columnManufacturer = MyBase.Columns("Manufacturer")
            Me.columnNoOfLicenses = MyBase.Columns("NoOfLicenses")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnRegisteredAppNo = MyBase.Columns("RegisteredAppNo")
            Me.columnComments = MyBase.Columns("Comments")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnRecordNo = New Global.System.Data.DataColumn("RecordNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordNo)
            Me.columnLicenseName = New Global.System.Data.DataColumn("LicenseName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseName)
            Me.columnManufacturer = New Global.System.Data.DataColumn("Manufacturer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManufacturer)
            Me.columnNoOfLicenses = New Global.System.Data.DataColumn("NoOfLicenses", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoOfLicenses)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnRegisteredAppNo = New Global.System.Data.DataColumn("RegisteredAppNo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegisteredAppNo)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            ' The True argument makes RecordNo the primary key. Rows.Find and the duplicate check
            ' on this column depend on it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRecordNo}, True))
            ' The table assigns RecordNo itself, with seed 0 and step 1 by default, so the first
            ' three rows get 0, 1 and 2. ReadOnly blocks changing the value once the row is in the
            ' table.
            Me.columnRecordNo.AutoIncrement = True
            Me.columnRecordNo.AllowDBNull = False
            Me.columnRecordNo.ReadOnly = True
            Me.columnRecordNo.Unique = True
            ' LicenseName is the only required column besides RecordNo. Adding a row with it unset
            ' throws NoNullAllowedException.
            Me.columnLicenseName.AllowDBNull = False
            ' A longer string throws ArgumentException when set, so a 256-character name is
            ' rejected.
            Me.columnLicenseName.MaxLength = 255
            Me.columnManufacturer.MaxLength = 48
            ' 2147483647 is Integer.MaxValue, so Comments has no practical length limit.
            Me.columnComments.MaxLength = 2147483647
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewtblLicensesRow() As tblLicensesRow
            ' The row is detached until it is passed to Rows.Add, so it is not counted or found
            ' before then.
            Return CType(Me.NewRow, tblLicensesRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates is a tblLicensesRow, which the casts in
            ' NewtblLicensesRow and the event overrides rely on.
            Return New tblLicensesRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblLicensesRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Handlers of the untyped DataTable event run before the typed event below.
            MyBase.OnRowChanged(e)
            ' The check only avoids building the event argument when nothing is attached.
            ' RaiseEvent itself does nothing without handlers.
            If (Not (Me.tblLicensesRowChangedEvent) Is Nothing) Then
                RaiseEvent tblLicensesRowChanged(Me, New tblLicensesRowChangeEvent(CType(e.Row, tblLicensesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblLicensesRowChangingEvent) Is Nothing) Then
                RaiseEvent tblLicensesRowChanging(Me, New tblLicensesRowChangeEvent(CType(e.Row, tblLicensesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblLicensesRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblLicensesRowDeleted(Me, New tblLicensesRowChangeEvent(CType(e.Row, tblLicensesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblLicensesRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblLicensesRowDeleting(Me, New tblLicensesRowChangeEvent(CType(e.Row, tblLicensesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemovetblLicensesRow(ByVal row As tblLicensesRow)
            ' Rows.Remove drops the row outright instead of marking it Deleted, so a later update
            ' through a data adapter sends no delete for it. Calling Delete on the row keeps it in
            ' Deleted state so the change can still be saved.
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Builds the complex type that describes this table in XML, which is an inline XSD section
        ''' followed by a diffgram. It adds the dataset schema to xs unless a byte-for-byte
        ''' identical one is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MeterDataSet1 = New MeterDataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Zero or more elements from the XSD namespace carry the inline schema.
            ' Decimal.MaxValue stands for unbounded.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element, which holds the rows with their change state, must appear at
            ' least once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed attributes record the dataset namespace and the table type name, so the
            ' XML can be mapped back to this typed table.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblLicensesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for every candidate, so it is truncated before each write.
                        ' Otherwise bytes from the previous schema would remain after a shorter
                        ' one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first skips the byte loop for schemas that cannot
                        ' match. Equal length alone is not taken as a match.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' The loop stops at the first differing byte, so s1 reaches its end
                            ' only when every byte of both serialized schemas is equal.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' An identical schema is already in the set, so the type is returned
                            ' without adding dsSchema a second time.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' This runs on the early Return as well, so both streams are closed whichever
                    ' path leaves the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the set holds no schema for this target namespace, or none of them is
            ' identical. The dataset schema is then added.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class tblRegisteredAppsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnAppNo As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        Private columnExe As Global.System.Data.DataColumn

        Private columnLang As Global.System.Data.DataColumn

        Private columnVer As Global.System.Data.DataColumn

        Private columnOriginalFilename As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblRegisteredApps"
            ' InitClass runs between BeginInit and EndInit, so the columns and constraints are
            ' applied as one initialization.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' Only settings that differ from the owning dataset are copied, so the rest keep
            ' following the dataset. table.DataSet must not be Nothing here, or the comparison
            ' throws.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name string.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The columns come from the serialized data, so InitVars only rebinds the fields to
            ' them.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AppNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ExeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExe
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLang
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVer
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OriginalFilenameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginalFilename
            End Get
        End Property

        ''' <summary>
        ''' Browsable(False) hides Count from designer property grids. It equals Rows.Count, which
        ''' includes deleted rows not yet accepted.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblRegisteredAppsRow
            Get
                ' Rows are always tblRegisteredAppsRow because NewRowFromBuilder creates them, so
                ' the cast holds. An index outside 0 to Count - 1 throws.
                Return CType(Me.Rows(index), tblRegisteredAppsRow)
            End Get
        End Property

        Public Event tblRegisteredAppsRowChanging As tblRegisteredAppsRowChangeEventHandler

        Public Event tblRegisteredAppsRowChanged As tblRegisteredAppsRowChangeEventHandler

        Public Event tblRegisteredAppsRowDeleting As tblRegisteredAppsRowChangeEventHandler

        Public Event tblRegisteredAppsRowDeleted As tblRegisteredAppsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddtblRegisteredAppsRow(ByVal row As tblRegisteredAppsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddtblRegisteredAppsRow(ByVal Description As String, ByVal Exe As String, ByVal Lang As String, ByVal Ver As String, ByVal OriginalFilename As String) As tblRegisteredAppsRow
            Dim row1 As tblRegisteredAppsRow = CType(Me.NewRow, tblRegisteredAppsRow)
            ' Values follow the column order from InitClass. Nothing in the first slot leaves
            ' AppNo to the auto-increment sequence.
            Dim columnValuesArray() As Object = New Object() {Nothing, Description, Exe, Lang, Ver, OriginalFilename}
            row1.ItemArray = columnValuesArray
            Me.Rows.Add(row1)
            Return row1
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByAppNo(ByVal AppNo As Integer) As tblRegisteredAppsRow
            ' Uses the primary key set by Constraint1 and returns Nothing when no row has this
            ' AppNo.
            Return CType(Me.Rows.Find(New Object() {AppNo}), tblRegisteredAppsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates Rows as they stand, including rows marked Deleted until AcceptChanges.
            ' Reading fields of such a row throws DeletedRowInaccessibleException.
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone copies the schema into a fresh instance from CreateInstance but leaves
            ' the column fields empty, so InitVars binds them to the copied columns.
            Dim cln As tblRegisteredAppsDataTable = CType(MyBase.Clone, tblRegisteredAppsDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Returning the typed class keeps the CType in Clone valid.
            Return New tblRegisteredAppsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Each name must match InitClass, otherwise the field stays Nothing and the column
            ' property returns Nothing.
            Me.columnAppNo = MyBase.Columns("AppNo")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnExe = MyBase.Columns("Exe")
            Me.columnLang = MyBase.Columns("Lang")
            Me.columnVer = MyBase.Columns("Ver")
            Me.columnOriginalFilename = MyBase.Columns("OriginalFilename")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAppNo = New Global.System.Data.DataColumn("AppNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppNo)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnExe = New Global.System.Data.DataColumn("Exe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExe)
            Me.columnLang = New Global.System.Data.DataColumn("Lang", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLang)
            Me.columnVer = New Global.System.Data.DataColumn("Ver", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVer)
            Me.columnOriginalFilename = New Global.System.Data.DataColumn("OriginalFilename", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalFilename)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAppNo}, True))
            Me.columnAppNo.AutoIncrement = True
            Me.columnAppNo.AllowDBNull = False
            Me.columnAppNo.ReadOnly = True
            Me.columnAppNo.Unique = True
            ' Each of these text columns holds at most 10 characters. An 11-character value throws
            ' ArgumentException when it is set.
            Me.columnDescription.MaxLength = 10
            Me.columnExe.MaxLength = 10
            Me.columnLang.MaxLength = 10
            Me.columnVer.MaxLength = 10
            Me.columnOriginalFilename.MaxLength = 10
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewtblRegisteredAppsRow() As tblRegisteredAppsRow
            Return CType(Me.NewRow, tblRegisteredAppsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblRegisteredAppsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblRegisteredAppsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblRegisteredAppsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblRegisteredAppsRowChanged(Me, New tblRegisteredAppsRowChangeEvent(CType(e.Row, tblRegisteredAppsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblRegisteredAppsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblRegisteredAppsRowChanging(Me, New tblRegisteredAppsRowChangeEvent(CType(e.Row, tblRegisteredAppsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblRegisteredAppsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblRegisteredAppsRowDeleted(Me, New tblRegisteredAppsRowChangeEvent(CType(e.Row, tblRegisteredAppsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblRegisteredAppsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblRegisteredAppsRowDeleting(Me, New tblRegisteredAppsRowChangeEvent(CType(e.Row, tblRegisteredAppsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemovetblRegisteredAppsRow(ByVal row As tblRegisteredAppsRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MeterDataSet1 = New MeterDataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblRegisteredAppsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class tblRegisteredAuditDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblRegisteredAudit"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' The same rule applies as above: only differing settings are copied, and
            ' table.DataSet must not be Nothing.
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' The serialized data supplies the columns, and InitVars binds the fields to them by
            ' name.
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RecordNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AppNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WorkstnNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkstnName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPath
            End Get
        End Property

        ''' <summary>
        ''' Count equals Rows.Count and so includes rows marked Deleted until AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblRegisteredAuditRow
            Get
                ' An index outside 0 to Count - 1 throws, and the cast needs every row to be a
                ' tblRegisteredAuditRow.
                Return CType(Me.Rows(index), tblRegisteredAuditRow)
            End Get
        End Property

        Public Event tblRegisteredAuditRowChanging As tblRegisteredAuditRowChangeEventHandler

        Public Event tblRegisteredAuditRowChanged As tblRegisteredAuditRowChangeEventHandler

    End Class

End Class
