<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repOperatingReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repOperatingReport))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageBreak1 = New DevExpress.XtraReports.UI.XRPageBreak()
        Me.subrepImportPorts = New DevExpress.XtraReports.UI.XRSubreport()
        Me.subrepExportPorts = New DevExpress.XtraReports.UI.XRSubreport()
        Me.detlblHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblCargoOperations = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblDailyReports = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblChartererVoyages = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblOwnerVoyages = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblDateFinal = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblDateInitial = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblVesselPrefix = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.bmargDateTimeStamp = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.bmarglblGeneratedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.bmargPageInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.graCargoCompare = New DevExpress.XtraReports.UI.XRChart()
        Me.DetailReport = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        CType(Me.graCargoCompare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel1, Me.XrPageBreak1, Me.subrepImportPorts, Me.subrepExportPorts, Me.detlblHeader, Me.detlblCargoOperations, Me.detlblDailyReports, Me.detlblChartererVoyages, Me.detlblOwnerVoyages, Me.detlblDateFinal, Me.detlblDateInitial, Me.XrLabel8, Me.XrLabel7, Me.XrLabel6, Me.XrLabel5, Me.XrLabel4, Me.XrLabel2, Me.XrLabel3, Me.detlblVesselPrefix, Me.detlblVesselName})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 756.7083!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.58333!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(224.896!, 37.04164!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Vessel name:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageBreak1
        '
        Me.XrPageBreak1.Dpi = 254.0!
        Me.XrPageBreak1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 748.7708!)
        Me.XrPageBreak1.Name = "XrPageBreak1"
        '
        'subrepImportPorts
        '
        Me.subrepImportPorts.Dpi = 254.0!
        Me.subrepImportPorts.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 584.7291!)
        Me.subrepImportPorts.Name = "subrepImportPorts"
        Me.subrepImportPorts.ReportSource = New IXNOVO.repOperatingReportSub()
        Me.subrepImportPorts.SizeF = New System.Drawing.SizeF(2742.0!, 156.1042!)
        '
        'subrepExportPorts
        '
        Me.subrepExportPorts.Dpi = 254.0!
        Me.subrepExportPorts.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 407.4583!)
        Me.subrepExportPorts.Name = "subrepExportPorts"
        Me.subrepExportPorts.ReportSource = New IXNOVO.repOperatingReportSub()
        Me.subrepExportPorts.SizeF = New System.Drawing.SizeF(2742.0!, 166.6875!)
        '
        'detlblHeader
        '
        Me.detlblHeader.Dpi = 254.0!
        Me.detlblHeader.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 357.1875!)
        Me.detlblHeader.Name = "detlblHeader"
        Me.detlblHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblHeader.SizeF = New System.Drawing.SizeF(689.0627!, 39.6875!)
        Me.detlblHeader.StylePriority.UseFont = False
        Me.detlblHeader.StylePriority.UseTextAlignment = False
        Me.detlblHeader.Text = "Cargo export, import recapitulation:"
        Me.detlblHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblCargoOperations
        '
        Me.detlblCargoOperations.Dpi = 254.0!
        Me.detlblCargoOperations.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblCargoOperations.LocationFloat = New DevExpress.Utils.PointFloat(269.8752!, 283.1042!)
        Me.detlblCargoOperations.Name = "detlblCargoOperations"
        Me.detlblCargoOperations.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblCargoOperations.SizeF = New System.Drawing.SizeF(429.771!, 39.6875!)
        Me.detlblCargoOperations.StylePriority.UseFont = False
        Me.detlblCargoOperations.StylePriority.UseTextAlignment = False
        Me.detlblCargoOperations.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblDailyReports
        '
        Me.detlblDailyReports.Dpi = 254.0!
        Me.detlblDailyReports.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblDailyReports.LocationFloat = New DevExpress.Utils.PointFloat(269.8752!, 243.4167!)
        Me.detlblDailyReports.Name = "detlblDailyReports"
        Me.detlblDailyReports.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDailyReports.SizeF = New System.Drawing.SizeF(429.771!, 39.6875!)
        Me.detlblDailyReports.StylePriority.UseFont = False
        Me.detlblDailyReports.StylePriority.UseTextAlignment = False
        Me.detlblDailyReports.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblChartererVoyages
        '
        Me.detlblChartererVoyages.Dpi = 254.0!
        Me.detlblChartererVoyages.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblChartererVoyages.LocationFloat = New DevExpress.Utils.PointFloat(269.875!, 203.7292!)
        Me.detlblChartererVoyages.Name = "detlblChartererVoyages"
        Me.detlblChartererVoyages.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblChartererVoyages.SizeF = New System.Drawing.SizeF(429.771!, 39.6875!)
        Me.detlblChartererVoyages.StylePriority.UseFont = False
        Me.detlblChartererVoyages.StylePriority.UseTextAlignment = False
        Me.detlblChartererVoyages.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblOwnerVoyages
        '
        Me.detlblOwnerVoyages.Dpi = 254.0!
        Me.detlblOwnerVoyages.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblOwnerVoyages.LocationFloat = New DevExpress.Utils.PointFloat(269.8752!, 164.0417!)
        Me.detlblOwnerVoyages.Name = "detlblOwnerVoyages"
        Me.detlblOwnerVoyages.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblOwnerVoyages.SizeF = New System.Drawing.SizeF(429.771!, 39.6875!)
        Me.detlblOwnerVoyages.StylePriority.UseFont = False
        Me.detlblOwnerVoyages.StylePriority.UseTextAlignment = False
        Me.detlblOwnerVoyages.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblDateFinal
        '
        Me.detlblDateFinal.Dpi = 254.0!
        Me.detlblDateFinal.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblDateFinal.LocationFloat = New DevExpress.Utils.PointFloat(269.8752!, 124.3542!)
        Me.detlblDateFinal.Name = "detlblDateFinal"
        Me.detlblDateFinal.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDateFinal.SizeF = New System.Drawing.SizeF(429.771!, 39.6875!)
        Me.detlblDateFinal.StylePriority.UseFont = False
        Me.detlblDateFinal.StylePriority.UseTextAlignment = False
        Me.detlblDateFinal.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblDateInitial
        '
        Me.detlblDateInitial.Dpi = 254.0!
        Me.detlblDateInitial.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblDateInitial.LocationFloat = New DevExpress.Utils.PointFloat(269.875!, 84.66666!)
        Me.detlblDateInitial.Name = "detlblDateInitial"
        Me.detlblDateInitial.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDateInitial.SizeF = New System.Drawing.SizeF(429.771!, 39.6875!)
        Me.detlblDateInitial.StylePriority.UseFont = False
        Me.detlblDateInitial.StylePriority.UseTextAlignment = False
        Me.detlblDateInitial.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.Dpi = 254.0!
        Me.XrLabel8.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 283.1042!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(254.0002!, 39.68748!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "Cargo operations:"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel7
        '
        Me.XrLabel7.Dpi = 254.0!
        Me.XrLabel7.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 243.4167!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(254.0002!, 39.68748!)
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Daily reports no:"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel6
        '
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 203.7292!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(254.0002!, 39.68748!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "Charterer voyages no:"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel5
        '
        Me.XrLabel5.Dpi = 254.0!
        Me.XrLabel5.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 164.0417!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(254.0002!, 39.68748!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "Owner voyages no:"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 124.3542!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(254.0002!, 39.68748!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "Date for final totals:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 6.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 84.66666!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(254.0002!, 39.68748!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Date for initial totals:"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(717.0208!, 10.58333!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(108.4794!, 37.04164!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Prefix:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblVesselPrefix
        '
        Me.detlblVesselPrefix.Dpi = 254.0!
        Me.detlblVesselPrefix.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblVesselPrefix.LocationFloat = New DevExpress.Utils.PointFloat(836.0833!, 10.58333!)
        Me.detlblVesselPrefix.Name = "detlblVesselPrefix"
        Me.detlblVesselPrefix.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblVesselPrefix.SizeF = New System.Drawing.SizeF(134.9376!, 37.04166!)
        Me.detlblVesselPrefix.StylePriority.UseFont = False
        Me.detlblVesselPrefix.StylePriority.UseTextAlignment = False
        Me.detlblVesselPrefix.Text = "XXXX00"
        Me.detlblVesselPrefix.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblVesselName
        '
        Me.detlblVesselName.Dpi = 254.0!
        Me.detlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(233.9793!, 10.58333!)
        Me.detlblVesselName.Name = "detlblVesselName"
        Me.detlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblVesselName.SizeF = New System.Drawing.SizeF(465.6667!, 37.04166!)
        Me.detlblVesselName.StylePriority.UseFont = False
        Me.detlblVesselName.StylePriority.UseTextAlignment = False
        Me.detlblVesselName.Text = "Vessel name"
        Me.detlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 132.2916!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.Image = CType(resources.GetObject("XrPictureBox1.Image"), System.Drawing.Image)
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 87.3125!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.2082!, 37.04164!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.bmargDateTimeStamp, Me.bmarglblGeneratedBy, Me.XrLabel10, Me.bmargPageInfo})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 90.35786!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'bmargDateTimeStamp
        '
        Me.bmargDateTimeStamp.Dpi = 254.0!
        Me.bmargDateTimeStamp.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.bmargDateTimeStamp.Format = "{0:yyyy-MM-dd HH:mm}"
        Me.bmargDateTimeStamp.LocationFloat = New DevExpress.Utils.PointFloat(2288.646!, 10.58333!)
        Me.bmargDateTimeStamp.Name = "bmargDateTimeStamp"
        Me.bmargDateTimeStamp.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.bmargDateTimeStamp.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.bmargDateTimeStamp.SizeF = New System.Drawing.SizeF(298.9792!, 47.625!)
        Me.bmargDateTimeStamp.StylePriority.UseFont = False
        Me.bmargDateTimeStamp.StylePriority.UseTextAlignment = False
        Me.bmargDateTimeStamp.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'bmarglblGeneratedBy
        '
        Me.bmarglblGeneratedBy.Dpi = 254.0!
        Me.bmarglblGeneratedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.bmarglblGeneratedBy.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 10.57994!)
        Me.bmarglblGeneratedBy.Name = "bmarglblGeneratedBy"
        Me.bmarglblGeneratedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.bmarglblGeneratedBy.SizeF = New System.Drawing.SizeF(1049.25!, 47.625!)
        Me.bmarglblGeneratedBy.StylePriority.UseFont = False
        Me.bmarglblGeneratedBy.StylePriority.UseTextAlignment = False
        Me.bmarglblGeneratedBy.Text = "Name, position"
        Me.bmarglblGeneratedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel10
        '
        Me.XrLabel10.Dpi = 254.0!
        Me.XrLabel10.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.58333!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(215.0!, 47.62!)
        Me.XrLabel10.StylePriority.UseFont = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        Me.XrLabel10.Text = "Generated by:"
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'bmargPageInfo
        '
        Me.bmargPageInfo.BorderWidth = 0.0!
        Me.bmargPageInfo.Dpi = 254.0!
        Me.bmargPageInfo.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.bmargPageInfo.LocationFloat = New DevExpress.Utils.PointFloat(2587.625!, 10.58333!)
        Me.bmargPageInfo.Name = "bmargPageInfo"
        Me.bmargPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.bmargPageInfo.SizeF = New System.Drawing.SizeF(129.6459!, 47.625!)
        Me.bmargPageInfo.StylePriority.UseBorderWidth = False
        Me.bmargPageInfo.StylePriority.UseFont = False
        Me.bmargPageInfo.StylePriority.UseTextAlignment = False
        Me.bmargPageInfo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'graCargoCompare
        '
        Me.graCargoCompare.AppearanceNameSerializable = "Light"
        Me.graCargoCompare.BorderColor = System.Drawing.Color.Black
        Me.graCargoCompare.Borders = DevExpress.XtraPrinting.BorderSide.None
        XyDiagram1.AxisX.Label.Angle = 270
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.graCargoCompare.Diagram = XyDiagram1
        Me.graCargoCompare.Dpi = 254.0!
        Me.graCargoCompare.Legend.Shadow.Visible = True
        Me.graCargoCompare.LocationFloat = New DevExpress.Utils.PointFloat(25.00001!, 0.0!)
        Me.graCargoCompare.Name = "graCargoCompare"
        Me.graCargoCompare.PaletteName = "Office"
        SideBySideBarSeriesLabel1.LineVisible = True
        SideBySideBarSeriesLabel1.ShowForZeroValues = True
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Series 1"
        SideBySideBarSeriesLabel2.LineVisible = True
        Series2.Label = SideBySideBarSeriesLabel2
        Series2.Name = "Series 2"
        Me.graCargoCompare.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
        SideBySideBarSeriesLabel3.LineVisible = True
        SideBySideBarSeriesLabel3.TextOrientation = DevExpress.XtraCharts.TextOrientation.BottomToTop
        Me.graCargoCompare.SeriesTemplate.Label = SideBySideBarSeriesLabel3
        Me.graCargoCompare.SizeF = New System.Drawing.SizeF(2648.479!, 1527.434!)
        ChartTitle1.DXFont = New DevExpress.Drawing.DXFont("Tahoma", 14.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        ChartTitle1.Text = "Cargo type by export, import compare"
        Me.graCargoCompare.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'DetailReport
        '
        Me.DetailReport.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail1})
        Me.DetailReport.Dpi = 254.0!
        Me.DetailReport.Level = 0
        Me.DetailReport.Name = "DetailReport"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.graCargoCompare})
        Me.Detail1.Dpi = 254.0!
        Me.Detail1.HeightF = 1527.434!
        Me.Detail1.Name = "Detail1"
        '
        'repOperatingReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.BottomMargin, Me.Detail, Me.TopMargin, Me.DetailReport})
        Me.Dpi = 254.0!
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(124.0!, 102.0!, 132.0!, 90.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.graCargoCompare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents detlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents bmargPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents bmargDateTimeStamp As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblVesselPrefix As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblChartererVoyages As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblOwnerVoyages As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblDateFinal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblDateInitial As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblCargoOperations As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblDailyReports As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents subrepImportPorts As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents subrepExportPorts As DevExpress.XtraReports.UI.XRSubreport
    Private WithEvents RepOperatingReportSub2 As repOperatingReportSub
    Friend WithEvents bmarglblGeneratedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents graCargoCompare As DevExpress.XtraReports.UI.XRChart
    Friend WithEvents DetailReport As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail1 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrPageBreak1 As DevExpress.XtraReports.UI.XRPageBreak
    Private WithEvents RepOperatingReportSub1 As repOperatingReportSub
End Class
