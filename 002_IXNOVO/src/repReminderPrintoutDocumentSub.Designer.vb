<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repReminderPrintoutDocumentSub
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
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.tabDocuments = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellDocumentNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellDocumentExpiryDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellDocumentTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellDocumentOwner = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tabDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabDocuments})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 87.0!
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
        'tabDocuments
        '
        Me.tabDocuments.Dpi = 254.0!
        Me.tabDocuments.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabDocuments.Name = "tabTasks"
        Me.tabDocuments.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.tabDocuments.SizeF = New System.Drawing.SizeF(1840.0!, 63.5!)
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellDocumentNumber, Me.cellDocumentExpiryDate, Me.cellDocumentTitle, Me.cellDocumentOwner})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'cellDocumentNumber
        '
        Me.cellDocumentNumber.BackColor = System.Drawing.Color.Transparent
        Me.cellDocumentNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellDocumentNumber.Dpi = 254.0!
        Me.cellDocumentNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellDocumentNumber.Name = "cellDocumentNumber"
        Me.cellDocumentNumber.StylePriority.UseBackColor = False
        Me.cellDocumentNumber.StylePriority.UseBorders = False
        Me.cellDocumentNumber.StylePriority.UseFont = False
        Me.cellDocumentNumber.StylePriority.UseTextAlignment = False
        Me.cellDocumentNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellDocumentNumber.Weight = 0.48992858351785357R
        '
        'cellDocumentExpiryDate
        '
        Me.cellDocumentExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.cellDocumentExpiryDate.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellDocumentExpiryDate.Dpi = 254.0!
        Me.cellDocumentExpiryDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellDocumentExpiryDate.Name = "cellDocumentExpiryDate"
        Me.cellDocumentExpiryDate.StylePriority.UseBackColor = False
        Me.cellDocumentExpiryDate.StylePriority.UseBorders = False
        Me.cellDocumentExpiryDate.StylePriority.UseFont = False
        Me.cellDocumentExpiryDate.StylePriority.UseTextAlignment = False
        Me.cellDocumentExpiryDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellDocumentExpiryDate.Weight = 0.3266190599628518R
        '
        'cellDocumentTitle
        '
        Me.cellDocumentTitle.BackColor = System.Drawing.Color.Transparent
        Me.cellDocumentTitle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellDocumentTitle.Dpi = 254.0!
        Me.cellDocumentTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellDocumentTitle.Name = "cellDocumentTitle"
        Me.cellDocumentTitle.StylePriority.UseBackColor = False
        Me.cellDocumentTitle.StylePriority.UseBorders = False
        Me.cellDocumentTitle.StylePriority.UseFont = False
        Me.cellDocumentTitle.StylePriority.UseTextAlignment = False
        Me.cellDocumentTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellDocumentTitle.Weight = 1.7147501030676167R
        '
        'cellDocumentOwner
        '
        Me.cellDocumentOwner.BackColor = System.Drawing.Color.Transparent
        Me.cellDocumentOwner.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellDocumentOwner.Dpi = 254.0!
        Me.cellDocumentOwner.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellDocumentOwner.Name = "cellDocumentOwner"
        Me.cellDocumentOwner.StylePriority.UseBackColor = False
        Me.cellDocumentOwner.StylePriority.UseBorders = False
        Me.cellDocumentOwner.StylePriority.UseFont = False
        Me.cellDocumentOwner.StylePriority.UseTextAlignment = False
        Me.cellDocumentOwner.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellDocumentOwner.Weight = 0.4735975926815R
        '
        'repReminderPrintoutDocumentSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial Narrow", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 87.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabDocuments As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellDocumentNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellDocumentExpiryDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellDocumentTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellDocumentOwner As DevExpress.XtraReports.UI.XRTableCell
End Class
