' Defines a strongly typed DataSet with two tables: PerioMeasuresDataTable, whose rows hold an
' integer ID, exam and tooth keys, MetrisiEnum/MetrisiIndex/MetrisiValue, Epifaneia, four Boolean
' flags and a MeasureDate, all required, and PerioGridDataTable, a wide table whose columns are
' reached through per-column accessor properties. Rows are created through NewPerioMeasuresRow,
' which goes through DataTable.NewRow and the NewRowFromBuilder override, so every row the table
' makes is a PerioMeasuresRow. Base row notifications run first and are then re-raised as typed
' events. GetTypedTableSchema describes the table for XML serialization and adds the dataset
' schema to a schema set unless a matching copy is already there.
Partial Public Class dsPerio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PerioMeasuresDataTable
        Inherits Global.System.Data.TypedTableBase(Of PerioMeasuresRow)
        
        ''' <summary>
        ''' Backing field for the ID column; InitClass makes it the table's primary key through
        ''' Constraint1, so it must be non-null and a second row with an ID already present is
        ''' rejected when it is added.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Required in every row; InitClass puts no uniqueness on this column, so many measurement
        ''' rows can carry the same exam value.
        ''' </summary>
        Private columnPerioExamID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Stored as Short (Int16), so values outside -32768 to 32767 cannot be assigned to it.
        ''' </summary>
        Private columnToothID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' MetrisiEnum is Short while MetrisiIndex and MetrisiValue are Integer; code reading them
        ''' through the untyped row indexer gets boxed values of exactly these types, so a
        ''' DirectCast to a different numeric type fails.
        ''' </summary>
        Private columnMetrisiEnum As Global.System.Data.DataColumn
        
        Private columnMetrisiIndex As Global.System.Data.DataColumn
        
        Private columnMetrisiValue As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Short column like ToothID, and it also rejects DBNull, so it needs an explicit value in
        ''' every new row.
        ''' </summary>
        Private columnEpifaneia As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' First of four Boolean flag columns (Plaque, Calculus, Bleeding, Suppuration); none
        ''' allows DBNull and none has a default, so each flag, False included, must be set before
        ''' the row is added.
        ''' </summary>
        Private columnPlaque As Global.System.Data.DataColumn
        
        Private columnCalculus As Global.System.Data.DataColumn
        
        Private columnBleeding As Global.System.Data.DataColumn
        
        Private columnSuppuration As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Date column that is required like the rest, so a new row cannot be added without a
        ''' measurement date.
        ''' </summary>
        Private columnMeasureDate As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Raised from OnRowChanging after the base class has run its own handlers, carrying the
        ''' row already cast to PerioMeasuresRow together with the DataRowAction.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioMeasuresRowChanging As PerioMeasuresRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowChanged once the change has been applied to the row.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioMeasuresRowChanged As PerioMeasuresRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleting while the row still holds its current values.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioMeasuresRowDeleting As PerioMeasuresRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the row has been marked Deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioMeasuresRowDeleted As PerioMeasuresRowChangeEventHandler
        
        ''' <summary>
        ''' Builds the schema in a fixed order: every column is created and added, then Constraint1
        ''' is put on ID, then nullability and uniqueness are set. The constraint has to come after
        ''' columnID is in Columns, because a constraint can only name columns that belong to the
        ''' table. The Add order is also the ordinal order, so code reading rows by position depends
        ''' on it (ItemArray index 0 is ID, 11 is MeasureDate).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Each column is created with no expression and Element mapping, so it is written as a
            ' child element when the table is saved to XML.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnPerioExamID = New Global.System.Data.DataColumn("PerioExamID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerioExamID)
            Me.columnToothID = New Global.System.Data.DataColumn("ToothID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToothID)
            Me.columnMetrisiEnum = New Global.System.Data.DataColumn("MetrisiEnum", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMetrisiEnum)
            Me.columnMetrisiIndex = New Global.System.Data.DataColumn("MetrisiIndex", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMetrisiIndex)
            Me.columnMetrisiValue = New Global.System.Data.DataColumn("MetrisiValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMetrisiValue)
            Me.columnEpifaneia = New Global.System.Data.DataColumn("Epifaneia", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEpifaneia)
            Me.columnPlaque = New Global.System.Data.DataColumn("Plaque", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlaque)
            Me.columnCalculus = New Global.System.Data.DataColumn("Calculus", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalculus)
            Me.columnBleeding = New Global.System.Data.DataColumn("Bleeding", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBleeding)
            Me.columnSuppuration = New Global.System.Data.DataColumn("Suppuration", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuppuration)
            Me.columnMeasureDate = New Global.System.Data.DataColumn("MeasureDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeasureDate)
            ' The final True makes this constraint the table's PrimaryKey, which is also what lets
            ' Rows.Find look up a row by its ID.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            ' Non-null and unique are what a primary key already requires; keep these settings in
            ' step with Constraint1 if the key column is ever changed.
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            ' Every remaining column rejects DBNull and none has a default value, so a row can
            ' only be added once all of them have been set; an unset column makes Rows.Add throw.
            Me.columnPerioExamID.AllowDBNull = false
            Me.columnToothID.AllowDBNull = false
            Me.columnMetrisiEnum.AllowDBNull = false
            Me.columnMetrisiIndex.AllowDBNull = false
            Me.columnMetrisiValue.AllowDBNull = false
            Me.columnEpifaneia.AllowDBNull = false
            Me.columnPlaque.AllowDBNull = false
            Me.columnCalculus.AllowDBNull = false
            Me.columnBleeding.AllowDBNull = false
            Me.columnSuppuration.AllowDBNull = false
            Me.columnMeasureDate.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's schema; it is not in Rows until passed to
        ''' Rows.Add, and the CType succeeds because NewRow builds its rows through
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPerioMeasuresRow() As PerioMeasuresRow
            Dim rowPerioMeasuresRow As PerioMeasuresRow = CType(Me.NewRow,PerioMeasuresRow)
            Return rowPerioMeasuresRow
        End Function
        
        ''' <summary>
        ''' The DataTable base calls this whenever it needs a new row object, including NewRow and
        ''' loading data, so every row the table creates is a PerioMeasuresRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PerioMeasuresRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports PerioMeasuresRow as the row class; it has to agree with the type that
        ''' NewRowFromBuilder returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PerioMeasuresRow)
        End Function
        
        ''' <summary>
        ''' Calls the base first so the untyped RowChanged event runs before typed listeners; the
        ''' typed event is raised only when a handler is attached, so no event arguments are built
        ''' otherwise.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' PerioMeasuresRowChangedEvent is the hidden delegate field Visual Basic declares for
            ' the event; Nothing means no subscribers.
            If (Not (Me.PerioMeasuresRowChangedEvent) Is Nothing) Then
                ' The cast holds for rows created by this table, since NewRowFromBuilder always
                ' returns a PerioMeasuresRow.
                RaiseEvent PerioMeasuresRowChanged(Me, New PerioMeasuresRowChangeEvent(CType(e.Row,PerioMeasuresRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before a change is committed to the row; e.Action tells handlers whether it is an
        ''' add, a change, a commit or a rollback.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PerioMeasuresRowChangingEvent) Is Nothing) Then
                RaiseEvent PerioMeasuresRowChanging(Me, New PerioMeasuresRowChangeEvent(CType(e.Row,PerioMeasuresRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after the row has been marked Deleted; reading its current values now throws, so
        ''' handlers that need the data must read the Original version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PerioMeasuresRowDeletedEvent) Is Nothing) Then
                RaiseEvent PerioMeasuresRowDeleted(Me, New PerioMeasuresRowChangeEvent(CType(e.Row,PerioMeasuresRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the deletion while the row still holds its values, the last point at which
        ''' handlers can read them directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PerioMeasuresRowDeletingEvent) Is Nothing) Then
                RaiseEvent PerioMeasuresRowDeleting(Me, New PerioMeasuresRowChangeEvent(CType(e.Row,PerioMeasuresRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the change at once, so the row disappears
        ''' without ever being in the Deleted state and a data adapter Update sends no delete for
        ''' it; call the row's Delete when the database must see the removal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePerioMeasuresRow(ByVal row As PerioMeasuresRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the complex type used when the table is serialized as XML: a sequence of any
        ''' number of XML Schema elements followed by one diffgram element, plus fixed namespace and
        ''' tableTypeName attributes. Along the way it makes sure xs holds the dataset's schema,
        ''' adding it unless a candidate under the same target namespace passes the byte comparison
        ''' below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dsPerio supplies the namespace and the serializable schema; nothing else
            ' from it is used.
            Dim ds As dsPerio = New dsPerio()
            ' any1 admits zero or more elements from the XML Schema namespace, that is an inline
            ' schema, and Lax validates them only where a matching declaration is available.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' any2 requires at least one diffgram element; MaxOccurs keeps its default of 1.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The two fixed attributes tie the XML type to this dataset's namespace and to the
            ' PerioMeasuresDataTable class name.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PerioMeasuresDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas already registered under the same target namespace are compared; if
            ' there are none, the comparison is skipped and dsSchema is added.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1, and each candidate is written
                    ' into s2 so the two can be compared byte by byte.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each Write stops bytes left over from an earlier,
                        ' longer candidate from entering the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Lengths are checked first; for example, 2048 bytes against 2050 rules
                        ' the candidate out without reading a single byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together while the bytes agree; s1 is read
                            ' before s2 in each test, so the two positions move in step.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When the scan reaches the end of s1 the candidate is taken as
                            ' identical, and type is returned without adding dsSchema again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally closes both memory streams on every exit, including the early
                    ' Return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no candidate matched or the namespace had no schemas; dsSchema is then
            ' added to xs.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PerioGridDataTable
        Inherits Global.System.Data.TypedTableBase(Of PerioGridRow)
        
        ''' <summary>
        ''' Creates a stand-alone PerioGrid table; BeginInit and EndInit bracket InitClass so that
        ''' the column setup completes as one initialization before the table is used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PerioGrid"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from another table but neither its columns nor its rows.
        ''' table must belong to a DataSet, because every comparison reads table.DataSet.
        ''' CaseSensitive, Locale and Namespace are copied only when they differ from that
        ''' dataset's, so otherwise this table keeps inheriting them from the dataset it joins; for
        ''' example, a table using el-GR inside a dataset using en-US gets el-GR set here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, so two distinct CultureInfo objects for the
            ' same culture count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied whether or not they match the dataset's.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Used when a serialized table is restored: the base rebuilds the columns and rows from
        ''' info, InitClass is not called because the columns come from the stream, and InitVars
        ''' runs only once the base has finished.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column field rather than looking the column up by name, so it yields
        ''' Nothing until that field has been assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_ANW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_ANW_PAR_0
            End Get
        End Property
        
        ''' <summary>
        ''' Second of the three PD_ANW_PAR accessors; the _0, _1 and _2 suffixes select separate
        ''' columns that are each read through their own field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_ANW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_ANW_PAR_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_ANW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_ANW_PAR_2
            End Get
        End Property
        
        ''' <summary>
        ''' The MGJ_ANW_PAR accessors follow the same _0, _1, _2 pattern as the PD group; the
        ''' leading underscore belongs to both the property name and the field name and has to be
        ''' kept when referring to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _MGJ_ANW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_ANW_PAR_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _MGJ_ANW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_ANW_PAR_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _MGJ_ANW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_ANW_PAR_2
            End Get
        End Property
        
        ''' <summary>
        ''' First of the GINGMARG_ANW_PAR trio, again one property per suffixed column, each
        ''' returning its own field unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _GINGMARG_ANW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_ANW_PAR_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _GINGMARG_ANW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_ANW_PAR_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _GINGMARG_ANW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_ANW_PAR_2
            End Get
        End Property
        
        ''' <summary>
        ''' The AUTOCAL_ANW_PAR accessors return their fields as they stand; none of these
        ''' properties creates, checks or caches a column itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _AUTOCAL_ANW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_ANW_PAR_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _AUTOCAL_ANW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_ANW_PAR_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _AUTOCAL_ANW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_ANW_PAR_2
            End Get
        End Property
        
        ''' <summary>
        ''' First of the FURC_ANW_PAR trio, with the same underscore-prefixed naming as the groups
        ''' above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _FURC_ANW_PAR_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_ANW_PAR_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _FURC_ANW_PAR_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_ANW_PAR_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _FURC_ANW_PAR_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_ANW_PAR_2
            End Get
        End Property
        
        ''' <summary>
        ''' Unlike its neighbours this column has a single accessor with no _0/_1/_2 suffix, and
        ''' neither its property nor its field name starts with an underscore.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MOBILITY_ANW_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOBILITY_ANW_PAR
            End Get
        End Property
        
        ''' <summary>
        ''' The GLWS groups begin here and mirror the PAR accessors above, each suffix naming its
        ''' own column field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _FURC_ANW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_ANW_GLWS_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _FURC_ANW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_ANW_GLWS_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _FURC_ANW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnFURC_ANW_GLWS_2
            End Get
        End Property
        
        ''' <summary>
        ''' AUTOCAL_ANW_GLWS accessors, the GLWS counterpart of the AUTOCAL_ANW_PAR trio.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _AUTOCAL_ANW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_ANW_GLWS_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _AUTOCAL_ANW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_ANW_GLWS_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _AUTOCAL_ANW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnAUTOCAL_ANW_GLWS_2
            End Get
        End Property
        
        ''' <summary>
        ''' GINGMARG_ANW_GLWS accessors, returning the fields for the three suffixed columns of this
        ''' group.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _GINGMARG_ANW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_ANW_GLWS_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _GINGMARG_ANW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_ANW_GLWS_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _GINGMARG_ANW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnGINGMARG_ANW_GLWS_2
            End Get
        End Property
        
        ''' <summary>
        ''' PD_ANW_GLWS accessors, the GLWS counterpart of the PD_ANW_PAR trio at the top of the
        ''' class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_ANW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_ANW_GLWS_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_ANW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_ANW_GLWS_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_ANW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_ANW_GLWS_2
            End Get
        End Property
        
        ''' <summary>
        ''' The PD_KATW_GLWS accessors use KATW in place of ANW and otherwise follow the same
        ''' three-suffix pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_KATW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_KATW_GLWS_0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_KATW_GLWS_1Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_KATW_GLWS_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _PD_KATW_GLWS_2Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPD_KATW_GLWS_2
            End Get
        End Property
        
        ''' <summary>
        ''' Accessor for the _0 column of the MGJ_KATW_GLWS group, returning its field like every
        ''' other accessor here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _MGJ_KATW_GLWS_0Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnMGJ_KATW_GLWS_0
            End Get
        End Property
        
        ''' <summary>
        ''' Declared with PerioGridRowChangeEventHandler, so subscribers attach through this table's
        ''' own delegate type rather than the base DataRowChangeEventHandler.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioGridRowChanging As PerioGridRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of the base RowChanged event for PerioGrid rows.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioGridRowChanged As PerioGridRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of the base RowDeleting event for PerioGrid rows.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioGridRowDeleting As PerioGridRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of the base RowDeleted event for PerioGrid rows.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PerioGridRowDeleted As PerioGridRowChangeEventHandler
        
    End Class
    
End Class
