<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repRequisitionOrderDeliveryReportItemsSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Form overrides dispose to clean up the component list.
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
    Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
    Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
    Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
    Me.tabItems = New DevExpress.XtraReports.UI.XRTable()
    Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.dettabcellItem = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellName = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellNumber = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellUnit = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellQuantity = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellDate = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellInvoice = New DevExpress.XtraReports.UI.XRTableCell()
    Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
    Me.dettabcellItemNoBottom = New DevExpress.XtraReports.UI.XRTableCell()
    Me.dettabcellDeliverer = New DevExpress.XtraReports.UI.XRTableCell()
    CType(Me.tabItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'BottomMargin
    '
    Me.BottomMargin.Dpi = 254.0!
    Me.BottomMargin.HeightF = 143.0867!
    Me.BottomMargin.Name = "BottomMargin"
    Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
    Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'TopMargin
    '
    Me.TopMargin.Dpi = 254.0!
    Me.TopMargin.HeightF = 150.0!
    Me.TopMargin.Name = "TopMargin"
    Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
    Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabItems})
    Me.Detail.Dpi = 254.0!
    Me.Detail.HeightF = 127.0!
    Me.Detail.Name = "Detail"
    Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
    Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
    '
    'tabItems
    '
    Me.tabItems.Dpi = 254.0!
    Me.tabItems.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.tabItems.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
    Me.tabItems.Name = "tabItems"
    Me.tabItems.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2})
    Me.tabItems.SizeF = New System.Drawing.SizeF(1840.0!, 127.0!)
    Me.tabItems.StylePriority.UseFont = False
    '
    'XrTableRow1
    '
    Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabcellItem, Me.dettabcellName, Me.dettabcellNumber, Me.dettabcellUnit, Me.dettabcellQuantity, Me.dettabcellDate, Me.dettabcellInvoice})
    Me.XrTableRow1.Dpi = 254.0!
    Me.XrTableRow1.Name = "XrTableRow1"
    Me.XrTableRow1.Weight = 1.0R
    '
    'dettabcellItem
    '
    Me.dettabcellItem.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellItem.Dpi = 254.0!
    Me.dettabcellItem.Name = "dettabcellItem"
    Me.dettabcellItem.StylePriority.UseBorders = False
    Me.dettabcellItem.StylePriority.UseTextAlignment = False
    Me.dettabcellItem.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
    Me.dettabcellItem.Weight = 0.14665940764933288R
    '
    'dettabcellName
    '
    Me.dettabcellName.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellName.Dpi = 254.0!
    Me.dettabcellName.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
    Me.dettabcellName.Name = "dettabcellName"
    Me.dettabcellName.StylePriority.UseBorders = False
    Me.dettabcellName.StylePriority.UseFont = False
    Me.dettabcellName.Weight = 1.1895708688117448R
    '
    'dettabcellNumber
    '
    Me.dettabcellNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellNumber.Dpi = 254.0!
    Me.dettabcellNumber.Name = "dettabcellNumber"
    Me.dettabcellNumber.StylePriority.UseBorders = False
    Me.dettabcellNumber.StylePriority.UseTextAlignment = False
    Me.dettabcellNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
    Me.dettabcellNumber.Weight = 0.37479628977861046R
    '
    'dettabcellUnit
    '
    Me.dettabcellUnit.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellUnit.Dpi = 254.0!
    Me.dettabcellUnit.Name = "dettabcellUnit"
    Me.dettabcellUnit.StylePriority.UseBorders = False
    Me.dettabcellUnit.StylePriority.UseTextAlignment = False
    Me.dettabcellUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
    Me.dettabcellUnit.Weight = 0.2607278735789185R
    '
    'dettabcellQuantity
    '
    Me.dettabcellQuantity.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellQuantity.Dpi = 254.0!
    Me.dettabcellQuantity.Name = "dettabcellQuantity"
    Me.dettabcellQuantity.StylePriority.UseBorders = False
    Me.dettabcellQuantity.StylePriority.UseTextAlignment = False
    Me.dettabcellQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
    Me.dettabcellQuantity.Weight = 0.27702336515958126R
    '
    'dettabcellDate
    '
    Me.dettabcellDate.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellDate.Dpi = 254.0!
    Me.dettabcellDate.Name = "dettabcellDate"
    Me.dettabcellDate.StylePriority.UseBorders = False
    Me.dettabcellDate.StylePriority.UseTextAlignment = False
    Me.dettabcellDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
    Me.dettabcellDate.Weight = 0.27702337344789685R
    '
    'dettabcellInvoice
    '
    Me.dettabcellInvoice.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellInvoice.Dpi = 254.0!
    Me.dettabcellInvoice.Name = "dettabcellInvoice"
    Me.dettabcellInvoice.StylePriority.UseBorders = False
    Me.dettabcellInvoice.Weight = 0.47256927241584906R
    '
    'XrTableRow2
    '
    Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabcellItemNoBottom, Me.dettabcellDeliverer})
    Me.XrTableRow2.Dpi = 254.0!
    Me.XrTableRow2.Name = "XrTableRow2"
    Me.XrTableRow2.Weight = 1.0R
    '
    'dettabcellItemNoBottom
    '
    Me.dettabcellItemNoBottom.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
                Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellItemNoBottom.Dpi = 254.0!
    Me.dettabcellItemNoBottom.Name = "dettabcellItemNoBottom"
    Me.dettabcellItemNoBottom.StylePriority.UseBorders = False
    Me.dettabcellItemNoBottom.Weight = 0.14665940764933288R
    '
    'dettabcellDeliverer
    '
    Me.dettabcellDeliverer.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
    Me.dettabcellDeliverer.Dpi = 254.0!
    Me.dettabcellDeliverer.Name = "dettabcellDeliverer"
    Me.dettabcellDeliverer.StylePriority.UseBorders = False
    Me.dettabcellDeliverer.Weight = 2.8517110431926005R
    '
    'repRequisitionOrderDeliveryReportItemsSub
    '
    Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
    Me.DisplayName = "A4"
    Me.Dpi = 254.0!
    Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
    Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 143.0!)
    Me.PageHeight = 2970
    Me.PageWidth = 2100
    Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
    Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
    Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
    Me.ShowPreviewMarginLines = False
    Me.SnapGridSize = 31.75!
    Me.Version = "12.1"
    CType(Me.tabItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

  Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
  Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
  Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
  Friend WithEvents tabItems As DevExpress.XtraReports.UI.XRTable
  Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
  Friend WithEvents dettabcellItem As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellNumber As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellQuantity As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellName As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellUnit As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellDate As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellInvoice As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
  Friend WithEvents dettabcellItemNoBottom As DevExpress.XtraReports.UI.XRTableCell
  Friend WithEvents dettabcellDeliverer As DevExpress.XtraReports.UI.XRTableCell
End Class
