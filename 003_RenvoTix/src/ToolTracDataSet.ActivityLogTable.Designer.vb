Partial Public Class ToolTracDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ActivityLogDataTable
        Inherits Global.System.Data.TypedTableBase(Of ActivityLogRow)
        
        Private columnAutoKey As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnTime As Global.System.Data.DataColumn
        
        Private columnLogTime As Global.System.Data.DataColumn
        
        Private columnComments As Global.System.Data.DataColumn
        
        Private columnSerial As Global.System.Data.DataColumn
        
        Private columnModel As Global.System.Data.DataColumn
        
        Private columnProject As Global.System.Data.DataColumn
        
        Private columnActivity As Global.System.Data.DataColumn
        
        Private columnHours As Global.System.Data.DataColumn
        
        Private columnActivityCode As Global.System.Data.DataColumn
        
        Private columnUser As Global.System.Data.DataColumn
        
        Private columnActivityDescription As Global.System.Data.DataColumn
        
        Private columnAddMaterialUsedToWO As Global.System.Data.DataColumn
        
        Private columnTrueAddMaterialUsedToWO As Global.System.Data.DataColumn
        
        Private columnIgnoreLogErrors As Global.System.Data.DataColumn
        
        Private columnStartDateTime As Global.System.Data.DataColumn
        
        Private columnEndDateTime As Global.System.Data.DataColumn
        
        Private columnConfirmRefOpID As Global.System.Data.DataColumn
        
        Private columnGroup As Global.System.Data.DataColumn
        
        Private columnDivision As Global.System.Data.DataColumn
        
        Private columnRegion As Global.System.Data.DataColumn
        
        Private columnActivitySelectionList As Global.System.Data.DataColumn
        
        Private columnLastActivity As Global.System.Data.DataColumn
        
        Private columnConfirmActivity As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ActivityLogDataTable = CType(MyBase.Clone,ActivityLogDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ActivityLogDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAutoKey = MyBase.Columns(("AutoKey"))
            Me.columnDate = MyBase.Columns(("Date"))
            Me.columnTime = MyBase.Columns(("Time"))
            Me.columnLogTime = MyBase.Columns(("LogTime"))
            Me.columnComments = MyBase.Columns(("Comments"))
            Me.columnSerial = MyBase.Columns(("Serial"))
            Me.columnModel = MyBase.Columns(("Model"))
            Me.columnProject = MyBase.Columns(("Project"))
            Me.columnActivity = MyBase.Columns(("Activity"))
            Me.columnHours = MyBase.Columns(("Hours"))
            Me.columnActivityCode = MyBase.Columns(("ActivityCode"))
            Me.columnUser = MyBase.Columns(("User"))
            Me.columnActivityDescription = MyBase.Columns(("ActivityDescription"))
            Me.columnAddMaterialUsedToWO = MyBase.Columns(("AddMaterialUsedToWO"))
            Me.columnTrueAddMaterialUsedToWO = MyBase.Columns(("TrueAddMaterialUsedToWO"))
            Me.columnIgnoreLogErrors = MyBase.Columns(("IgnoreLogErrors"))
            Me.columnStartDateTime = MyBase.Columns(("StartDateTime"))
            Me.columnEndDateTime = MyBase.Columns(("EndDateTime"))
            Me.columnConfirmRefOpID = MyBase.Columns(("ConfirmRefOpID"))
            Me.columnGroup = MyBase.Columns(("Group"))
            Me.columnDivision = MyBase.Columns(("Division"))
            Me.columnRegion = MyBase.Columns(("Region"))
            Me.columnActivitySelectionList = MyBase.Columns(("ActivitySelectionList"))
            Me.columnLastActivity = MyBase.Columns(("LastActivity"))
            Me.columnConfirmActivity = MyBase.Columns(("ConfirmActivity"))
            Me.columnEntryID = MyBase.Columns("EntryID")
            Me.columnStationID = MyBase.Columns("StationID")
            Me.columnZone = MyBase.Columns("Zone")
            Me.columnTimeStamp = MyBase.Columns("TimeStamp")
            Me.columnActionCode = MyBase.Columns("ActionCode")
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnWorkGroup = MyBase.Columns("WorkGroup")
            Me.columnDisposition = MyBase.Columns("Disposition")
            Me.columnToolID = MyBase.Columns("ToolID")
            Me.columnTagID = MyBase.Columns("TagID")
            Me.columnContaminated = MyBase.Columns("Contaminated")
            Me.columnMonitorNameFirst = MyBase.Columns("MonitorNameFirst")
            Me.columnMonitorNameLast = MyBase.Columns("MonitorNameLast")
            Me.columnlblContam = MyBase.Columns("lblContam")
            Me.columnlblDisposition = MyBase.Columns("lblDisposition")
            Me.columnlblDescription = MyBase.Columns("lblDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAutoKey = New Global.System.Data.DataColumn(("AutoKey"), GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoKey)
            Me.columnDate = New Global.System.Data.DataColumn(("Date"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate)
            Me.columnTime = New Global.System.Data.DataColumn(("Time"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTime)
            Me.columnLogTime = New Global.System.Data.DataColumn(("LogTime"), GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogTime)
            Me.columnComments = New Global.System.Data.DataColumn(("Comments"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            Me.columnSerial = New Global.System.Data.DataColumn(("Serial"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerial)
            Me.columnModel = New Global.System.Data.DataColumn(("Model"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            Me.columnProject = New Global.System.Data.DataColumn(("Project"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProject)
            Me.columnActivity = New Global.System.Data.DataColumn(("Activity"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivity)
            Me.columnHours = New Global.System.Data.DataColumn(("Hours"), GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
            Me.columnActivityCode = New Global.System.Data.DataColumn(("ActivityCode"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityCode)
            Me.columnUser = New Global.System.Data.DataColumn(("User"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUser)
            Me.columnActivityDescription = New Global.System.Data.DataColumn(("ActivityDescription"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityDescription)
            Me.columnAddMaterialUsedToWO = New Global.System.Data.DataColumn(("AddMaterialUsedToWO"), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddMaterialUsedToWO)
            Me.columnTrueAddMaterialUsedToWO = New Global.System.Data.DataColumn(("TrueAddMaterialUsedToWO"), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrueAddMaterialUsedToWO)
            Me.columnIgnoreLogErrors = New Global.System.Data.DataColumn(("IgnoreLogErrors"), GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIgnoreLogErrors)
            Me.columnStartDateTime = New Global.System.Data.DataColumn("StartDateTime", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDateTime)
            Me.columnEndDateTime = New Global.System.Data.DataColumn("EndDateTime", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDateTime)
            Me.columnConfirmRefOpID = New Global.System.Data.DataColumn(("ConfirmRefOpID"), GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmRefOpID)
            Me.columnGroup = New Global.System.Data.DataColumn(("Group"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup)
            Me.columnDivision = New Global.System.Data.DataColumn(("Division"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDivision)
            Me.columnRegion = New Global.System.Data.DataColumn(("Region"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegion)
            Me.columnActivitySelectionList = New Global.System.Data.DataColumn(("ActivitySelectionList"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivitySelectionList)
            Me.columnLastActivity = New Global.System.Data.DataColumn(("LastActivity"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastActivity)
            Me.columnConfirmActivity = New Global.System.Data.DataColumn(("ConfirmActivity"), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmActivity)
            Me.columnEntryID = New Global.System.Data.DataColumn("EntryID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntryID)
            Me.columnStationID = New Global.System.Data.DataColumn("StationID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStationID)
            Me.columnZone = New Global.System.Data.DataColumn("Zone", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZone)
            Me.columnTimeStamp = New Global.System.Data.DataColumn("TimeStamp", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeStamp)
            Me.columnActionCode = New Global.System.Data.DataColumn("ActionCode", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActionCode)
            Me.columnEmployeeID = New Global.System.Data.DataColumn("EmployeeID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeID)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnWorkGroup = New Global.System.Data.DataColumn("WorkGroup", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkGroup)
            Me.columnDisposition = New Global.System.Data.DataColumn("Disposition", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition)
            Me.columnToolID = New Global.System.Data.DataColumn("ToolID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolID)
            Me.columnTagID = New Global.System.Data.DataColumn("TagID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagID)
            Me.columnContaminated = New Global.System.Data.DataColumn("Contaminated", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContaminated)
            Me.columnMonitorNameFirst = New Global.System.Data.DataColumn("MonitorNameFirst", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonitorNameFirst)
            Me.columnMonitorNameLast = New Global.System.Data.DataColumn("MonitorNameLast", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonitorNameLast)
            Me.columnlblContam = New Global.System.Data.DataColumn("lblContam", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlblContam)
            Me.columnlblDisposition = New Global.System.Data.DataColumn("lblDisposition", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlblDisposition)
            Me.columnlblDescription = New Global.System.Data.DataColumn("lblDescription", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlblDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAutoKey}, true))
            Me.columnAutoKey.AutoIncrement = true
            Me.columnAutoKey.AutoIncrementSeed = -1
            Me.columnAutoKey.AutoIncrementStep = -1
            Me.columnAutoKey.AllowDBNull = false
            Me.columnAutoKey.ReadOnly = true
            Me.columnAutoKey.Unique = true
            Me.columnDate.MaxLength = 50
            Me.columnTime.MaxLength = 50
            Me.columnComments.MaxLength = -1
            Me.columnSerial.MaxLength = 50
            Me.columnModel.MaxLength = 50
            Me.columnProject.MaxLength = 50
            Me.columnActivity.MaxLength = 50
            Me.columnActivityCode.MaxLength = 50
            Me.columnUser.MaxLength = 50
            Me.columnActivityDescription.MaxLength = 250
            Me.columnGroup.MaxLength = 50
            Me.columnDivision.MaxLength = 50
            Me.columnRegion.MaxLength = 50
            Me.columnActivitySelectionList.MaxLength = 50
            Me.columnLastActivity.MaxLength = 50
            Me.columnConfirmActivity.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewActivityLogRow() As ActivityLogRow
            Return CType(Me.NewRow,ActivityLogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ActivityLogRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ActivityLogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ActivityLogRowChanged(Me, New ActivityLogRowChangeEvent(CType(e.Row,ActivityLogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ActivityLogRowChanging(Me, New ActivityLogRowChangeEvent(CType(e.Row,ActivityLogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ActivityLogRowDeleted(Me, New ActivityLogRowChangeEvent(CType(e.Row,ActivityLogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ActivityLogRowDeleting(Me, New ActivityLogRowChangeEvent(CType(e.Row,ActivityLogRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveActivityLogRow(ByVal row As ActivityLogRow)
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
            attribute2.FixedValue = "ActivityLogDataTable"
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DataTable1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable1Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTable1"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTable1Row
            Get
                Return CType(Me.Rows(index),DataTable1Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowChanging As DataTable1RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowChanged As DataTable1RowChangeEventHandler
        
    End Class
    
End Class
