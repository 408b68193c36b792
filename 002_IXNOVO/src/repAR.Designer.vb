<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repAR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repAR))
        Dim XrWatermark1 As DevExpress.XtraReports.UI.XRWatermark = New DevExpress.XtraReports.UI.XRWatermark()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.fotlblLayoutName = New DevExpress.XtraReports.UI.XRLabel()
        Me.fotlblFormVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.headlblAdvancedReportTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine()
        Me.fotlblSignedByName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblJob = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblComponent = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblAdvancedReportDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.subrepAR = New DevExpress.XtraReports.UI.XRSubreport()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblVesselName, Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1144.15!, 76.2!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(695.8542!, 47.625!)
        Me.headlblVesselName.StylePriority.UseFont = False
        Me.headlblVesselName.StylePriority.UseTextAlignment = False
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 76.2!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo2, Me.XrLabel1, Me.fotlblLayoutName, Me.fotlblFormVersion})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'XrPageInfo2
        '
        Me.XrPageInfo2.Dpi = 254.0!
        Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(1726.762!, 14.81499!)
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo2.SizeF = New System.Drawing.SizeF(111.125!, 47.625!)
        Me.XrPageInfo2.StylePriority.UseFont = False
        Me.XrPageInfo2.StylePriority.UseTextAlignment = False
        Me.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(1605.1!, 14.81499!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(121.6626!, 47.625!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Page:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'fotlblLayoutName
        '
        Me.fotlblLayoutName.Dpi = 254.0!
        Me.fotlblLayoutName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblLayoutName.LocationFloat = New DevExpress.Utils.PointFloat(223.3069!, 14.81499!)
        Me.fotlblLayoutName.Name = "fotlblLayoutName"
        Me.fotlblLayoutName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblLayoutName.SizeF = New System.Drawing.SizeF(704.3207!, 47.625!)
        Me.fotlblLayoutName.StylePriority.UseFont = False
        Me.fotlblLayoutName.StylePriority.UseTextAlignment = False
        Me.fotlblLayoutName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'fotlblFormVersion
        '
        Me.fotlblFormVersion.Dpi = 254.0!
        Me.fotlblFormVersion.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblFormVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 14.81499!)
        Me.fotlblFormVersion.Name = "fotlblFormVersion"
        Me.fotlblFormVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblFormVersion.SizeF = New System.Drawing.SizeF(212.7248!, 47.625!)
        Me.fotlblFormVersion.StylePriority.UseFont = False
        Me.fotlblFormVersion.StylePriority.UseTextAlignment = False
        Me.fotlblFormVersion.Text = "Form ver. 0.0"
        Me.fotlblFormVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.subrepAR})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 58.42!
        Me.Detail.HierarchyPrintOptions.Indent = 0.0!
        Me.Detail.HierarchyPrintOptions.KeepTogetherWithFirstChild = False
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblComponent, Me.headlblJob, Me.headlblAdvancedReportDescription, Me.headlblAdvancedReportTitle})
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 228.32!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'headlblAdvancedReportTitle
        '
        Me.headlblAdvancedReportTitle.Dpi = 254.0!
        Me.headlblAdvancedReportTitle.Font = New DevExpress.Drawing.DXFont("Arial", 13.8!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(0, Byte))})
        Me.headlblAdvancedReportTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.86665!)
        Me.headlblAdvancedReportTitle.Multiline = True
        Me.headlblAdvancedReportTitle.Name = "headlblAdvancedReportTitle"
        Me.headlblAdvancedReportTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblAdvancedReportTitle.SizeF = New System.Drawing.SizeF(1840.004!, 58.42!)
        Me.headlblAdvancedReportTitle.StylePriority.UseFont = False
        Me.headlblAdvancedReportTitle.Text = "Testowy advanced report - Internal"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel1})
        Me.ReportFooter.Dpi = 254.0!
        Me.ReportFooter.HeightF = 160.8667!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'XrPanel1
        '
        Me.XrPanel1.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.Solid
        Me.XrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine2, Me.fotlblSignedByName, Me.XrLabel6})
        Me.XrPanel1.Dpi = 254.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 11.82667!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(722.8871!, 138.4567!)
        Me.XrPanel1.StylePriority.UseBorderDashStyle = False
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'XrLine2
        '
        Me.XrLine2.Dpi = 254.0!
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 47.625!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(702.2646!, 16.93333!)
        '
        'fotlblSignedByName
        '
        Me.fotlblSignedByName.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.fotlblSignedByName.Dpi = 254.0!
        Me.fotlblSignedByName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblSignedByName.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 76.41498!)
        Me.fotlblSignedByName.Name = "fotlblSignedByName"
        Me.fotlblSignedByName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblSignedByName.SizeF = New System.Drawing.SizeF(702.2646!, 47.62499!)
        Me.fotlblSignedByName.StylePriority.UseBorders = False
        Me.fotlblSignedByName.StylePriority.UseFont = False
        Me.fotlblSignedByName.StylePriority.UseTextAlignment = False
        Me.fotlblSignedByName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel6
        '
        Me.XrLabel6.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(170.3918!, 47.62498!)
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "Signed by:"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'headlblJob
        '
        Me.headlblJob.Dpi = 254.0!
        Me.headlblJob.Font = New DevExpress.Drawing.DXFont("Arial", 7.8!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblJob.LocationFloat = New DevExpress.Utils.PointFloat(3.113053!, 160.7266!)
        Me.headlblJob.Multiline = True
        Me.headlblJob.Name = "headlblJob"
        Me.headlblJob.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblJob.SizeF = New System.Drawing.SizeF(1837.887!, 45.71999!)
        Me.headlblJob.StylePriority.UseFont = False
        Me.headlblJob.Text = "Job number, title"
        '
        'headlblComponent
        '
        Me.headlblComponent.Dpi = 254.0!
        Me.headlblComponent.Font = New DevExpress.Drawing.DXFont("Arial", 7.8!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblComponent.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 115.0067!)
        Me.headlblComponent.Multiline = True
        Me.headlblComponent.Name = "headlblComponent"
        Me.headlblComponent.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblComponent.SizeF = New System.Drawing.SizeF(1837.887!, 45.71999!)
        Me.headlblComponent.StylePriority.UseFont = False
        Me.headlblComponent.Text = "Component nmber, title"
        '
        'headlblAdvancedReportDescription
        '
        Me.headlblAdvancedReportDescription.Dpi = 254.0!
        Me.headlblAdvancedReportDescription.Font = New DevExpress.Drawing.DXFont("Arial", 7.8!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblAdvancedReportDescription.LocationFloat = New DevExpress.Utils.PointFloat(3.113053!, 69.28666!)
        Me.headlblAdvancedReportDescription.Multiline = True
        Me.headlblAdvancedReportDescription.Name = "headlblAdvancedReportDescription"
        Me.headlblAdvancedReportDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblAdvancedReportDescription.SizeF = New System.Drawing.SizeF(1837.887!, 45.71999!)
        Me.headlblAdvancedReportDescription.StylePriority.UseFont = False
        Me.headlblAdvancedReportDescription.Text = "Opis szczegółowy"
        '
        'subrepAR
        '
        Me.subrepAR.Dpi = 254.0!
        Me.subrepAR.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.subrepAR.Name = "subrepAR"
        Me.subrepAR.ReportSource = New IXNOVO.repARChild()
        Me.subrepAR.SizeF = New System.Drawing.SizeF(1840.004!, 58.42!)
        '
        'repAR
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail, Me.ReportHeader, Me.ReportFooter})
        Me.DisplayName = "Advanced report"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 25.0!
        Me.Version = "23.2"
        Me.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        XrWatermark1.Id = "Watermark1"
        Me.Watermarks.AddRange(New DevExpress.XtraPrinting.Drawing.Watermark() {XrWatermark1})
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents fotlblLayoutName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents fotlblFormVersion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents headlblAdvancedReportTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents fotlblSignedByName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblAdvancedReportDescription As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents subrepAR As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents headlblJob As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblComponent As DevExpress.XtraReports.UI.XRLabel
End Class
