<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptException
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If StringVault.Store.IsAvailable(684) Then
            Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
            Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
            Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
            Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
            Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
            Me.xrlblZone = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
            Me.xrlblCurrentDate = New DevExpress.XtraReports.UI.XRLabel()
            Me.xrlblBeginDate = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
            Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
            Me.rptAllItemsAllZones1 = New DevExpress.XtraReports.UI.XtraReport()
            Me.XtraReport1 = New DevExpress.XtraReports.UI.XtraReport()
            Me.XtraReport2 = New DevExpress.XtraReports.UI.XtraReport()
            Me.ToolTracPriteMexDataSet1 = New RenvoTix.ToolTracDataSet()
            Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
            Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand()
            CType(Me.rptAllItemsAllZones1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.XtraReport1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.XtraReport2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ToolTracPriteMexDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'Detail
            '
            Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel18, Me.XrLabel17, Me.XrLabel16, Me.XrLabel15, Me.XrLabel14, Me.XrLabel13, Me.XrLabel12})
            Me.Detail.HeightF = 54.16667!
            Me.Detail.Name = StringVault.Store.GetString(91056)
            Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
            Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
            '
            'XrLabel18
            '
            Me.XrLabel18.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93078))})
            Me.XrLabel18.LocationFloat = New DevExpress.Utils.PointFloat(754.1667!, 0.0!)
            Me.XrLabel18.Name = StringVault.Store.GetString(92112)
            Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel18.SizeF = New System.Drawing.SizeF(215.8333!, 46.95834!)
            Me.XrLabel18.Text = StringVault.Store.GetString(92112)
            '
            'XrLabel17
            '
            Me.XrLabel17.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93120))})
            Me.XrLabel17.LocationFloat = New DevExpress.Utils.PointFloat(601.0417!, 0.0!)
            Me.XrLabel17.Name = StringVault.Store.GetString(92090)
            Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel17.SizeF = New System.Drawing.SizeF(144.7917!, 23.0!)
            Me.XrLabel17.Text = StringVault.Store.GetString(92090)
            '
            'XrLabel16
            '
            Me.XrLabel16.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93178))})
            Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(475.0!, 0.0!)
            Me.XrLabel16.Name = StringVault.Store.GetString(92046)
            Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel16.SizeF = New System.Drawing.SizeF(120.8333!, 23.0!)
            Me.XrLabel16.Text = StringVault.Store.GetString(92046)
            '
            'XrLabel15
            '
            Me.XrLabel15.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93222), StringVault.Store.GetString(91362))})
            Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(380.2083!, 0.0!)
            Me.XrLabel15.Name = StringVault.Store.GetString(91984)
            Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel15.SizeF = New System.Drawing.SizeF(87.5!, 23.0!)
            Me.XrLabel15.Text = StringVault.Store.GetString(91984)
            '
            'XrLabel14
            '
            Me.XrLabel14.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93268))})
            Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(264.5833!, 0.0!)
            Me.XrLabel14.Name = StringVault.Store.GetString(91918)
            Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel14.SizeF = New System.Drawing.SizeF(107.2917!, 23.0!)
            Me.XrLabel14.Text = StringVault.Store.GetString(91918)
            '
            'XrLabel13
            '
            Me.XrLabel13.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93314))})
            Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(113.5417!, 0.0!)
            Me.XrLabel13.Name = StringVault.Store.GetString(91962)
            Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel13.SizeF = New System.Drawing.SizeF(141.6666!, 23.0!)
            Me.XrLabel13.Text = StringVault.Store.GetString(91962)
            '
            'XrLabel12
            '
            Me.XrLabel12.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93370))})
            Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
            Me.XrLabel12.Name = StringVault.Store.GetString(91940)
            Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel12.SizeF = New System.Drawing.SizeF(107.2917!, 23.0!)
            Me.XrLabel12.Text = StringVault.Store.GetString(91940)
            '
            'TopMargin
            '
            Me.TopMargin.HeightF = 60.0!
            Me.TopMargin.Name = StringVault.Store.GetString(91596)
            Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
            Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
            '
            'BottomMargin
            '
            Me.BottomMargin.HeightF = 60.0!
            Me.BottomMargin.Name = StringVault.Store.GetString(91618)
            Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
            Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
            '
            'PageHeader
            '
            Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblZone, Me.XrLabel11, Me.XrLabel10, Me.XrLabel9, Me.XrLabel8, Me.XrLabel7, Me.XrLabel6, Me.XrLabel5, Me.xrlblCurrentDate, Me.xrlblBeginDate, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.XrLabel1})
            Me.PageHeader.HeightF = 125.0!
            Me.PageHeader.Name = StringVault.Store.GetString(91646)
            '
            'xrlblZone
            '
            Me.xrlblZone.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding(StringVault.Store.GetString(91072), Nothing, StringVault.Store.GetString(93410))})
            Me.xrlblZone.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 12.0!)
            Me.xrlblZone.ForeColor = System.Drawing.Color.Teal
            Me.xrlblZone.LocationFloat = New DevExpress.Utils.PointFloat(402.0833!, 40.70835!)
            Me.xrlblZone.Name = StringVault.Store.GetString(93446)
            Me.xrlblZone.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.xrlblZone.SizeF = New System.Drawing.SizeF(162.5!, 23.0!)
            Me.xrlblZone.StylePriority.UseFont = False
            Me.xrlblZone.StylePriority.UseForeColor = False
            Me.xrlblZone.Text = StringVault.Store.GetString(93446)
            '
            'XrLabel11
            '
            Me.XrLabel11.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(754.1667!, 102.0!)
            Me.XrLabel11.Name = StringVault.Store.GetString(92172)
            Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel11.SizeF = New System.Drawing.SizeF(59.375!, 23.0!)
            Me.XrLabel11.StylePriority.UseForeColor = False
            Me.XrLabel11.Text = StringVault.Store.GetString(1854)
            '
            'XrLabel10
            '
            Me.XrLabel10.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(601.0417!, 100.0!)
            Me.XrLabel10.Name = StringVault.Store.GetString(91772)
            Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel10.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
            Me.XrLabel10.StylePriority.UseForeColor = False
            Me.XrLabel10.Text = StringVault.Store.GetString(32104)
            '
            'XrLabel9
            '
            Me.XrLabel9.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(475.0!, 100.0!)
            Me.XrLabel9.Name = StringVault.Store.GetString(92194)
            Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel9.SizeF = New System.Drawing.SizeF(79.16669!, 23.0!)
            Me.XrLabel9.StylePriority.UseForeColor = False
            Me.XrLabel9.Text = StringVault.Store.GetString(28368)
            '
            'XrLabel8
            '
            Me.XrLabel8.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(380.2083!, 102.0!)
            Me.XrLabel8.Name = StringVault.Store.GetString(91808)
            Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel8.SizeF = New System.Drawing.SizeF(77.08331!, 23.0!)
            Me.XrLabel8.StylePriority.UseForeColor = False
            Me.XrLabel8.Text = StringVault.Store.GetString(93468)
            '
            'XrLabel7
            '
            Me.XrLabel7.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(264.5833!, 102.0!)
            Me.XrLabel7.Name = StringVault.Store.GetString(91134)
            Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel7.SizeF = New System.Drawing.SizeF(101.0417!, 23.0!)
            Me.XrLabel7.StylePriority.UseForeColor = False
            Me.XrLabel7.Text = StringVault.Store.GetString(28344)
            '
            'XrLabel6
            '
            Me.XrLabel6.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(113.5417!, 100.0!)
            Me.XrLabel6.Name = StringVault.Store.GetString(91212)
            Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel6.SizeF = New System.Drawing.SizeF(87.49999!, 23.0!)
            Me.XrLabel6.StylePriority.UseForeColor = False
            Me.XrLabel6.Text = StringVault.Store.GetString(3338)
            '
            'XrLabel5
            '
            Me.XrLabel5.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 100.0!)
            Me.XrLabel5.Name = StringVault.Store.GetString(91286)
            Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel5.SizeF = New System.Drawing.SizeF(53.125!, 23.0!)
            Me.XrLabel5.StylePriority.UseForeColor = False
            Me.XrLabel5.Text = StringVault.Store.GetString(28388)
            '
            'xrlblCurrentDate
            '
            Me.xrlblCurrentDate.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 12.0!)
            Me.xrlblCurrentDate.ForeColor = System.Drawing.Color.Teal
            Me.xrlblCurrentDate.LocationFloat = New DevExpress.Utils.PointFloat(875.0!, 0.0!)
            Me.xrlblCurrentDate.Name = StringVault.Store.GetString(91704)
            Me.xrlblCurrentDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.xrlblCurrentDate.SizeF = New System.Drawing.SizeF(93.75!, 23.0!)
            Me.xrlblCurrentDate.StylePriority.UseFont = False
            Me.xrlblCurrentDate.StylePriority.UseForeColor = False
            '
            'xrlblBeginDate
            '
            Me.xrlblBeginDate.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 12.0!)
            Me.xrlblBeginDate.ForeColor = System.Drawing.Color.Teal
            Me.xrlblBeginDate.LocationFloat = New DevExpress.Utils.PointFloat(230.2083!, 40.70835!)
            Me.xrlblBeginDate.Name = StringVault.Store.GetString(91740)
            Me.xrlblBeginDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.xrlblBeginDate.SizeF = New System.Drawing.SizeF(93.75!, 23.0!)
            Me.xrlblBeginDate.StylePriority.UseFont = False
            Me.xrlblBeginDate.StylePriority.UseForeColor = False
            '
            'XrLabel4
            '
            Me.XrLabel4.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 12.0!, System.Drawing.FontStyle.Bold)
            Me.XrLabel4.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(828.125!, 0.0!)
            Me.XrLabel4.Name = StringVault.Store.GetString(91402)
            Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel4.SizeF = New System.Drawing.SizeF(46.875!, 23.0!)
            Me.XrLabel4.StylePriority.UseFont = False
            Me.XrLabel4.StylePriority.UseForeColor = False
            Me.XrLabel4.Text = StringVault.Store.GetString(91794)
            '
            'XrLabel3
            '
            Me.XrLabel3.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 12.0!, System.Drawing.FontStyle.Bold)
            Me.XrLabel3.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(352.0833!, 40.70835!)
            Me.XrLabel3.Name = StringVault.Store.GetString(91470)
            Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel3.SizeF = New System.Drawing.SizeF(50.0!, 23.0!)
            Me.XrLabel3.StylePriority.UseFont = False
            Me.XrLabel3.StylePriority.UseForeColor = False
            Me.XrLabel3.Text = StringVault.Store.GetString(45124)
            '
            'XrLabel2
            '
            Me.XrLabel2.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 12.0!, System.Drawing.FontStyle.Bold)
            Me.XrLabel2.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(136.4583!, 40.70835!)
            Me.XrLabel2.Name = StringVault.Store.GetString(91518)
            Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel2.SizeF = New System.Drawing.SizeF(93.75!, 23.0!)
            Me.XrLabel2.StylePriority.UseFont = False
            Me.XrLabel2.StylePriority.UseForeColor = False
            Me.XrLabel2.Text = StringVault.Store.GetString(91828)
            '
            'XrLabel1
            '
            Me.XrLabel1.Font = New System.Drawing.Font(StringVault.Store.GetString(91670), 24.0!, System.Drawing.FontStyle.Bold)
            Me.XrLabel1.ForeColor = System.Drawing.Color.Teal
            Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
            Me.XrLabel1.Name = StringVault.Store.GetString(91576)
            Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
            Me.XrLabel1.SizeF = New System.Drawing.SizeF(302.0833!, 40.70834!)
            Me.XrLabel1.StylePriority.UseFont = False
            Me.XrLabel1.StylePriority.UseForeColor = False
            Me.XrLabel1.Text = StringVault.Store.GetString(93494)
            '
            'rptAllItemsAllZones1
            '
            Me.rptAllItemsAllZones1.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
            Me.rptAllItemsAllZones1.Landscape = True
            Me.rptAllItemsAllZones1.Margins = New System.Drawing.Printing.Margins(60, 60, 60, 60)
            Me.rptAllItemsAllZones1.Name = StringVault.Store.GetString(93532)
            Me.rptAllItemsAllZones1.PageHeight = 850
            Me.rptAllItemsAllZones1.PageWidth = 1100
            Me.rptAllItemsAllZones1.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
            Me.rptAllItemsAllZones1.Version = StringVault.Store.GetString(92326)
            '
            'XtraReport1
            '
            Me.XtraReport1.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
            Me.XtraReport1.Landscape = True
            Me.XtraReport1.Margins = New System.Drawing.Printing.Margins(60, 60, 60, 60)
            Me.XtraReport1.Name = StringVault.Store.GetString(93576)
            Me.XtraReport1.PageHeight = 850
            Me.XtraReport1.PageWidth = 1100
            Me.XtraReport1.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
            Me.XtraReport1.Version = StringVault.Store.GetString(92326)
            '
            'XtraReport2
            '
            Me.XtraReport2.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader})
            Me.XtraReport2.Landscape = True
            Me.XtraReport2.Margins = New System.Drawing.Printing.Margins(60, 60, 60, 60)
            Me.XtraReport2.Name = StringVault.Store.GetString(93602)
            Me.XtraReport2.PageHeight = 850
            Me.XtraReport2.PageWidth = 1100
            Me.XtraReport2.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
            Me.XtraReport2.Version = StringVault.Store.GetString(92326)
            '
            'ToolTracPriteMexDataSet1
            '
            Me.ToolTracPriteMexDataSet1.DataSetName = StringVault.Store.GetString(92272)
            Me.ToolTracPriteMexDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
            '
            'GroupHeader1
            '
            Me.GroupHeader1.GroupFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField(StringVault.Store.GetString(1758), DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
            Me.GroupHeader1.HeightF = 3.125!
            Me.GroupHeader1.Name = StringVault.Store.GetString(91890)
            '
            'GroupFooter1
            '
            Me.GroupFooter1.HeightF = 2.083333!
            Me.GroupFooter1.Name = StringVault.Store.GetString(92244)
            Me.GroupFooter1.PageBreak = DevExpress.XtraReports.UI.PageBreak.AfterBand
            '
            'rptException
            '
            Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.PageHeader, Me.GroupHeader1, Me.GroupFooter1})
            Me.DataMember = StringVault.Store.GetString(93628)
            Me.DataSource = Me.ToolTracPriteMexDataSet1
            Me.Landscape = True
            Me.Margins = New System.Drawing.Printing.Margins(60, 60, 60, 60)
            Me.PageHeight = 850
            Me.PageWidth = 1100
            Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
            Me.Version = StringVault.Store.GetString(92326)
            CType(Me.rptAllItemsAllZones1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.XtraReport1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.XtraReport2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ToolTracPriteMexDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        End If
    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents rptAllItemsAllZones1 As DevExpress.XtraReports.UI.XtraReport
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XtraReport1 As DevExpress.XtraReports.UI.XtraReport
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblCurrentDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblBeginDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XtraReport2 As DevExpress.XtraReports.UI.XtraReport
    Friend WithEvents xrlblZone As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ToolTracPriteMexDataSet1 As RenvoTix.ToolTracDataSet
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents GroupFooter1 As DevExpress.XtraReports.UI.GroupFooterBand
End Class
