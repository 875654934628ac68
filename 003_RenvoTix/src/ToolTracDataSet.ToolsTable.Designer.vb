Option Strict Off
Option Explicit On

Partial Public Class ToolTracDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ToolsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ToolsRow)
        
        Private columnCalDueDate As Global.System.Data.DataColumn
        
        Private columnCatID As Global.System.Data.DataColumn
        
        Private columnContaminated As Global.System.Data.DataColumn
        
        Private columnCurrentEmployeeID As Global.System.Data.DataColumn
        
        Private columnCurrentEmployeeName As Global.System.Data.DataColumn
        
        Private columnCurrentFENROZAMonitorID As Global.System.Data.DataColumn
        
        Private columnCurrentFENROZAMonitorName As Global.System.Data.DataColumn
        
        Private columnCurrentWorkGroup As Global.System.Data.DataColumn
        
        Private columnCurrentZone As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnDisposition As Global.System.Data.DataColumn
        
        Private columnExpectedReturnDate As Global.System.Data.DataColumn
        
        Private columnInServiceDate As Global.System.Data.DataColumn
        
        Private columnInspected As Global.System.Data.DataColumn
        
        Private columnLanyard As Global.System.Data.DataColumn
        
        Private columnLastActivityDateTime As Global.System.Data.DataColumn
        
        Private columnLastCalDate As Global.System.Data.DataColumn
        
        Private columnMFRName As Global.System.Data.DataColumn
        
        Private columnMFRPart As Global.System.Data.DataColumn
        
        Private columnMaxComCategory As Global.System.Data.DataColumn
        
        Private columnMaxComRating As Global.System.Data.DataColumn
        
        Private columnOutServiceDate As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnRecordLastUpdated As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnSAMM_ID As Global.System.Data.DataColumn
        
        Private columnSAMM_Status As Global.System.Data.DataColumn
        
        Private columnSerialNumber As Global.System.Data.DataColumn
        
        Private columnShelfLife As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnTagID As Global.System.Data.DataColumn
        
        Private columnToolID As Global.System.Data.DataColumn
        
        Private columnUTCNumber As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddToolsRow(ByVal CalDueDate As Date, ByVal CatID As String, ByVal Contaminated As Byte, ByVal CurrentEmployeeID As String, ByVal CurrentEmployeeName As String, ByVal CurrentFENROZAMonitorID As String, ByVal CurrentFENROZAMonitorName As String, ByVal CurrentWorkGroup As String, ByVal CurrentZone As String, ByVal Description As String, ByVal Disposition As Byte, ByVal ExpectedReturnDate As Date, ByVal InServiceDate As Date, ByVal Inspected As Byte, ByVal Lanyard As Byte, ByVal LastActivityDateTime As Date, ByVal LastCalDate As Date, ByVal MFRName As String, ByVal MFRPart As String, ByVal MaxComCategory As String, ByVal MaxComRating As String, ByVal OutServiceDate As Date, ByVal Quantity As Integer, ByVal RecordLastUpdated As Date, ByVal Remarks As String, ByVal SAMM_ID As String, ByVal SAMM_Status As String, ByVal SerialNumber As String, ByVal ShelfLife As String, ByVal Status As String, ByVal TagID As String, ByVal ToolID As String, ByVal UTCNumber As String) As ToolsRow
            Dim rowToolsRow As ToolsRow = CType(Me.NewRow,ToolsRow)
            Dim columnValuesArray() As Object = New Object() {CalDueDate, CatID, Contaminated, CurrentEmployeeID, CurrentEmployeeName, CurrentFENROZAMonitorID, CurrentFENROZAMonitorName, CurrentWorkGroup, CurrentZone, Description, Disposition, ExpectedReturnDate, InServiceDate, Inspected, Lanyard, LastActivityDateTime, LastCalDate, MFRName, MFRPart, MaxComCategory, MaxComRating, OutServiceDate, Quantity, RecordLastUpdated, Remarks, SAMM_ID, SAMM_Status, SerialNumber, ShelfLife, Status, TagID, ToolID, UTCNumber, Nothing}
            rowToolsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowToolsRow)
            Return rowToolsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByToolID(ByVal ToolID As String) As ToolsRow
            Return CType(Me.Rows.Find(New Object() {ToolID}),ToolsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ToolsDataTable = CType(MyBase.Clone,ToolsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ToolsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCalDueDate = MyBase.Columns("CalDueDate")
            Me.columnCatID = MyBase.Columns("CatID")
            Me.columnContaminated = MyBase.Columns("Contaminated")
            Me.columnCurrentEmployeeID = MyBase.Columns("CurrentEmployeeID")
            Me.columnCurrentEmployeeName = MyBase.Columns("CurrentEmployeeName")
            Me.columnCurrentFENROZAMonitorID = MyBase.Columns("CurrentFENROZAMonitorID")
            Me.columnCurrentFENROZAMonitorName = MyBase.Columns("CurrentFENROZAMonitorName")
            Me.columnCurrentWorkGroup = MyBase.Columns("CurrentWorkGroup")
            Me.columnCurrentZone = MyBase.Columns("CurrentZone")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnDisposition = MyBase.Columns("Disposition")
            Me.columnExpectedReturnDate = MyBase.Columns("ExpectedReturnDate")
            Me.columnInServiceDate = MyBase.Columns("InServiceDate")
            Me.columnInspected = MyBase.Columns("Inspected")
            Me.columnLanyard = MyBase.Columns("Lanyard")
            Me.columnLastActivityDateTime = MyBase.Columns("LastActivityDateTime")
            Me.columnLastCalDate = MyBase.Columns("LastCalDate")
            Me.columnMFRName = MyBase.Columns("MFRName")
            Me.columnMFRPart = MyBase.Columns("MFRPart")
            Me.columnMaxComCategory = MyBase.Columns("MaxComCategory")
            Me.columnMaxComRating = MyBase.Columns("MaxComRating")
            Me.columnOutServiceDate = MyBase.Columns("OutServiceDate")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnRecordLastUpdated = MyBase.Columns("RecordLastUpdated")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnSAMM_ID = MyBase.Columns("SAMM_ID")
            Me.columnSAMM_Status = MyBase.Columns("SAMM_Status")
            Me.columnSerialNumber = MyBase.Columns("SerialNumber")
            Me.columnShelfLife = MyBase.Columns("ShelfLife")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnTagID = MyBase.Columns("TagID")
            Me.columnToolID = MyBase.Columns("ToolID")
            Me.columnUTCNumber = MyBase.Columns("UTCNumber")
            Me.columnID = MyBase.Columns("ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCalDueDate = New Global.System.Data.DataColumn("CalDueDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalDueDate)
            Me.columnCatID = New Global.System.Data.DataColumn("CatID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatID)
            Me.columnContaminated = New Global.System.Data.DataColumn("Contaminated", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContaminated)
            Me.columnCurrentEmployeeID = New Global.System.Data.DataColumn("CurrentEmployeeID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentEmployeeID)
            Me.columnCurrentEmployeeName = New Global.System.Data.DataColumn("CurrentEmployeeName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentEmployeeName)
            Me.columnCurrentFENROZAMonitorID = New Global.System.Data.DataColumn("CurrentFENROZAMonitorID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentFENROZAMonitorID)
            Me.columnCurrentFENROZAMonitorName = New Global.System.Data.DataColumn("CurrentFENROZAMonitorName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentFENROZAMonitorName)
            Me.columnCurrentWorkGroup = New Global.System.Data.DataColumn("CurrentWorkGroup", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentWorkGroup)
            Me.columnCurrentZone = New Global.System.Data.DataColumn("CurrentZone", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentZone)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnDisposition = New Global.System.Data.DataColumn("Disposition", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition)
            Me.columnExpectedReturnDate = New Global.System.Data.DataColumn("ExpectedReturnDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpectedReturnDate)
            Me.columnInServiceDate = New Global.System.Data.DataColumn("InServiceDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInServiceDate)
            Me.columnInspected = New Global.System.Data.DataColumn("Inspected", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInspected)
            Me.columnLanyard = New Global.System.Data.DataColumn("Lanyard", GetType(Global.System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLanyard)
            Me.columnLastActivityDateTime = New Global.System.Data.DataColumn("LastActivityDateTime", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastActivityDateTime)
            Me.columnLastCalDate = New Global.System.Data.DataColumn("LastCalDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastCalDate)
            Me.columnMFRName = New Global.System.Data.DataColumn("MFRName", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFRName)
            Me.columnMFRPart = New Global.System.Data.DataColumn("MFRPart", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFRPart)
            Me.columnMaxComCategory = New Global.System.Data.DataColumn("MaxComCategory", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxComCategory)
            Me.columnMaxComRating = New Global.System.Data.DataColumn("MaxComRating", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxComRating)
            Me.columnOutServiceDate = New Global.System.Data.DataColumn("OutServiceDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutServiceDate)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnRecordLastUpdated = New Global.System.Data.DataColumn("RecordLastUpdated", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordLastUpdated)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnSAMM_ID = New Global.System.Data.DataColumn("SAMM_ID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAMM_ID)
            Me.columnSAMM_Status = New Global.System.Data.DataColumn("SAMM_Status", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAMM_Status)
            Me.columnSerialNumber = New Global.System.Data.DataColumn("SerialNumber", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNumber)
            Me.columnShelfLife = New Global.System.Data.DataColumn("ShelfLife", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShelfLife)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnTagID = New Global.System.Data.DataColumn("TagID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagID)
            Me.columnToolID = New Global.System.Data.DataColumn("ToolID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToolID)
            Me.columnUTCNumber = New Global.System.Data.DataColumn("UTCNumber", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUTCNumber)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnToolID}, true))
            Me.columnCatID.MaxLength = 50
            Me.columnCurrentEmployeeID.MaxLength = 50
            Me.columnCurrentEmployeeName.MaxLength = 100
            Me.columnCurrentFENROZAMonitorID.MaxLength = 50
            Me.columnCurrentFENROZAMonitorName.MaxLength = 100
            Me.columnCurrentWorkGroup.MaxLength = 50
            Me.columnCurrentZone.MaxLength = 50
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.MaxLength = 50
            Me.columnMFRName.MaxLength = 50
            Me.columnMFRPart.MaxLength = 50
            Me.columnMaxComCategory.MaxLength = 50
            Me.columnMaxComRating.MaxLength = 50
            Me.columnRemarks.MaxLength = 1000
            Me.columnSAMM_ID.MaxLength = 50
            Me.columnSAMM_Status.MaxLength = 50
            Me.columnSerialNumber.MaxLength = 50
            Me.columnShelfLife.MaxLength = 50
            Me.columnStatus.MaxLength = 50
            Me.columnTagID.MaxLength = 50
            Me.columnToolID.AllowDBNull = false
            Me.columnToolID.Unique = true
            Me.columnToolID.MaxLength = 50
            Me.columnUTCNumber.MaxLength = 50
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewToolsRow() As ToolsRow
            Return CType(Me.NewRow,ToolsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ToolsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ToolsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ToolsRowChanged(Me, New ToolsRowChangeEvent(CType(e.Row,ToolsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ToolsRowChanging(Me, New ToolsRowChangeEvent(CType(e.Row,ToolsRow), e.Action))
        End Sub
        
    End Class
    
End Class
