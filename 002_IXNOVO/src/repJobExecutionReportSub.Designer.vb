<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repJobExecutionReportSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.tabJobs = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellCritical = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellComponentNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellComponentName = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellJobNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellLayoutNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellJobTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPeriodType = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPeriodValue = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellJobDescription = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellLastReportDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellLastReportRunHours = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tabJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabJobs})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 82.0208!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.5658!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabJobs
        '
        Me.tabJobs.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabJobs.Dpi = 254.0!
        Me.tabJobs.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabJobs.Name = "tabJobs"
        Me.tabJobs.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.tabJobs.SizeF = New System.Drawing.SizeF(3940.0!, 82.0208!)
        Me.tabJobs.StylePriority.UseBorders = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellCritical, Me.tabcellComponentNumber, Me.tabcellComponentName, Me.tabcellJobNumber, Me.tabcellLayoutNumber, Me.tabcellJobTitle, Me.tabcellPeriodType, Me.tabcellPeriodValue, Me.tabcellJobDescription, Me.tabcellLastReportDate, Me.tabcellLastReportRunHours})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'tabcellCritical
        '
        Me.tabcellCritical.Dpi = 254.0!
        Me.tabcellCritical.Name = "tabcellCritical"
        Me.tabcellCritical.StylePriority.UseTextAlignment = False
        Me.tabcellCritical.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellCritical.Weight = 0.09518799795567409R
        '
        'tabcellComponentNumber
        '
        Me.tabcellComponentNumber.Dpi = 254.0!
        Me.tabcellComponentNumber.Name = "tabcellComponentNumber"
        Me.tabcellComponentNumber.Weight = 0.24368128549138948R
        '
        'tabcellComponentName
        '
        Me.tabcellComponentName.Dpi = 254.0!
        Me.tabcellComponentName.Name = "tabcellComponentName"
        Me.tabcellComponentName.Weight = 0.5330528124469265R
        '
        'tabcellJobNumber
        '
        Me.tabcellJobNumber.Dpi = 254.0!
        Me.tabcellJobNumber.Name = "tabcellJobNumber"
        Me.tabcellJobNumber.StylePriority.UseTextAlignment = False
        Me.tabcellJobNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellJobNumber.Weight = 0.15230080575483618R
        '
        'tabcellLayoutNumber
        '
        Me.tabcellLayoutNumber.Dpi = 254.0!
        Me.tabcellLayoutNumber.Name = "tabcellLayoutNumber"
        Me.tabcellLayoutNumber.StylePriority.UseTextAlignment = False
        Me.tabcellLayoutNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellLayoutNumber.Weight = 0.12184064054114588R
        '
        'tabcellJobTitle
        '
        Me.tabcellJobTitle.Dpi = 254.0!
        Me.tabcellJobTitle.Name = "tabcellJobTitle"
        Me.tabcellJobTitle.Weight = 0.5330528031186941R
        '
        'tabcellPeriodType
        '
        Me.tabcellPeriodType.Dpi = 254.0!
        Me.tabcellPeriodType.Name = "tabcellPeriodType"
        Me.tabcellPeriodType.StylePriority.UseTextAlignment = False
        Me.tabcellPeriodType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellPeriodType.Weight = 0.09899552276705431R
        '
        'tabcellPeriodValue
        '
        Me.tabcellPeriodValue.Dpi = 254.0!
        Me.tabcellPeriodValue.Name = "tabcellPeriodValue"
        Me.tabcellPeriodValue.StylePriority.UseTextAlignment = False
        Me.tabcellPeriodValue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellPeriodValue.Weight = 0.11422558345974243R
        '
        'tabcellJobDescription
        '
        Me.tabcellJobDescription.Dpi = 254.0!
        Me.tabcellJobDescription.Name = "tabcellJobDescription"
        Me.tabcellJobDescription.Weight = 0.7615040278011646R
        '
        'tabcellLastReportDate
        '
        Me.tabcellLastReportDate.Dpi = 254.0!
        Me.tabcellLastReportDate.Name = "tabcellLastReportDate"
        Me.tabcellLastReportDate.StylePriority.UseTextAlignment = False
        Me.tabcellLastReportDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellLastReportDate.Weight = 0.1751459213852108R
        '
        'tabcellLastReportRunHours
        '
        Me.tabcellLastReportRunHours.Dpi = 254.0!
        Me.tabcellLastReportRunHours.Name = "tabcellLastReportRunHours"
        Me.tabcellLastReportRunHours.StylePriority.UseTextAlignment = False
        Me.tabcellLastReportRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.tabcellLastReportRunHours.Weight = 0.17133861045571394R
        '
        'repJobExecutionReportSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 125.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 4200
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A3
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabJobs As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellCritical As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellComponentNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellComponentName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellJobNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellLayoutNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellJobTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPeriodType As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPeriodValue As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellJobDescription As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellLastReportDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellLastReportRunHours As DevExpress.XtraReports.UI.XRTableCell

End Class
