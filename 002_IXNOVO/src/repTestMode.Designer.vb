<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repTestMode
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

    ' NOTE: The following procedure is required by the Report Designer
    ' It can be modified using the Report Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repTestMode))
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabTestResults = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellTestElement = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellTestElementParameter = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellTestResult = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellTestComments = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.lblDateTime = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSystemVersionNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSystemLanguage = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblSystemVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblStationName = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me.tabTestResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 76.0!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo2, Me.XrLabel1, Me.fotlblCreatedBy, Me.XrLabel4})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 136.71!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'XrPageInfo2
        '
        Me.XrPageInfo2.Dpi = 254.0!
        Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(1738.925!, 10.18336!)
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
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(1617.263!, 10.18336!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(121.6626!, 47.625!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Page:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'fotlblCreatedBy
        '
        Me.fotlblCreatedBy.Dpi = 254.0!
        Me.fotlblCreatedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.fotlblCreatedBy.LocationFloat = New DevExpress.Utils.PointFloat(210.6068!, 10.18336!)
        Me.fotlblCreatedBy.Name = "fotlblCreatedBy"
        Me.fotlblCreatedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblCreatedBy.SizeF = New System.Drawing.SizeF(873.6539!, 47.625!)
        Me.fotlblCreatedBy.StylePriority.UseFont = False
        Me.fotlblCreatedBy.StylePriority.UseTextAlignment = False
        Me.fotlblCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.18336!)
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
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabTestResults})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 851.1833!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'tabTestResults
        '
        Me.tabTestResults.Dpi = 254.0!
        Me.tabTestResults.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabTestResults.Name = "tabTestResults"
        Me.tabTestResults.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabTestResults.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tabTestResults.SizeF = New System.Drawing.SizeF(1850.0!, 63.5!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellTestElement, Me.tabcellTestElementParameter, Me.tabcellTestResult, Me.tabcellTestComments})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'tabcellTestElement
        '
        Me.tabcellTestElement.Dpi = 254.0!
        DirectCast(Me.tabcellTestElement, DevExpress.XtraReports.UI.XRLabel).Multiline = True
        Me.tabcellTestElement.Name = "tabcellTestElement"
        Me.tabcellTestElement.Weight = 1.2972620307249882R
        '
        'tabcellTestElementParameter
        '
        Me.tabcellTestElementParameter.Dpi = 254.0!
        DirectCast(Me.tabcellTestElementParameter, DevExpress.XtraReports.UI.XRLabel).Multiline = True
        Me.tabcellTestElementParameter.Name = "tabcellTestElementParameter"
        Me.tabcellTestElementParameter.Weight = 1.2972620307249882R
        '
        'tabcellTestResult
        '
        Me.tabcellTestResult.Dpi = 254.0!
        DirectCast(Me.tabcellTestResult, DevExpress.XtraReports.UI.XRLabel).Multiline = True
        Me.tabcellTestResult.Name = "tabcellTestResult"
        Me.tabcellTestResult.Weight = 0.43242067690832931R
        '
        'tabcellTestComments
        '
        Me.tabcellTestComments.Dpi = 254.0!
        DirectCast(Me.tabcellTestComments, DevExpress.XtraReports.UI.XRLabel).Multiline = True
        Me.tabcellTestComments.Name = "tabcellTestComments"
        Me.tabcellTestComments.Weight = 0.97294652304374114R
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.00002!)
        Me.XrLabel2.Multiline = True
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(376.7667!, 58.41999!)
        Me.XrLabel2.Text = "Station name"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDateTime, Me.XrLabel6, Me.lblSystemVersionNumber, Me.XrLabel9, Me.lblSystemLanguage, Me.XrLabel7, Me.lblSystemVersion, Me.XrLabel5, Me.lblStationName, Me.XrLabel2})
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 348.9699!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblDateTime
        '
        Me.lblDateTime.Dpi = 254.0!
        Me.lblDateTime.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblDateTime.LocationFloat = New DevExpress.Utils.PointFloat(376.7668!, 258.6801!)
        Me.lblDateTime.Multiline = True
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblDateTime.SizeF = New System.Drawing.SizeF(522.8167!, 58.41998!)
        Me.lblDateTime.StylePriority.UseFont = False
        '
        'XrLabel6
        '
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 258.6801!)
        Me.XrLabel6.Multiline = True
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(376.7667!, 58.41999!)
        Me.XrLabel6.Text = "Date/time"
        '
        'lblSystemVersionNumber
        '
        Me.lblSystemVersionNumber.Dpi = 254.0!
        Me.lblSystemVersionNumber.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblSystemVersionNumber.LocationFloat = New DevExpress.Utils.PointFloat(376.7667!, 200.2601!)
        Me.lblSystemVersionNumber.Multiline = True
        Me.lblSystemVersionNumber.Name = "lblSystemVersionNumber"
        Me.lblSystemVersionNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblSystemVersionNumber.SizeF = New System.Drawing.SizeF(522.8167!, 58.41998!)
        Me.lblSystemVersionNumber.StylePriority.UseFont = False
        '
        'XrLabel9
        '
        Me.XrLabel9.Dpi = 254.0!
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 200.2601!)
        Me.XrLabel9.Multiline = True
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(376.7667!, 58.41999!)
        Me.XrLabel9.Text = "System version number"
        '
        'lblSystemLanguage
        '
        Me.lblSystemLanguage.Dpi = 254.0!
        Me.lblSystemLanguage.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblSystemLanguage.LocationFloat = New DevExpress.Utils.PointFloat(376.7667!, 141.8401!)
        Me.lblSystemLanguage.Multiline = True
        Me.lblSystemLanguage.Name = "lblSystemLanguage"
        Me.lblSystemLanguage.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblSystemLanguage.SizeF = New System.Drawing.SizeF(522.8167!, 58.42001!)
        Me.lblSystemLanguage.StylePriority.UseFont = False
        '
        'XrLabel7
        '
        Me.XrLabel7.Dpi = 254.0!
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 141.8401!)
        Me.XrLabel7.Multiline = True
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(376.7667!, 58.41999!)
        Me.XrLabel7.Text = "System language"
        '
        'lblSystemVersion
        '
        Me.lblSystemVersion.Dpi = 254.0!
        Me.lblSystemVersion.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblSystemVersion.LocationFloat = New DevExpress.Utils.PointFloat(376.7667!, 83.42004!)
        Me.lblSystemVersion.Multiline = True
        Me.lblSystemVersion.Name = "lblSystemVersion"
        Me.lblSystemVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblSystemVersion.SizeF = New System.Drawing.SizeF(522.8167!, 58.41999!)
        Me.lblSystemVersion.StylePriority.UseFont = False
        '
        'XrLabel5
        '
        Me.XrLabel5.Dpi = 254.0!
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 83.42004!)
        Me.XrLabel5.Multiline = True
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(376.7667!, 58.41999!)
        Me.XrLabel5.Text = "System version"
        '
        'lblStationName
        '
        Me.lblStationName.Dpi = 254.0!
        Me.lblStationName.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.lblStationName.LocationFloat = New DevExpress.Utils.PointFloat(376.7667!, 25.00002!)
        Me.lblStationName.Multiline = True
        Me.lblStationName.Name = "lblStationName"
        Me.lblStationName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.lblStationName.SizeF = New System.Drawing.SizeF(522.8167!, 58.42!)
        Me.lblStationName.StylePriority.UseFont = False
        '
        'repTestMode
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail, Me.ReportHeader})
        Me.DisplayName = "Global test results"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 89.0!, 150.0!, 136.71!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 25.0!
        Me.Version = "22.2"
        CType(Me.tabTestResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents fotlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lblStationName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSystemVersionNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSystemLanguage As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSystemVersion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tabTestResults As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellTestElement As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellTestElementParameter As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellTestResult As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellTestComments As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblDateTime As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
End Class
