<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repReminderPrintoutReportSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabReports = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellJobNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellReportDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellReportTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellReportedBy = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellConfirmPosition = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.tabReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabReports})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabReports
        '
        Me.tabReports.Dpi = 254.0!
        Me.tabReports.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabReports.Name = "tabReports"
        Me.tabReports.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.tabReports.SizeF = New System.Drawing.SizeF(1839.0!, 63.5!)
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellJobNumber, Me.cellReportDate, Me.cellReportTitle, Me.cellReportedBy, Me.cellConfirmPosition})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'cellJobNumber
        '
        Me.cellJobNumber.BackColor = System.Drawing.Color.Transparent
        Me.cellJobNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellJobNumber.Dpi = 254.0!
        Me.cellJobNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellJobNumber.Name = "cellJobNumber"
        Me.cellJobNumber.StylePriority.UseBackColor = False
        Me.cellJobNumber.StylePriority.UseBorders = False
        Me.cellJobNumber.StylePriority.UseFont = False
        Me.cellJobNumber.StylePriority.UseTextAlignment = False
        Me.cellJobNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellJobNumber.Weight = 0.26101142050913541R
        '
        'cellReportDate
        '
        Me.cellReportDate.BackColor = System.Drawing.Color.Transparent
        Me.cellReportDate.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellReportDate.Dpi = 254.0!
        Me.cellReportDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellReportDate.Name = "cellReportDate"
        Me.cellReportDate.StylePriority.UseBackColor = False
        Me.cellReportDate.StylePriority.UseBorders = False
        Me.cellReportDate.StylePriority.UseFont = False
        Me.cellReportDate.StylePriority.UseTextAlignment = False
        Me.cellReportDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellReportDate.Weight = 0.3262642748945697R
        '
        'cellReportTitle
        '
        Me.cellReportTitle.BackColor = System.Drawing.Color.Transparent
        Me.cellReportTitle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellReportTitle.Dpi = 254.0!
        Me.cellReportTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellReportTitle.Name = "cellReportTitle"
        Me.cellReportTitle.StylePriority.UseBackColor = False
        Me.cellReportTitle.StylePriority.UseBorders = False
        Me.cellReportTitle.StylePriority.UseFont = False
        Me.cellReportTitle.StylePriority.UseTextAlignment = False
        Me.cellReportTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellReportTitle.Weight = 1.3050570543628135R
        '
        'cellReportedBy
        '
        Me.cellReportedBy.BackColor = System.Drawing.Color.Transparent
        Me.cellReportedBy.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellReportedBy.Dpi = 254.0!
        Me.cellReportedBy.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellReportedBy.Name = "cellReportedBy"
        Me.cellReportedBy.StylePriority.UseBackColor = False
        Me.cellReportedBy.StylePriority.UseBorders = False
        Me.cellReportedBy.StylePriority.UseFont = False
        Me.cellReportedBy.StylePriority.UseTextAlignment = False
        Me.cellReportedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellReportedBy.Weight = 0.60358889702372926R
        '
        'cellConfirmPosition
        '
        Me.cellConfirmPosition.BackColor = System.Drawing.Color.Transparent
        Me.cellConfirmPosition.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellConfirmPosition.Dpi = 254.0!
        Me.cellConfirmPosition.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellConfirmPosition.Name = "cellConfirmPosition"
        Me.cellConfirmPosition.StylePriority.UseBackColor = False
        Me.cellConfirmPosition.StylePriority.UseBorders = False
        Me.cellConfirmPosition.StylePriority.UseFont = False
        Me.cellConfirmPosition.StylePriority.UseTextAlignment = False
        Me.cellConfirmPosition.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellConfirmPosition.Weight = 0.50407835320975227R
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
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repReminderPrintoutReportSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabReports As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellJobNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellReportDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellReportTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellReportedBy As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellConfirmPosition As DevExpress.XtraReports.UI.XRTableCell
End Class
