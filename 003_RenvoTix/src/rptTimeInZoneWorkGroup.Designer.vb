<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptTimeInZoneWorkGroup
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: the following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblEndDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblBeginDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblCurrentDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblReportTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.cfHours = New DevExpress.XtraReports.UI.CalculatedField()
        Me.cfMinutes = New DevExpress.XtraReports.UI.CalculatedField()
        Me.cfHHMM = New DevExpress.XtraReports.UI.CalculatedField()
        Me.ToolTracPriteMexDataSet1 = New RenvoTix.ToolTracDataSet()
        CType(Me.ToolTracPriteMexDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel11, Me.XrLabel5, Me.XrLabel4})
        Me.Detail.HeightF = 31.33332!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel11
        '
        Me.XrLabel11.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "TotalMinutes")})
        Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(531.25!, 0.0!)
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(85.41663!, 23.0!)
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        Me.XrLabel11.Text = "XrLabel11"
        Me.XrLabel11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel5
        '
        Me.XrLabel5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "Zone")})
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(323.9583!, 0.0!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.XrLabel5.Text = "XrLabel5"
        '
        'XrLabel4
        '
        Me.XrLabel4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "WorkGroup")})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(151.0417!, 0.0!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(155.2083!, 23.0!)
        Me.XrLabel4.Text = "XrLabel4"
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 60.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 60.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel14, Me.XrLabel2, Me.XrLabel3, Me.xrlblEndDate, Me.XrLabel1, Me.xrlblBeginDate, Me.XrLabel8, Me.xrlblCurrentDate, Me.XrLabel10, Me.xrlblReportTitle})
        Me.PageHeader.HeightF = 138.5417!
        Me.PageHeader.Name = "PageHeader"
        '
        'XrLabel14
        '
        Me.XrLabel14.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(151.0417!, 115.5417!)
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel14.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel14.StylePriority.UseForeColor = False
        Me.XrLabel14.Text = "Work Group"
        '
        'XrLabel2
        '
        Me.XrLabel2.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(323.9583!, 115.5417!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel2.StylePriority.UseForeColor = False
        Me.XrLabel2.Text = "Zone"
        '
        'XrLabel3
        '
        Me.XrLabel3.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(512.5!, 115.5417!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(136.4583!, 23.0!)
        Me.XrLabel3.StylePriority.UseForeColor = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Time In Zone"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'xrlblEndDate
        '
        Me.xrlblEndDate.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.xrlblEndDate.ForeColor = System.Drawing.Color.Teal
        Me.xrlblEndDate.LocationFloat = New DevExpress.Utils.PointFloat(531.25!, 64.66669!)
        Me.xrlblEndDate.Name = "xrlblEndDate"
        Me.xrlblEndDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblEndDate.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.xrlblEndDate.StylePriority.UseFont = False
        Me.xrlblEndDate.StylePriority.UseForeColor = False
        Me.xrlblEndDate.Text = "xrlblEndDate"
        '
        'XrLabel1
        '
        Me.XrLabel1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel1.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(447.9167!, 64.66669!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(83.33337!, 23.0!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseForeColor = False
        Me.XrLabel1.Text = "End Date:"
        '
        'xrlblBeginDate
        '
        Me.xrlblBeginDate.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.xrlblBeginDate.ForeColor = System.Drawing.Color.Teal
        Me.xrlblBeginDate.LocationFloat = New DevExpress.Utils.PointFloat(243.75!, 64.66669!)
        Me.xrlblBeginDate.Name = "xrlblBeginDate"
        Me.xrlblBeginDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblBeginDate.SizeF = New System.Drawing.SizeF(107.2917!, 23.0!)
        Me.xrlblBeginDate.StylePriority.UseFont = False
        Me.xrlblBeginDate.StylePriority.UseForeColor = False
        Me.xrlblBeginDate.Text = "xrlblBeginDate"
        '
        'XrLabel8
        '
        Me.XrLabel8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel8.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(151.0417!, 64.66669!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(92.70837!, 23.0!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseForeColor = False
        Me.XrLabel8.Text = "Begin Date:"
        '
        'xrlblCurrentDate
        '
        Me.xrlblCurrentDate.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.xrlblCurrentDate.ForeColor = System.Drawing.Color.Teal
        Me.xrlblCurrentDate.LocationFloat = New DevExpress.Utils.PointFloat(875.0!, 0.0!)
        Me.xrlblCurrentDate.Name = "xrlblCurrentDate"
        Me.xrlblCurrentDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblCurrentDate.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.xrlblCurrentDate.StylePriority.UseFont = False
        Me.xrlblCurrentDate.StylePriority.UseForeColor = False
        Me.xrlblCurrentDate.Text = "xrlblCurrentDate"
        '
        'XrLabel10
        '
        Me.XrLabel10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel10.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(820.0!, 0.0!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(54.1667!, 23.0!)
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseForeColor = False
        Me.XrLabel10.Text = "Date:"
        '
        'xrlblReportTitle
        '
        Me.xrlblReportTitle.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold)
        Me.xrlblReportTitle.ForeColor = System.Drawing.Color.Teal
        Me.xrlblReportTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.xrlblReportTitle.Name = "xrlblReportTitle"
        Me.xrlblReportTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblReportTitle.SizeF = New System.Drawing.SizeF(444.7917!, 40.70834!)
        Me.xrlblReportTitle.StylePriority.UseFont = False
        Me.xrlblReportTitle.StylePriority.UseForeColor = False
        Me.xrlblReportTitle.Text = "Time In Zone Workgroup Report"
        '
        'cfHours
        '
        Me.cfHours.DataMember = "ToolTracQry_TimeInZone"
        Me.cfHours.Expression = "ToSingle(Substring([HHMM], 0, 2))"
        Me.cfHours.FieldType = DevExpress.XtraReports.UI.FieldType.Int32
        Me.cfHours.Name = "cfHours"
        '
        'cfMinutes
        '
        Me.cfMinutes.DataMember = "ToolTracQry_TimeInZone"
        Me.cfMinutes.Expression = "ToSingle(Substring([HHMM], 3, 2))"
        Me.cfMinutes.FieldType = DevExpress.XtraReports.UI.FieldType.Int32
        Me.cfMinutes.Name = "cfMinutes"
        '
        'cfHHMM
        '
        Me.cfHHMM.DataMember = "ToolTracQry_TimeInZone"
        Me.cfHHMM.Expression = "right('00' + [Hours], 2) + ':' +  right('00' + [Minutes], 2)"
        Me.cfHHMM.Name = "cfHHMM"
        '
        'ToolTracPriteMexDataSet1
        '
        Me.ToolTracPriteMexDataSet1.DataSetName = "ToolTracDataSet"
        Me.ToolTracPriteMexDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rptTimeInZoneWorkGroup
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
        Me.CalculatedFields.AddRange(New DevExpress.XtraReports.UI.CalculatedField() {Me.cfHours, Me.cfMinutes, Me.cfHHMM})
        Me.DataMember = "UserTimeInZone"
        Me.DataSource = Me.ToolTracPriteMexDataSet1
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(60, 60, 60, 60)
        Me.PageHeight = 850
        Me.PageWidth = 1100
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "14.2"
        CType(Me.ToolTracPriteMexDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents xrlblReportTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblCurrentDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblBeginDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblEndDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents cfHours As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents cfMinutes As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents cfHHMM As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents ToolTracPriteMexDataSet1 As RenvoTix.ToolTracDataSet
End Class
