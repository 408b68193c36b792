<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repTransactionReportSummarySub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport 重写 dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabSummary = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellsumNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellsumTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellsumUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellsumInitialQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellsumDeliveries = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellsumConsumptions = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellsumFinalQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.tabSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabSummary})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabSummary
        '
        Me.tabSummary.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabSummary.Dpi = 254.0!
        Me.tabSummary.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tabSummary.SizeF = New System.Drawing.SizeF(1840.0!, 63.5!)
        Me.tabSummary.StylePriority.UseBorders = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellsumNumber, Me.tabcellsumTitle, Me.tabcellsumUnit, Me.tabcellsumInitialQuantity, Me.tabcellsumDeliveries, Me.tabcellsumConsumptions, Me.tabcellsumFinalQuantity})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'tabcellsumNumber
        '
        Me.tabcellsumNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumNumber.Dpi = 254.0!
        Me.tabcellsumNumber.Multiline = True
        Me.tabcellsumNumber.Name = "tabcellsumNumber"
        Me.tabcellsumNumber.StylePriority.UseBorders = False
        Me.tabcellsumNumber.StylePriority.UseTextAlignment = False
        Me.tabcellsumNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellsumNumber.Weight = 0.4076087122378142R
        '
        'tabcellsumTitle
        '
        Me.tabcellsumTitle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumTitle.Dpi = 254.0!
        Me.tabcellsumTitle.Name = "tabcellsumTitle"
        Me.tabcellsumTitle.StylePriority.UseBorders = False
        Me.tabcellsumTitle.StylePriority.UseTextAlignment = False
        Me.tabcellsumTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellsumTitle.Weight = 1.0760869731073794R
        '
        'tabcellsumUnit
        '
        Me.tabcellsumUnit.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumUnit.Dpi = 254.0!
        Me.tabcellsumUnit.Name = "tabcellsumUnit"
        Me.tabcellsumUnit.StylePriority.UseBorders = False
        Me.tabcellsumUnit.StylePriority.UseTextAlignment = False
        Me.tabcellsumUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellsumUnit.Weight = 0.24456520909848417R
        '
        'tabcellsumInitialQuantity
        '
        Me.tabcellsumInitialQuantity.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumInitialQuantity.Dpi = 254.0!
        Me.tabcellsumInitialQuantity.Name = "tabcellsumInitialQuantity"
        Me.tabcellsumInitialQuantity.StylePriority.UseBorders = False
        Me.tabcellsumInitialQuantity.StylePriority.UseTextAlignment = False
        Me.tabcellsumInitialQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellsumInitialQuantity.Weight = 0.3179347743158755R
        '
        'tabcellsumDeliveries
        '
        Me.tabcellsumDeliveries.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumDeliveries.Dpi = 254.0!
        Me.tabcellsumDeliveries.Name = "tabcellsumDeliveries"
        Me.tabcellsumDeliveries.StylePriority.UseBorders = False
        Me.tabcellsumDeliveries.StylePriority.UseTextAlignment = False
        Me.tabcellsumDeliveries.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellsumDeliveries.Weight = 0.31793477846228557R
        '
        'tabcellsumConsumptions
        '
        Me.tabcellsumConsumptions.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumConsumptions.Dpi = 254.0!
        Me.tabcellsumConsumptions.Name = "tabcellsumConsumptions"
        Me.tabcellsumConsumptions.StylePriority.UseBorders = False
        Me.tabcellsumConsumptions.StylePriority.UseTextAlignment = False
        Me.tabcellsumConsumptions.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellsumConsumptions.Weight = 0.31793477846228557R
        '
        'tabcellsumFinalQuantity
        '
        Me.tabcellsumFinalQuantity.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellsumFinalQuantity.Dpi = 254.0!
        Me.tabcellsumFinalQuantity.Name = "tabcellsumFinalQuantity"
        Me.tabcellsumFinalQuantity.StylePriority.UseBorders = False
        Me.tabcellsumFinalQuantity.StylePriority.UseTextAlignment = False
        Me.tabcellsumFinalQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellsumFinalQuantity.Weight = 0.31793477431587547R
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
        Me.BottomMargin.HeightF = 151.0242!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repTransactionReportSummarySub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 151.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.ShowPrintMarginsWarning = False
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabSummary As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellsumNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellsumTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellsumUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellsumInitialQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellsumConsumptions As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellsumFinalQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellsumDeliveries As DevExpress.XtraReports.UI.XRTableCell
End Class
