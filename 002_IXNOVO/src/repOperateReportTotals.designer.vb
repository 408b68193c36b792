<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repOperateReportTotals
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repOperateReportTotals))
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.footlblDisplayName = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.headlblCVN = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblOVN = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblFinalDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblInitialDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblDRNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.DetailReport = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        Me.DetailReport1 = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail2 = New DevExpress.XtraReports.UI.DetailBand()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.GroupHeader2 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.tabDCHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabDCheadUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabDCContents = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellDCContentCargo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellDCContentUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.tabLCHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabLCheadUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabLCContents = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellLCContentCargo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellLCContentUnit = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tabDCHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDCContents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabLCHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabLCContents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox1, Me.headlblVesselName})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 163.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 100.0!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.Squeeze
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1145.15!, 100.0!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(695.8542!, 47.625!)
        Me.headlblVesselName.StylePriority.UseFont = False
        Me.headlblVesselName.StylePriority.UseTextAlignment = False
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1, Me.XrPageInfo2, Me.footlblDisplayName})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 0.0!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 254.0!
        Me.XrPageInfo1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1326.273!, 25.00002!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(322.7916!, 44.97916!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrPageInfo1.TextFormatString = "{0:yyyy-MM-dd HH:mm}"
        '
        'XrPageInfo2
        '
        Me.XrPageInfo2.Dpi = 254.0!
        Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(1683.464!, 25.00002!)
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo2.SizeF = New System.Drawing.SizeF(153.4584!, 44.97917!)
        Me.XrPageInfo2.StylePriority.UseFont = False
        Me.XrPageInfo2.StylePriority.UseTextAlignment = False
        Me.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'footlblDisplayName
        '
        Me.footlblDisplayName.Dpi = 254.0!
        Me.footlblDisplayName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.footlblDisplayName.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00002!)
        Me.footlblDisplayName.Name = "footlblDisplayName"
        Me.footlblDisplayName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.footlblDisplayName.SizeF = New System.Drawing.SizeF(1197.504!, 44.97917!)
        Me.footlblDisplayName.StylePriority.UseFont = False
        Me.footlblDisplayName.StylePriority.UseTextAlignment = False
        Me.footlblDisplayName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel6, Me.XrPanel1})
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 478.3167!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'XrPanel1
        '
        Me.XrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblCVN, Me.headlblOVN, Me.headlblFinalDate, Me.headlblInitialDate, Me.headlblDRNumber, Me.XrLabel5, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.XrLabel1})
        Me.XrPanel1.Dpi = 254.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.0!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(895.35!, 349.6333!)
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'headlblCVN
        '
        Me.headlblCVN.Dpi = 254.0!
        Me.headlblCVN.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblCVN.LocationFloat = New DevExpress.Utils.PointFloat(441.9!, 283.1699!)
        Me.headlblCVN.Multiline = True
        Me.headlblCVN.Name = "headlblCVN"
        Me.headlblCVN.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblCVN.SizeF = New System.Drawing.SizeF(428.45!, 58.42!)
        Me.headlblCVN.StylePriority.UseFont = False
        Me.headlblCVN.Text = "headlblDRNumber"
        '
        'headlblOVN
        '
        Me.headlblOVN.Dpi = 254.0!
        Me.headlblOVN.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblOVN.LocationFloat = New DevExpress.Utils.PointFloat(441.9!, 224.75!)
        Me.headlblOVN.Multiline = True
        Me.headlblOVN.Name = "headlblOVN"
        Me.headlblOVN.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblOVN.SizeF = New System.Drawing.SizeF(428.45!, 58.42!)
        Me.headlblOVN.StylePriority.UseFont = False
        Me.headlblOVN.Text = "headlblDRNumber"
        '
        'headlblFinalDate
        '
        Me.headlblFinalDate.Dpi = 254.0!
        Me.headlblFinalDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblFinalDate.LocationFloat = New DevExpress.Utils.PointFloat(441.9!, 141.84!)
        Me.headlblFinalDate.Multiline = True
        Me.headlblFinalDate.Name = "headlblFinalDate"
        Me.headlblFinalDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblFinalDate.SizeF = New System.Drawing.SizeF(428.45!, 58.42!)
        Me.headlblFinalDate.StylePriority.UseFont = False
        Me.headlblFinalDate.Text = "headlblDRNumber"
        '
        'headlblInitialDate
        '
        Me.headlblInitialDate.Dpi = 254.0!
        Me.headlblInitialDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblInitialDate.LocationFloat = New DevExpress.Utils.PointFloat(441.9!, 83.42004!)
        Me.headlblInitialDate.Multiline = True
        Me.headlblInitialDate.Name = "headlblInitialDate"
        Me.headlblInitialDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblInitialDate.SizeF = New System.Drawing.SizeF(428.45!, 58.42!)
        Me.headlblInitialDate.StylePriority.UseFont = False
        Me.headlblInitialDate.Text = "headlblDRNumber"
        '
        'headlblDRNumber
        '
        Me.headlblDRNumber.Dpi = 254.0!
        Me.headlblDRNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblDRNumber.LocationFloat = New DevExpress.Utils.PointFloat(441.9!, 25.00003!)
        Me.headlblDRNumber.Multiline = True
        Me.headlblDRNumber.Name = "headlblDRNumber"
        Me.headlblDRNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblDRNumber.SizeF = New System.Drawing.SizeF(428.45!, 58.42!)
        Me.headlblDRNumber.StylePriority.UseFont = False
        Me.headlblDRNumber.Text = "headlblDRNumber"
        '
        'XrLabel5
        '
        Me.XrLabel5.Dpi = 254.0!
        Me.XrLabel5.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 283.1699!)
        Me.XrLabel5.Multiline = True
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(431.8!, 58.41998!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "Charterer voyage number:"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 224.75!)
        Me.XrLabel4.Multiline = True
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(431.8!, 58.42!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "Owner voyage number:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 141.84!)
        Me.XrLabel3.Multiline = True
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(431.8!, 58.42!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Date for final totals:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 83.42004!)
        Me.XrLabel2.Multiline = True
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(431.8!, 58.42!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Date for initial totals:"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00003!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(431.8!, 58.41999!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Daily report number:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel6
        '
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.Font = New DevExpress.Drawing.DXFont("Arial", 12.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 394.8967!)
        Me.XrLabel6.Multiline = True
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(1098.55!, 58.42001!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.Text = "CARGO OPERATIONS - Daily"
        '
        'DetailReport
        '
        Me.DetailReport.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail1, Me.GroupHeader1})
        Me.DetailReport.Dpi = 254.0!
        Me.DetailReport.Level = 0
        Me.DetailReport.Name = "DetailReport"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabDCContents})
        Me.Detail1.Dpi = 254.0!
        Me.Detail1.HeightF = 63.5!
        Me.Detail1.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail1.Name = "Detail1"
        '
        'DetailReport1
        '
        Me.DetailReport1.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail2, Me.GroupHeader2})
        Me.DetailReport1.Dpi = 254.0!
        Me.DetailReport1.Level = 1
        Me.DetailReport1.Name = "DetailReport1"
        '
        'Detail2
        '
        Me.Detail2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabLCContents})
        Me.Detail2.Dpi = 254.0!
        Me.Detail2.HeightF = 63.5!
        Me.Detail2.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail2.Name = "Detail2"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabDCHeader, Me.XrLabel7})
        Me.GroupHeader1.Dpi = 254.0!
        Me.GroupHeader1.HeightF = 163.0167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.tabLCHeader})
        Me.GroupHeader2.Dpi = 254.0!
        Me.GroupHeader2.HeightF = 163.0167!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'XrLabel7
        '
        Me.XrLabel7.Dpi = 254.0!
        Me.XrLabel7.Font = New DevExpress.Drawing.DXFont("Arial", 10.2!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00002!)
        Me.XrLabel7.Multiline = True
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(1098.55!, 58.42!)
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.Text = "Discharged cargo recapitulation"
        '
        'tabDCHeader
        '
        Me.tabDCHeader.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabDCHeader.Dpi = 254.0!
        Me.tabDCHeader.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabDCHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 99.51666!)
        Me.tabDCHeader.Name = "tabDCHeader"
        Me.tabDCHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabDCHeader.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tabDCHeader.SizeF = New System.Drawing.SizeF(645.0!, 63.5!)
        Me.tabDCHeader.StylePriority.UseBorders = False
        Me.tabDCHeader.StylePriority.UseFont = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.tabDCheadUnit})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Multiline = True
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "Cargo type"
        Me.XrTableCell1.Weight = 1.3277752192945619R
        '
        'tabDCheadUnit
        '
        Me.tabDCheadUnit.Dpi = 254.0!
        Me.tabDCheadUnit.Multiline = True
        Me.tabDCheadUnit.Name = "tabDCheadUnit"
        Me.tabDCheadUnit.StylePriority.UseTextAlignment = False
        Me.tabDCheadUnit.Text = "Unit"
        Me.tabDCheadUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabDCheadUnit.Weight = 0.66388755002412R
        '
        'tabDCContents
        '
        Me.tabDCContents.Dpi = 254.0!
        Me.tabDCContents.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabDCContents.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabDCContents.Name = "tabDCContents"
        Me.tabDCContents.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabDCContents.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.tabDCContents.SizeF = New System.Drawing.SizeF(645.0!, 63.5!)
        Me.tabDCContents.StylePriority.UseFont = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellDCContentCargo, Me.tabcellDCContentUnit})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0003677579822068R
        '
        'tabcellDCContentCargo
        '
        Me.tabcellDCContentCargo.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellDCContentCargo.Dpi = 254.0!
        Me.tabcellDCContentCargo.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcellDCContentCargo.Multiline = True
        Me.tabcellDCContentCargo.Name = "tabcellDCContentCargo"
        Me.tabcellDCContentCargo.StylePriority.UseBorders = False
        Me.tabcellDCContentCargo.StylePriority.UseFont = False
        Me.tabcellDCContentCargo.Weight = 1.2274903320448534R
        '
        'tabcellDCContentUnit
        '
        Me.tabcellDCContentUnit.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellDCContentUnit.Dpi = 254.0!
        Me.tabcellDCContentUnit.Multiline = True
        Me.tabcellDCContentUnit.Name = "tabcellDCContentUnit"
        Me.tabcellDCContentUnit.StylePriority.UseBorders = False
        Me.tabcellDCContentUnit.StylePriority.UseTextAlignment = False
        Me.tabcellDCContentUnit.Text = "m"
        Me.tabcellDCContentUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellDCContentUnit.Weight = 0.6137451660224268R
        '
        'XrLabel8
        '
        Me.XrLabel8.Dpi = 254.0!
        Me.XrLabel8.Font = New DevExpress.Drawing.DXFont("Arial", 10.2!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00002!)
        Me.XrLabel8.Multiline = True
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(1098.55!, 58.42!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.Text = "Loaded cargo recapitulation"
        '
        'tabLCHeader
        '
        Me.tabLCHeader.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabLCHeader.Dpi = 254.0!
        Me.tabLCHeader.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabLCHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 99.51666!)
        Me.tabLCHeader.Name = "tabLCHeader"
        Me.tabLCHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabLCHeader.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.tabLCHeader.SizeF = New System.Drawing.SizeF(645.0!, 63.5!)
        Me.tabLCHeader.StylePriority.UseBorders = False
        Me.tabLCHeader.StylePriority.UseFont = False
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell5, Me.tabLCheadUnit})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Multiline = True
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Cargo type"
        Me.XrTableCell5.Weight = 1.2274901181759268R
        '
        'tabLCheadUnit
        '
        Me.tabLCheadUnit.Dpi = 254.0!
        Me.tabLCheadUnit.Multiline = True
        Me.tabLCheadUnit.Name = "tabLCheadUnit"
        Me.tabLCheadUnit.StylePriority.UseTextAlignment = False
        Me.tabLCheadUnit.Text = "Unit"
        Me.tabLCheadUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabLCheadUnit.Weight = 0.6137450590879634R
        '
        'tabLCContents
        '
        Me.tabLCContents.Dpi = 254.0!
        Me.tabLCContents.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabLCContents.LocationFloat = New DevExpress.Utils.PointFloat(0.0001291911!, 0.0!)
        Me.tabLCContents.Name = "tabLCContents"
        Me.tabLCContents.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabLCContents.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow4})
        Me.tabLCContents.SizeF = New System.Drawing.SizeF(645.0!, 63.5!)
        Me.tabLCContents.StylePriority.UseFont = False
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellLCContentCargo, Me.tabcellLCContentUnit})
        Me.XrTableRow4.Dpi = 254.0!
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.000367729689043R
        '
        'tabcellLCContentCargo
        '
        Me.tabcellLCContentCargo.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellLCContentCargo.Dpi = 254.0!
        Me.tabcellLCContentCargo.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcellLCContentCargo.Multiline = True
        Me.tabcellLCContentCargo.Name = "tabcellLCContentCargo"
        Me.tabcellLCContentCargo.StylePriority.UseBorders = False
        Me.tabcellLCContentCargo.StylePriority.UseFont = False
        Me.tabcellLCContentCargo.Weight = 1.2274904189191111R
        '
        'tabcellLCContentUnit
        '
        Me.tabcellLCContentUnit.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellLCContentUnit.Dpi = 254.0!
        Me.tabcellLCContentUnit.Multiline = True
        Me.tabcellLCContentUnit.Name = "tabcellLCContentUnit"
        Me.tabcellLCContentUnit.StylePriority.UseBorders = False
        Me.tabcellLCContentUnit.StylePriority.UseTextAlignment = False
        Me.tabcellLCContentUnit.Text = "m"
        Me.tabcellLCContentUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellLCContentUnit.Weight = 0.6137451659013765R
        '
        'repOperateReportTotals
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail, Me.ReportHeader, Me.DetailReport, Me.DetailReport1})
        Me.Bookmark = "Operate Report Totals"
        Me.DisplayName = "OperateReportTotals"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(150.0!, 104.0!, 163.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 25.0!
        Me.Version = "20.1"
        CType(Me.tabDCHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDCContents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabLCHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabLCContents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents footlblDisplayName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents headlblCVN As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblOVN As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblFinalDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblInitialDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblDRNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailReport As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail1 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents DetailReport1 As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail2 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupHeader2 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents tabDCHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabDCheadUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabDCContents As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellDCContentCargo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellDCContentUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabLCContents As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellLCContentCargo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellLCContentUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tabLCHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabLCheadUnit As DevExpress.XtraReports.UI.XRTableCell
End Class
