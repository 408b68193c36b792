<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repETSReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Report overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repETSReport))
        Dim XrWatermark1 As DevExpress.XtraReports.UI.XRWatermark = New DevExpress.XtraReports.UI.XRWatermark()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.footlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.SubBand1 = New DevExpress.XtraReports.UI.SubBand()
        Me.subrepETSDataONHIRE = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.SubBand2 = New DevExpress.XtraReports.UI.SubBand()
        Me.subrepETSDataOFFHIRE = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.headlblHeaderComments = New DevExpress.XtraReports.UI.XRLabel()
        Me.headtabHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.headtabcellVessel = New DevExpress.XtraReports.UI.XRTableCell()
        Me.headtabcellDateFrom = New DevExpress.XtraReports.UI.XRTableCell()
        Me.headtabcellDateTo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.headtabcellVoyageNo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.headlblMaintenanceSummary = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrTable3 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellEmissionSummary = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellEmisionSummaryForEUA = New DevExpress.XtraReports.UI.XRTableCell()
        Me.footlblFooterComments = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me.headtabHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblVesselName, Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 157.6917!
        Me.TopMargin.Name = "TopMargin"
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(2071.146!, 82.37501!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(695.8542!, 47.625!)
        Me.headlblVesselName.StylePriority.UseFont = False
        Me.headlblVesselName.StylePriority.UseTextAlignment = False
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 93.00001!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo2, Me.footlblCreatedBy, Me.XrPageInfo1, Me.XrLabel4})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 150.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'XrPageInfo2
        '
        Me.XrPageInfo2.Dpi = 254.0!
        Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(2613.542!, 25.00002!)
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo2.SizeF = New System.Drawing.SizeF(153.4584!, 44.97917!)
        Me.XrPageInfo2.StylePriority.UseFont = False
        Me.XrPageInfo2.StylePriority.UseTextAlignment = False
        Me.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'footlblCreatedBy
        '
        Me.footlblCreatedBy.Dpi = 254.0!
        Me.footlblCreatedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.footlblCreatedBy.LocationFloat = New DevExpress.Utils.PointFloat(210.6068!, 25.00002!)
        Me.footlblCreatedBy.Name = "footlblCreatedBy"
        Me.footlblCreatedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.footlblCreatedBy.SizeF = New System.Drawing.SizeF(873.6539!, 47.625!)
        Me.footlblCreatedBy.StylePriority.UseFont = False
        Me.footlblCreatedBy.StylePriority.UseTextAlignment = False
        Me.footlblCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 254.0!
        Me.XrPageInfo1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(2259.5!, 25.00002!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(322.7916!, 44.97916!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        Me.XrPageInfo1.TextFormatString = "{0:yyyy-MM-dd HH:mm}"
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00002!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(200.0249!, 47.625!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "Generated by:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'Detail
        '
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 58.42!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        Me.Detail.SubBands.AddRange(New DevExpress.XtraReports.UI.SubBand() {Me.SubBand1, Me.SubBand2})
        '
        'SubBand1
        '
        Me.SubBand1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.subrepETSDataONHIRE, Me.XrLabel1})
        Me.SubBand1.Dpi = 254.0!
        Me.SubBand1.HeightF = 128.4067!
        Me.SubBand1.Name = "SubBand1"
        '
        'subrepETSDataONHIRE
        '
        Me.subrepETSDataONHIRE.Dpi = 254.0!
        Me.subrepETSDataONHIRE.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 69.98671!)
        Me.subrepETSDataONHIRE.Name = "subrepETSDataONHIRE"
        Me.subrepETSDataONHIRE.SizeF = New System.Drawing.SizeF(2790.0!, 58.42!)
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 10.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 11.56671!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(602.029!, 58.42!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.Text = "ON-HIRE emissions"
        '
        'SubBand2
        '
        Me.SubBand2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.subrepETSDataOFFHIRE, Me.XrLabel2})
        Me.SubBand2.Dpi = 254.0!
        Me.SubBand2.HeightF = 130.7513!
        Me.SubBand2.Name = "SubBand2"
        '
        'subrepETSDataOFFHIRE
        '
        Me.subrepETSDataOFFHIRE.Dpi = 254.0!
        Me.subrepETSDataOFFHIRE.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 72.33127!)
        Me.subrepETSDataOFFHIRE.Name = "subrepETSDataOFFHIRE"
        Me.subrepETSDataOFFHIRE.SizeF = New System.Drawing.SizeF(2790.0!, 58.42!)
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 10.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 13.91127!)
        Me.XrLabel2.Multiline = True
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(602.029!, 58.42!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.Text = "OFF-HIRE emissions"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblHeaderComments, Me.headtabHeader, Me.headlblMaintenanceSummary})
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 270.65!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'headlblHeaderComments
        '
        Me.headlblHeaderComments.Dpi = 254.0!
        Me.headlblHeaderComments.LocationFloat = New DevExpress.Utils.PointFloat(1205.0!, 102.6584!)
        Me.headlblHeaderComments.Multiline = True
        Me.headlblHeaderComments.Name = "headlblHeaderComments"
        Me.headlblHeaderComments.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblHeaderComments.SizeF = New System.Drawing.SizeF(1584.999!, 149.9999!)
        '
        'headtabHeader
        '
        Me.headtabHeader.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.headtabHeader.Dpi = 254.0!
        Me.headtabHeader.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.headtabHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 102.6583!)
        Me.headtabHeader.Name = "headtabHeader"
        Me.headtabHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.headtabHeader.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2, Me.XrTableRow3})
        Me.headtabHeader.SizeF = New System.Drawing.SizeF(1100.0!, 150.0!)
        Me.headtabHeader.StylePriority.UseBorders = False
        Me.headtabHeader.StylePriority.UseFont = False
        Me.headtabHeader.StylePriority.UseTextAlignment = False
        Me.headtabHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell4})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell1.Multiline = True
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.RowSpan = 2
        Me.XrTableCell1.StylePriority.UseFont = False
        Me.XrTableCell1.Text = "Vessel"
        Me.XrTableCell1.Weight = 1.3454545016299522R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell2.Multiline = True
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StylePriority.UseFont = False
        Me.XrTableCell2.StylePriority.UseTextAlignment = False
        Me.XrTableCell2.Text = "Date"
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell2.Weight = 1.9272727682742643R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell4.Multiline = True
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseFont = False
        Me.XrTableCell4.StylePriority.UseTextAlignment = False
        Me.XrTableCell4.Text = "Voyage(s)"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell4.Weight = 0.7272727300957839R
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell5, Me.XrTableCell6, Me.XrTableCell7, Me.XrTableCell8})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Multiline = True
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Weight = 1.3454545016299522R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 254.0!
        Me.XrTableCell6.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell6.Multiline = True
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseFont = False
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.Text = "From"
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell6.Weight = 0.9636363841371319R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Dpi = 254.0!
        Me.XrTableCell7.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell7.Multiline = True
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.StylePriority.UseFont = False
        Me.XrTableCell7.StylePriority.UseTextAlignment = False
        Me.XrTableCell7.Text = "To"
        Me.XrTableCell7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell7.Weight = 0.9636363841371322R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Dpi = 254.0!
        Me.XrTableCell8.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell8.Multiline = True
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.StylePriority.UseFont = False
        Me.XrTableCell8.StylePriority.UseTextAlignment = False
        Me.XrTableCell8.Text = "No"
        Me.XrTableCell8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell8.Weight = 0.7272727300957839R
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.headtabcellVessel, Me.headtabcellDateFrom, Me.headtabcellDateTo, Me.headtabcellVoyageNo})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'headtabcellVessel
        '
        Me.headtabcellVessel.Dpi = 254.0!
        Me.headtabcellVessel.Multiline = True
        Me.headtabcellVessel.Name = "headtabcellVessel"
        Me.headtabcellVessel.Text = "Vessel name"
        Me.headtabcellVessel.Weight = 1.3454545016299522R
        '
        'headtabcellDateFrom
        '
        Me.headtabcellDateFrom.Dpi = 254.0!
        Me.headtabcellDateFrom.Multiline = True
        Me.headtabcellDateFrom.Name = "headtabcellDateFrom"
        Me.headtabcellDateFrom.StylePriority.UseTextAlignment = False
        Me.headtabcellDateFrom.Text = "2024-08-08 00:00"
        Me.headtabcellDateFrom.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.headtabcellDateFrom.Weight = 0.9636363841371319R
        '
        'headtabcellDateTo
        '
        Me.headtabcellDateTo.Dpi = 254.0!
        Me.headtabcellDateTo.Multiline = True
        Me.headtabcellDateTo.Name = "headtabcellDateTo"
        Me.headtabcellDateTo.StylePriority.UseTextAlignment = False
        Me.headtabcellDateTo.Text = "2024-08-08 00:00"
        Me.headtabcellDateTo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.headtabcellDateTo.Weight = 0.9636363841371322R
        '
        'headtabcellVoyageNo
        '
        Me.headtabcellVoyageNo.Dpi = 254.0!
        Me.headtabcellVoyageNo.Multiline = True
        Me.headtabcellVoyageNo.Name = "headtabcellVoyageNo"
        Me.headtabcellVoyageNo.StylePriority.UseTextAlignment = False
        Me.headtabcellVoyageNo.Text = "0001"
        Me.headtabcellVoyageNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.headtabcellVoyageNo.Weight = 0.7272727300957839R
        '
        'headlblMaintenanceSummary
        '
        Me.headlblMaintenanceSummary.Dpi = 254.0!
        Me.headlblMaintenanceSummary.Font = New DevExpress.Drawing.DXFont("Arial", 12.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.headlblMaintenanceSummary.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00002!)
        Me.headlblMaintenanceSummary.Multiline = True
        Me.headlblMaintenanceSummary.Name = "headlblMaintenanceSummary"
        Me.headlblMaintenanceSummary.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblMaintenanceSummary.SizeF = New System.Drawing.SizeF(1202.266!, 58.42!)
        Me.headlblMaintenanceSummary.StylePriority.UseFont = False
        Me.headlblMaintenanceSummary.Text = "EU ETS summary report"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable3, Me.footlblFooterComments})
        Me.ReportFooter.Dpi = 254.0!
        Me.ReportFooter.HeightF = 140.1971!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrTable3
        '
        Me.XrTable3.Dpi = 254.0!
        Me.XrTable3.LocationFloat = New DevExpress.Utils.PointFloat(1786.385!, 18.96161!)
        Me.XrTable3.Name = "XrTable3"
        Me.XrTable3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow5})
        Me.XrTable3.SizeF = New System.Drawing.SizeF(1003.615!, 50.0!)
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell13, Me.tabcellEmissionSummary, Me.XrTableCell17, Me.tabcellEmisionSummaryForEUA})
        Me.XrTableRow5.Dpi = 254.0!
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 1.0R
        '
        'XrTableCell13
        '
        Me.XrTableCell13.Dpi = 254.0!
        Me.XrTableCell13.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell13.Multiline = True
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.StylePriority.UseFont = False
        Me.XrTableCell13.StylePriority.UseTextAlignment = False
        Me.XrTableCell13.Text = "Summary emited [t]:"
        Me.XrTableCell13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell13.Weight = 1.5675346795029528R
        '
        'tabcellEmissionSummary
        '
        Me.tabcellEmissionSummary.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellEmissionSummary.Dpi = 254.0!
        Me.tabcellEmissionSummary.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.tabcellEmissionSummary.Multiline = True
        Me.tabcellEmissionSummary.Name = "tabcellConsumptionSummary"
        Me.tabcellEmissionSummary.StylePriority.UseBorders = False
        Me.tabcellEmissionSummary.StylePriority.UseFont = False
        Me.tabcellEmissionSummary.StylePriority.UseTextAlignment = False
        Me.tabcellEmissionSummary.Text = "0"
        Me.tabcellEmissionSummary.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellEmissionSummary.Weight = 1.0498687664041995R
        '
        'XrTableCell17
        '
        Me.XrTableCell17.Dpi = 254.0!
        Me.XrTableCell17.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell17.Multiline = True
        Me.XrTableCell17.Name = "XrTableCell17"
        Me.XrTableCell17.StylePriority.UseFont = False
        Me.XrTableCell17.StylePriority.UseTextAlignment = False
        Me.XrTableCell17.Text = "Summary for EUA [t]:"
        Me.XrTableCell17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell17.Weight = 1.601049868766404R
        '
        'tabcellEmisionSummaryForEUA
        '
        Me.tabcellEmisionSummaryForEUA.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellEmisionSummaryForEUA.Dpi = 254.0!
        Me.tabcellEmisionSummaryForEUA.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.tabcellEmisionSummaryForEUA.Multiline = True
        Me.tabcellEmisionSummaryForEUA.Name = "tabcellEmmisionSummary"
        Me.tabcellEmisionSummaryForEUA.StylePriority.UseBorders = False
        Me.tabcellEmisionSummaryForEUA.StylePriority.UseFont = False
        Me.tabcellEmisionSummaryForEUA.StylePriority.UseTextAlignment = False
        Me.tabcellEmisionSummaryForEUA.Text = "0"
        Me.tabcellEmisionSummaryForEUA.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellEmisionSummaryForEUA.Weight = 1.0498690829755706R
        '
        'footlblFooterComments
        '
        Me.footlblFooterComments.Dpi = 254.0!
        Me.footlblFooterComments.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 79.95196!)
        Me.footlblFooterComments.Multiline = True
        Me.footlblFooterComments.Name = "footlblFooterComments"
        Me.footlblFooterComments.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.footlblFooterComments.SizeF = New System.Drawing.SizeF(2790.0!, 60.24512!)
        '
        'repETSReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail, Me.ReportHeader, Me.ReportFooter})
        Me.DisplayName = "EU ETS summary report"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(89.0!, 89.0!, 157.6917!, 150.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ShowPreviewMarginLines = False
        Me.ShowPrintMarginsWarning = False
        Me.SnapGridSize = 25.0!
        Me.Version = "23.2"
        XrWatermark1.Id = "Watermark1"
        Me.Watermarks.AddRange(New DevExpress.XtraPrinting.Drawing.Watermark() {XrWatermark1})
        CType(Me.headtabHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents footlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents headlblMaintenanceSummary As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headtabHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents headtabcellVessel As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellDateFrom As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellDateTo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents headtabcellVoyageNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents subrepETSDataONHIRE As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents headlblHeaderComments As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents footlblFooterComments As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SubBand1 As DevExpress.XtraReports.UI.SubBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SubBand2 As DevExpress.XtraReports.UI.SubBand
    Friend WithEvents subrepETSDataOFFHIRE As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellEmissionSummary As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell17 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellEmisionSummaryForEUA As DevExpress.XtraReports.UI.XRTableCell
End Class
