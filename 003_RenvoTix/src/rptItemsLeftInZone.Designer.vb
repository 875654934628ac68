<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptItemsLeftInZone
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the DevExpress Report Designer
    'It can be modified using the DevExpress Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblConsumedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblDateConsumed = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.xrlblEndDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblBeginDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblCurrentDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrlblReportTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.CurrentDate = New DevExpress.XtraReports.UI.CalculatedField()
        Me.ToolTracPriteMexDataSet1 = New RenvoTix.ToolTracDataSet()
        CType(Me.ToolTracPriteMexDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel21, Me.xrlblConsumedBy, Me.xrlblDateConsumed, Me.XrLabel18, Me.XrLabel17, Me.XrLabel16, Me.XrLabel15})
        Me.Detail.HeightF = 34.375!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel21
        '
        Me.XrLabel21.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tblToolsLeftInZone.Zone")})
        Me.XrLabel21.LocationFloat = New DevExpress.Utils.PointFloat(812.5!, 0.0!)
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel21.SizeF = New System.Drawing.SizeF(157.4999!, 23.0!)
        Me.XrLabel21.Text = "XrLabel21"
        '
        'xrlblConsumedBy
        '
        Me.xrlblConsumedBy.LocationFloat = New DevExpress.Utils.PointFloat(719.7917!, 0.0!)
        Me.xrlblConsumedBy.Name = "xrlblConsumedBy"
        Me.xrlblConsumedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblConsumedBy.SizeF = New System.Drawing.SizeF(85.41669!, 23.0!)
        Me.xrlblConsumedBy.Text = "xrlblConsumedBy"
        '
        'xrlblDateConsumed
        '
        Me.xrlblDateConsumed.LocationFloat = New DevExpress.Utils.PointFloat(623.9583!, 0.0!)
        Me.xrlblDateConsumed.Name = "xrlblDateConsumed"
        Me.xrlblDateConsumed.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblDateConsumed.SizeF = New System.Drawing.SizeF(85.41675!, 23.0!)
        Me.xrlblDateConsumed.Text = "xrlblDateConsumed"
        '
        'XrLabel18
        '
        Me.XrLabel18.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tblToolsLeftInZone.Description")})
        Me.XrLabel18.LocationFloat = New DevExpress.Utils.PointFloat(460.4167!, 0.0!)
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel18.SizeF = New System.Drawing.SizeF(131.25!, 23.0!)
        Me.XrLabel18.Text = "XrLabel18"
        '
        'XrLabel17
        '
        Me.XrLabel17.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tblToolsLeftInZone.ActionCode")})
        Me.XrLabel17.LocationFloat = New DevExpress.Utils.PointFloat(308.3334!, 0.0!)
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel17.SizeF = New System.Drawing.SizeF(130.1249!, 23.0!)
        Me.XrLabel17.Text = "XrLabel17"
        '
        'XrLabel16
        '
        Me.XrLabel16.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tblToolsLeftInZone.WorkGroup")})
        Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(177.0833!, 0.0!)
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel16.SizeF = New System.Drawing.SizeF(116.6667!, 23.0!)
        Me.XrLabel16.Text = "XrLabel16"
        '
        'XrLabel15
        '
        Me.XrLabel15.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tblToolsLeftInZone.StationID")})
        Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(0.4583359!, 0.0!)
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel15.SizeF = New System.Drawing.SizeF(162.5!, 23.0!)
        Me.XrLabel15.Text = "XrLabel15"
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
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblEndDate, Me.XrLabel14, Me.XrLabel13, Me.XrLabel12, Me.XrLabel11, Me.XrLabel9, Me.XrLabel7, Me.XrLabel8, Me.xrlblBeginDate, Me.XrLabel5, Me.XrLabel4, Me.XrLabel2, Me.XrLabel3, Me.xrlblCurrentDate, Me.XrLabel10, Me.xrlblReportTitle})
        Me.PageHeader.Name = "PageHeader"
        '
        'xrlblEndDate
        '
        Me.xrlblEndDate.LocationFloat = New DevExpress.Utils.PointFloat(571.875!, 40.70835!)
        Me.xrlblEndDate.Name = "xrlblEndDate"
        Me.xrlblEndDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblEndDate.SizeF = New System.Drawing.SizeF(85.33331!, 23.0!)
        Me.xrlblEndDate.Text = "xrlblEndDate"
        '
        'XrLabel14
        '
        Me.XrLabel14.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(812.5!, 76.99998!)
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel14.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel14.StylePriority.UseForeColor = False
        Me.XrLabel14.Text = "Zone"
        '
        'XrLabel13
        '
        Me.XrLabel13.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(719.7917!, 63.70837!)
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel13.SizeF = New System.Drawing.SizeF(85.41669!, 36.29161!)
        Me.XrLabel13.StylePriority.UseForeColor = False
        Me.XrLabel13.Text = "Consumed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "By"
        '
        'XrLabel12
        '
        Me.XrLabel12.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(623.9583!, 63.70837!)
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel12.SizeF = New System.Drawing.SizeF(85.41669!, 36.29163!)
        Me.XrLabel12.StylePriority.UseForeColor = False
        Me.XrLabel12.Text = "Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Consumed"
        '
        'XrLabel11
        '
        Me.XrLabel11.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(460.4167!, 76.99998!)
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel11.StylePriority.UseForeColor = False
        Me.XrLabel11.Text = "Item"
        '
        'XrLabel9
        '
        Me.XrLabel9.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(308.3334!, 76.99998!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel9.StylePriority.UseForeColor = False
        Me.XrLabel9.Text = "Phase"
        '
        'XrLabel7
        '
        Me.XrLabel7.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(177.0833!, 76.99998!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel7.StylePriority.UseForeColor = False
        Me.XrLabel7.Text = "Order #"
        '
        'XrLabel8
        '
        Me.XrLabel8.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(0.4583359!, 76.99998!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(85.41666!, 23.0!)
        Me.XrLabel8.StylePriority.UseForeColor = False
        Me.XrLabel8.Text = "Loc"
        '
        'xrlblBeginDate
        '
        Me.xrlblBeginDate.LocationFloat = New DevExpress.Utils.PointFloat(353.125!, 40.70835!)
        Me.xrlblBeginDate.Name = "xrlblBeginDate"
        Me.xrlblBeginDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblBeginDate.SizeF = New System.Drawing.SizeF(85.33331!, 23.0!)
        Me.xrlblBeginDate.Text = "xrlblBeginDate"
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel5.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(481.25!, 40.70835!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(80.20831!, 23.0!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseForeColor = False
        Me.XrLabel5.Text = "End Date:"
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(252.0833!, 40.70835!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(89.58336!, 23.0!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseForeColor = False
        Me.XrLabel4.Text = "Begin Date:"
        '
        'XrLabel2
        '
        Me.XrLabel2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel2.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.4583359!, 40.70835!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(54.1667!, 23.0!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseForeColor = False
        Me.XrLabel2.Text = "Zone:"
        '
        'XrLabel3
        '
        Me.XrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "tblToolsLeftInZone.Zone")})
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(54.625!, 40.70835!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(127.0!, 23.0!)
        Me.XrLabel3.Text = "XrLabel3"
        '
        'xrlblCurrentDate
        '
        Me.xrlblCurrentDate.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.xrlblCurrentDate.ForeColor = System.Drawing.Color.Teal
        Me.xrlblCurrentDate.LocationFloat = New DevExpress.Utils.PointFloat(866.6667!, 0.0!)
        Me.xrlblCurrentDate.Name = "xrlblCurrentDate"
        Me.xrlblCurrentDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblCurrentDate.SizeF = New System.Drawing.SizeF(113.3333!, 23.0!)
        Me.xrlblCurrentDate.StylePriority.UseFont = False
        Me.xrlblCurrentDate.StylePriority.UseForeColor = False
        Me.xrlblCurrentDate.Text = "xrlblCurrentDate"
        '
        'XrLabel10
        '
        Me.XrLabel10.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel10.ForeColor = System.Drawing.Color.Teal
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(812.5!, 0.0!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(43.75!, 23.0!)
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseForeColor = False
        Me.XrLabel10.Text = "Date:"
        '
        'xrlblReportTitle
        '
        Me.xrlblReportTitle.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Bold)
        Me.xrlblReportTitle.ForeColor = System.Drawing.Color.Teal
        Me.xrlblReportTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.xrlblReportTitle.Name = "xrlblReportTitle"
        Me.xrlblReportTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblReportTitle.SizeF = New System.Drawing.SizeF(425.0!, 40.70834!)
        Me.xrlblReportTitle.StylePriority.UseFont = False
        Me.xrlblReportTitle.StylePriority.UseForeColor = False
        Me.xrlblReportTitle.Text = "Items Left In Zone"
        '
        'CurrentDate
        '
        Me.CurrentDate.Expression = "Now()"
        Me.CurrentDate.FieldType = DevExpress.XtraReports.UI.FieldType.[DateTime]
        Me.CurrentDate.Name = "CurrentDate"
        '
        'ToolTracPriteMexDataSet1
        '
        Me.ToolTracPriteMexDataSet1.DataSetName = "ToolTracDataSet"
        Me.ToolTracPriteMexDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rptItemsLeftInZone
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
        Me.CalculatedFields.AddRange(New DevExpress.XtraReports.UI.CalculatedField() {Me.CurrentDate})
        Me.DataMember = "tblToolsLeftInZone"
        Me.DataSource = Me.ToolTracPriteMexDataSet1
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(60, 60, 60, 60)
        Me.PageHeight = 850
        Me.PageWidth = 1100
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "9.2"
        CType(Me.ToolTracPriteMexDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents xrlblReportTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblCurrentDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents CurrentDate As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents xrlblBeginDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblEndDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblConsumedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblDateConsumed As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ToolTracPriteMexDataSet1 As ToolTracDataSet
End Class
