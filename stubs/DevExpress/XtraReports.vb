' Stand-in for DevExpress XtraReports: the report, band, control, binding and drawing types the
' report designers and their callers use. Layout properties are only kept; ReportPreview.vb shows
' the report as text.
Imports System.ComponentModel

Namespace DevExpress.XtraReports
    Public Enum ScriptLanguage
        CSharp
        VisualBasic
    End Enum
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Enum XRColumnSortOrder
        None
        Ascending
        Descending
    End Enum
    Public Enum FieldType
        None
        [DateTime]
        Int32
    End Enum
    Public Enum LineDirection
        Horizontal
        Vertical
        Slant
        BackSlant
    End Enum
    Public Enum PageBreak
        None
        BeforeBand
        AfterBand
    End Enum

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property Bands As New List(Of Band)
        Public ReadOnly Property CalculatedFields As New List(Of CalculatedField)
        Public ReadOnly Property ComponentStorage As New List(Of IComponent)
        Public ReadOnly Property Watermarks As New List(Of XtraPrinting.Drawing.Watermark)
        Public Property Name As String
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property Font As Drawing.DXFont
        Public Property Landscape As Boolean
        Public Property Margins As Drawing.DXMargins
        Public Property PageHeight As Integer
        Public Property PageWidth As Integer
        Public Property ScriptLanguage As ScriptLanguage
        Public Property Version As String

        ''' <summary>Opens the preview window with the report as text (see ReportPreview).</summary>
        Public Sub ShowPreviewDialog()
            ReportPreview.Show(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ReportPrintTool
        Private ReadOnly report As XtraReport
        Public Sub New(report As XtraReport, Optional createDocument As Boolean = True)
            Me.report = report
        End Sub
        Public Sub ShowPreviewDialog()
            report.ShowPreviewDialog()
        End Sub
    End Class

    Public Class XRControl
        Public Property Name As String
        Public Property Text As String = ""
        Public Property Font As Drawing.DXFont
        Public Property ForeColor As Color
        Public Property LocationFloat As New Utils.PointFloat(0, 0)
        Public Property SizeF As SizeF
        Public Property Padding As XtraPrinting.PaddingInfo
        Public Property Multiline As Boolean
        Public Property TextAlignment As XtraPrinting.TextAlignment
        Public Property TextFormatString As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New List(Of XRBinding)
        Public ReadOnly Property ExpressionBindings As New List(Of ExpressionBinding)
    End Class

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRCheckBox
        Inherits XRControl
        Public Property Checked As Boolean
    End Class

    Public Class XRLine
        Inherits XRControl
        Public Property LineDirection As LineDirection
        Public Property LineStyle As Drawing.DXDashStyle
    End Class

    Public Class XRPageInfo
        Inherits XRControl
        Public Property PageInfo As XtraPrinting.PageInfo
    End Class

    Public Class XRWatermark
        Inherits XtraPrinting.Drawing.Watermark
    End Class

    Public Class Band
        Inherits XRControl
        Public ReadOnly Property Controls As New List(Of XRControl)
        Public Property HeightF As Single
        Public Property PageBreak As PageBreak
    End Class
    Public Class TopMarginBand : Inherits Band : End Class
    Public Class BottomMarginBand : Inherits Band : End Class
    Public Class PageHeaderBand : Inherits Band : End Class
    Public Class PageFooterBand : Inherits Band : End Class
    Public Class DetailBand : Inherits Band : End Class
    Public Class GroupFooterBand : Inherits Band : End Class
    Public Class GroupHeaderBand
        Inherits Band
        Public ReadOnly Property GroupFields As New List(Of GroupField)
    End Class

    Public Class GroupField
        Public Property FieldName As String
        Public Property SortOrder As XRColumnSortOrder
        Public Sub New(fieldName As String, sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    ''' <summary>Binds a property of a control to DataMember ("Table.Column" or "Column").</summary>
    Public Class XRBinding
        Public Property PropertyName As String
        Public Property Name As String
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FormatString As String
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, Optional formatString As String = Nothing)
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    Public Class ExpressionBinding
        Public Property EventName As String
        Public Property PropertyName As String
        Public Property Expression As String
        Public Sub New(eventName As String, propertyName As String, expression As String)
            Me.EventName = eventName
            Me.PropertyName = propertyName
            Me.Expression = expression
        End Sub
    End Class

    Public Class CalculatedField
        Public Property Name As String
        Public Property DataMember As String
        Public Property Expression As String
        Public Property FieldType As FieldType
    End Class
End Namespace

Namespace DevExpress.XtraPrinting
    Public Enum TextAlignment
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum
    Public Enum PageInfo
        None
        Number
        Total
    End Enum
    Public Class PaddingInfo
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Dpi As Single
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom : Me.Dpi = dpi
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraPrinting.Drawing
    Public Class Watermark
        Public Property Id As String
    End Class
End Namespace

Namespace DevExpress.Utils
    Public Class PointFloat
        Public Property X As Single
        Public Property Y As Single
        Public Sub New(x As Single, y As Single)
            Me.X = x : Me.Y = y
        End Sub
    End Class
End Namespace

Namespace DevExpress.Drawing
    <Flags> Public Enum DXFontStyle
        Regular = 0
        Bold = 1
        Italic = 2
    End Enum
    Public Enum DXDashStyle
        Solid
        Dash
    End Enum
    Public Class DXFont
        Public Property Name As String
        Public Property Size As Single
        Public Property Style As DXFontStyle
        Public Sub New(name As String, size As Single, Optional style As DXFontStyle = DXFontStyle.Regular)
            Me.Name = name : Me.Size = size : Me.Style = style
        End Sub
        ' Older designer code sets a System.Drawing.Font.
        Public Shared Widening Operator CType(f As Global.System.Drawing.Font) As DXFont
            Return New DXFont(f.Name, f.Size, CType(f.Style And (FontStyle.Bold Or FontStyle.Italic), DXFontStyle))
        End Operator
    End Class
    Public Class DXMargins
        Public Property Left As Single
        Public Property Right As Single
        Public Property Top As Single
        Public Property Bottom As Single
        Public Sub New(left As Single, right As Single, top As Single, bottom As Single)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
        End Sub
        ' Older designer code sets System.Drawing.Printing.Margins.
        Public Shared Widening Operator CType(m As Global.System.Drawing.Printing.Margins) As DXMargins
            Return New DXMargins(m.Left, m.Right, m.Top, m.Bottom)
        End Operator
    End Class
End Namespace
