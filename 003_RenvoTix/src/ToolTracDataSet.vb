' Defines a typed DataSet whose nested tables give strongly typed access to tool photo records and
' remarks, and supply XML schemas for serialization. Each table is built in one of two ways. A new
' table creates its columns and constraints through InitClass. A deserialized or cloned table
' already has its columns, so InitVars only rebinds the column fields by name. Rows are created
' through NewRow, which calls NewRowFromBuilder, so every row is the table's typed row class. Base
' row-change notifications are re-raised as typed events. The XML serializer calls
' GetTypedTableSchema, which adds the DataSet's own schema to the shared schema set once per
' distinct content.
Option Strict Off
Option Explicit On

Partial Public Class ToolTracDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmployeesDataTable
        Inherits Global.System.Data.TypedTableBase(Of EmployeesRow)
        
        ''' <summary>
        ''' Describes the Employees table to the XML serializer as a complex type. The type holds
        ''' any number of XML Schema elements followed by one DiffGram element, and carries fixed
        ''' attributes that name the DataSet namespace and the table type. As a side effect, it puts
        ''' the whole DataSet schema into xs unless an identical schema is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh DataSet instance is made only to read its Namespace and its serializable
            ' schema; it is not kept.
            Dim ds As ToolTracDataSet = New ToolTracDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing lets the inline schema elements through without requiring that they
            ' validate against a known definition.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one DiffGram element is expected after
            ' the schema elements.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixing the attribute to the DataSet namespace tells a reader which typed DataSet the
            ' table belongs to.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "EmployeesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The byte comparison below runs only when the set already holds schemas for this
            ' target namespace; otherwise the schema is added straight away.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written once; each candidate schema from the set is
                    ' compared against these bytes.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write clears bytes left over from a longer
                        ' previous candidate, which would otherwise corrupt the length test and
                        ' the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different serialized length cannot match, so only equal
                        ' lengths reach the byte-by-byte comparison.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each ReadByte advances both streams together, and the loop stops at
                            ' the first unequal pair. For example, with 100-byte streams that
                            ' differ at byte 40, s1 ends at position 41, not 100.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so the type is returned
                            ' without adding the schema a second time.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit path, including the
                    ' early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Runs when the namespace is new or no existing schema matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class PhotoInfoDataTable
        Inherits Global.System.Data.TypedTableBase(Of PhotoInfoRow)
        
        ''' <summary>
        ''' Holds the column objects that InitClass creates, or that InitVars looks up after
        ''' deserialization or cloning; the typed row and the key lookup depend on these fields.
        ''' </summary>
        Private columnPhotoID As Global.System.Data.DataColumn
        
        Private columnToolID As Global.System.Data.DataColumn
        
        Private columnPhotoLocation As Global.System.Data.DataColumn
        
        Private columnFileName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            ' Setting TableName before InitClass gives the table its name in the DataSet and in
            ' XML. BeginInit and EndInit bracket the column and constraint setup as a single
            ' initialization.
            MyBase.New
            Me.TableName = "PhotoInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the columns from the serialized data, so only InitVars
            ' runs here; InitClass would add the columns a second time.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column properties expose the DataColumn objects for use in expressions, lookups and
        ''' binding without naming the columns by string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhotoIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhotoID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ToolIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToolID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PhotoLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhotoLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileName
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides Count from designers. The value is Rows.Count, which still
        ''' includes rows marked Deleted until their changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PhotoInfoRow
            Get
                ' Throws for an index outside 0 to Count minus 1; otherwise the cast succeeds
                ' because NewRowFromBuilder makes every row a PhotoInfoRow.
                Return CType(Me.Rows(index),PhotoInfoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the On* overrides below, after the base DataTable
        ''' has raised its own untyped event.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PhotoInfoRowChanging As PhotoInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PhotoInfoRowChanged As PhotoInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PhotoInfoRowDeleting As PhotoInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PhotoInfoRowDeleted As PhotoInfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddPhotoInfoRow(ByVal row As PhotoInfoRow)
            ' The row should come from NewPhotoInfoRow; adding a row that belongs to another table
            ' throws.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPhotoInfoRow(ByVal ToolID As String, ByVal PhotoLocation As String, ByVal FileName As String) As PhotoInfoRow
            Dim rowPhotoInfoRow As PhotoInfoRow = CType(Me.NewRow,PhotoInfoRow)
            ' Nothing in the PhotoID slot leaves the auto-increment value the row received at
            ' creation, so the first row added gets -1, the next -2, and so on.
            Dim columnValuesArray() As Object = New Object() {Nothing, ToolID, PhotoLocation, FileName}
            rowPhotoInfoRow.ItemArray = columnValuesArray
            ' Adding enforces the column rules. A null ToolID, PhotoLocation or FileName, or a
            ' duplicate PhotoID, throws instead of adding the row.
            Me.Rows.Add(rowPhotoInfoRow)
            Return rowPhotoInfoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByPhotoID(ByVal PhotoID As Integer) As PhotoInfoRow
            ' Rows.Find relies on the primary key that InitClass declares on PhotoID, and returns
            ' Nothing when no row has that key.
            Return CType(Me.Rows.Find(New Object() {PhotoID}),PhotoInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into a new instance made by CreateInstance.
            ' InitVars then points the column fields at the clone's columns instead of the
            ' original table's.
            Dim cln As PhotoInfoDataTable = CType(MyBase.Clone,PhotoInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Used by the base Clone and Copy so that they produce a PhotoInfoDataTable rather
            ' than a plain DataTable.
            Return New PhotoInfoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Looks up each column by name; a column that is absent leaves its field as Nothing.
            Me.columnPhotoID = MyBase.Columns("PhotoID")
            Me.columnToolID = MyBase.Columns("ToolID")
            Me.columnPhotoLocation = MyBase.Columns("PhotoLocation")
            Me.columnFileName = MyBase.Columns("FileName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Creates the four columns in this order, which must match the value order used by
            ' AddPhotoInfoRow's ItemArray.
            Me.columnPhotoID = New Global.System.Data.DataColumn("PhotoID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhotoID)
            Me.columnToolID = New Global.System.Data.DataColumn("ToolID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolID)
            Me.columnPhotoLocation = New Global.System.Data.DataColumn("PhotoLocation", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhotoLocation)
            Me.columnFileName = New Global.System.Data.DataColumn("FileName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileName)
            ' The last argument, True, makes this constraint the table's PrimaryKey, which
            ' FindByPhotoID needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PhotoInfoPrimaryKey", New Global.System.Data.DataColumn() {Me.columnPhotoID}, true))
            Me.columnPhotoID.AutoIncrement = true
            ' With seed -1 and step -1, new rows are numbered -1, -2, -3 and so on, which stays
            ' clear of any non-negative ids loaded into the table.
            Me.columnPhotoID.AutoIncrementSeed = -1
            Me.columnPhotoID.AutoIncrementStep = -1
            Me.columnPhotoID.AllowDBNull = false
            ' ReadOnly stops code from assigning PhotoID once the row is in the table, so the key
            ' is changed only by loading or merging data.
            Me.columnPhotoID.ReadOnly = true
            Me.columnPhotoID.Unique = true
            Me.columnToolID.AllowDBNull = false
            ' Assigning a string longer than MaxLength throws rather than truncating; the limits
            ' are 50, 200 and 50 characters for ToolID, PhotoLocation and FileName.
            Me.columnToolID.MaxLength = 50
            Me.columnPhotoLocation.AllowDBNull = false
            Me.columnPhotoLocation.MaxLength = 200
            Me.columnFileName.AllowDBNull = false
            Me.columnFileName.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPhotoInfoRow() As PhotoInfoRow
            ' Returns a detached row that already has its auto-increment PhotoID. It is not in the
            ' table until it is passed to AddPhotoInfoRow.
            Return CType(Me.NewRow,PhotoInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every NewRow call comes here, which is what makes the typed casts elsewhere in the
            ' class succeed.
            Return New PhotoInfoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports the typed row class to the base table, which uses it when creating arrays of
            ' rows.
            Return GetType(PhotoInfoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first. The typed event is raised only when a handler is
            ' attached, which the hidden backing field shows by not being Nothing.
            MyBase.OnRowChanged(e)
            If (Not (Me.PhotoInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent PhotoInfoRowChanged(Me, New PhotoInfoRowChangeEvent(CType(e.Row,PhotoInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the change is committed, so a handler that throws can cancel the
            ' change.
            MyBase.OnRowChanging(e)
            If (Not (Me.PhotoInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent PhotoInfoRowChanging(Me, New PhotoInfoRowChangeEvent(CType(e.Row,PhotoInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised after deletion, when the row's current values can no longer be read.
            MyBase.OnRowDeleted(e)
            If (Not (Me.PhotoInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent PhotoInfoRowDeleted(Me, New PhotoInfoRowChangeEvent(CType(e.Row,PhotoInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before deletion, while the row's values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.PhotoInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent PhotoInfoRowDeleting(Me, New PhotoInfoRowChangeEvent(CType(e.Row,PhotoInfoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePhotoInfoRow(ByVal row As PhotoInfoRow)
            ' Rows.Remove takes the row out completely, unlike Delete. No pending deletion remains
            ' for a later database update.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ToolTracDataSet = New ToolTracDataSet()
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
            ' Tells a reader of the XML which typed table class to rebuild.
            attribute2.FixedValue = "PhotoInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Gets the same DataSet schema as the other tables, so whichever table is serialized
            ' first adds it and the later tables find the byte-identical copy.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
                            ' An equal position and length means no earlier byte differed, so the
                            ' schema is already present.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are released even when Write or the enumerator throws.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema in the set matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RemarksDataTable
        Inherits Global.System.Data.TypedTableBase(Of RemarksRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            ' The Remarks table is built in the same order as PhotoInfo: set the name, then create
            ' the columns between BeginInit and EndInit.
            MyBase.New
            Me.TableName = "Remarks"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' Columns come back from the serialized data, so only the field bindings are restored
            ' here.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RemarkTextColumn() As Global.System.Data.DataColumn
            Get
                ' Gives typed code the column object without a string lookup by name.
                Return Me.columnRemarkText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted whose changes have not yet been accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RemarksRow
            Get
                ' The cast holds as long as every row is created through this table's NewRow.
                Return CType(Me.Rows(index),RemarksRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The Remarks events follow the same pattern as the PhotoInfo events and are raised only
        ''' when a handler is attached.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RemarksRowChanging As RemarksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RemarksRowChanged As RemarksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RemarksRowDeleting As RemarksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RemarksRowDeleted As RemarksRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRemarksRow(ByVal row As RemarksRow)
            ' Adding a row that already belongs to another table throws.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRemarksRow(ByVal RemarkText As String) As RemarksRow
            Dim rowRemarksRow As RemarksRow = CType(Me.NewRow,RemarksRow)
            ' The array holds one value because the table has one column, and its position must
            ' match that column's index.
            Dim columnValuesArray() As Object = New Object() {RemarkText}
            rowRemarksRow.ItemArray = columnValuesArray
            ' Adding validates the value against the column's rules before the row joins the
            ' table; on failure nothing is added.
            Me.Rows.Add(rowRemarksRow)
            Return rowRemarksRow
        End Function
        
    End Class
    
End Class
