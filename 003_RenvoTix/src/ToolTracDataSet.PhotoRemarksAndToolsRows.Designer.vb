Partial Public Class ToolTracDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PhotoInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tablePhotoInfo As PhotoInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhotoInfo = CType(Me.Table,PhotoInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhotoID() As Integer
            Get
                Return CType(Me(Me.tablePhotoInfo.PhotoIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoInfo.PhotoIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ToolID() As String
            Get
                Return CType(Me(Me.tablePhotoInfo.ToolIDColumn),String)
            End Get
            Set
                Me(Me.tablePhotoInfo.ToolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhotoLocation() As String
            Get
                Return CType(Me(Me.tablePhotoInfo.PhotoLocationColumn),String)
            End Get
            Set
                Me(Me.tablePhotoInfo.PhotoLocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FileName() As String
            Get
                Return CType(Me(Me.tablePhotoInfo.FileNameColumn),String)
            End Get
            Set
                Me(Me.tablePhotoInfo.FileNameColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class RemarksRow
        Inherits Global.System.Data.DataRow
        
        Private tableRemarks As RemarksDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRemarks = CType(Me.Table,RemarksDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemarkText() As String
            Get
                Return CType(Me(Me.tableRemarks.RemarkTextColumn),String)
            End Get
            Set
                Me(Me.tableRemarks.RemarkTextColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Remarks1Row
        Inherits Global.System.Data.DataRow
        
        Private tableRemarks1 As Remarks1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRemarks1 = CType(Me.Table,Remarks1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemarkText() As String
            Get
                Return CType(Me(Me.tableRemarks1.RemarkTextColumn),String)
            End Get
            Set
                Me(Me.tableRemarks1.RemarkTextColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class WorkGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tableWorkGroups As WorkGroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWorkGroups = CType(Me.Table,WorkGroupsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkGroup() As String
            Get
                Return CType(Me(Me.tableWorkGroups.WorkGroupColumn),String)
            End Get
            Set
                Me(Me.tableWorkGroups.WorkGroupColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ToolsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTools As ToolsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTools = CType(Me.Table,ToolsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CalDueDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.CalDueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CalDueDate' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CalDueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CatID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CatIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CatID' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CatIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Contaminated() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTools.ContaminatedColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contaminated' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.ContaminatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentEmployeeID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CurrentEmployeeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentEmployeeID' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CurrentEmployeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentEmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CurrentEmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentEmployeeName' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CurrentEmployeeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentFENROZAMonitorID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CurrentFENROZAMonitorIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentFENROZAMonitorID' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CurrentFENROZAMonitorIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentFENROZAMonitorName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CurrentFENROZAMonitorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentFENROZAMonitorName' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CurrentFENROZAMonitorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentWorkGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CurrentWorkGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentWorkGroup' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CurrentWorkGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CurrentZone() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.CurrentZoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentZone' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.CurrentZoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableTools.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableTools.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTools.DispositionColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.DispositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ExpectedReturnDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.ExpectedReturnDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpectedReturnDate' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.ExpectedReturnDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InServiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.InServiceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InServiceDate' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.InServiceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Inspected() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTools.InspectedColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inspected' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.InspectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lanyard() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTools.LanyardColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lanyard' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.LanyardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastActivityDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.LastActivityDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastActivityDateTime' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.LastActivityDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastCalDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.LastCalDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastCalDate' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.LastCalDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFRName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.MFRNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MFRName' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.MFRNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFRPart() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.MFRPartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MFRPart' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.MFRPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MaxComCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.MaxComCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxComCategory' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.MaxComCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MaxComRating() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.MaxComRatingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxComRating' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.MaxComRatingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OutServiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.OutServiceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutServiceDate' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.OutServiceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Quantity() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTools.QuantityColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RecordLastUpdated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTools.RecordLastUpdatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordLastUpdated' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.RecordLastUpdatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SAMM_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.SAMM_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAMM_ID' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.SAMM_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SAMM_Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.SAMM_StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAMM_Status' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.SAMM_StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SerialNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableTools.SerialNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNumber' in table 'Tools' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTools.SerialNumberColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
