<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repTransactionReportDetailsSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraReport Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraReport Designer
    'It can be modified using the XtraReport Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabDetails = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcelldetNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetOperation = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetOrderNo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetInvoiceNo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcelldetNumberBottom = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetUserSignature = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcelldetRemarks = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabDetails})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 127.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabDetails
        '
        Me.tabDetails.BackColor = System.Drawing.Color.Transparent
        Me.tabDetails.Dpi = 254.0!
        Me.tabDetails.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.tabDetails.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2, Me.XrTableRow3})
        Me.tabDetails.SizeF = New System.Drawing.SizeF(1840.0!, 127.0!)
        Me.tabDetails.StylePriority.UseBackColor = False
        Me.tabDetails.StylePriority.UseFont = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcelldetNumber, Me.tabcelldetTitle, Me.tabcelldetUnit, Me.tabcelldetDate, Me.tabcelldetOperation, Me.tabcelldetQuantity, Me.tabcelldetOrderNo, Me.tabcelldetInvoiceNo})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'tabcelldetNumber
        '
        Me.tabcelldetNumber.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetNumber.Dpi = 254.0!
        Me.tabcelldetNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetNumber.Name = "tabcelldetNumber"
        Me.tabcelldetNumber.StylePriority.UseBorders = False
        Me.tabcelldetNumber.StylePriority.UseFont = False
        Me.tabcelldetNumber.StylePriority.UseTextAlignment = False
        Me.tabcelldetNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetNumber.Weight = 0.40760870610833913R
        '
        'tabcelldetTitle
        '
        Me.tabcelldetTitle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetTitle.Dpi = 254.0!
        Me.tabcelldetTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetTitle.Name = "tabcelldetTitle"
        Me.tabcelldetTitle.StylePriority.UseBorders = False
        Me.tabcelldetTitle.StylePriority.UseFont = False
        Me.tabcelldetTitle.StylePriority.UseTextAlignment = False
        Me.tabcelldetTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcelldetTitle.Weight = 0.96195668092523206R
        '
        'tabcelldetUnit
        '
        Me.tabcelldetUnit.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetUnit.Dpi = 254.0!
        Me.tabcelldetUnit.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetUnit.Name = "tabcelldetUnit"
        Me.tabcelldetUnit.StylePriority.UseBorders = False
        Me.tabcelldetUnit.StylePriority.UseFont = False
        Me.tabcelldetUnit.StylePriority.UseTextAlignment = False
        Me.tabcelldetUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetUnit.Weight = 0.20380425146711634R
        '
        'tabcelldetDate
        '
        Me.tabcelldetDate.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetDate.Dpi = 254.0!
        Me.tabcelldetDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetDate.Name = "tabcelldetDate"
        Me.tabcelldetDate.StylePriority.UseBorders = False
        Me.tabcelldetDate.StylePriority.UseFont = False
        Me.tabcelldetDate.StylePriority.UseTextAlignment = False
        Me.tabcelldetDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetDate.Weight = 0.31793480162809975R
        '
        'tabcelldetOperation
        '
        Me.tabcelldetOperation.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetOperation.Dpi = 254.0!
        Me.tabcelldetOperation.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetOperation.Name = "tabcelldetOperation"
        Me.tabcelldetOperation.StylePriority.UseBorders = False
        Me.tabcelldetOperation.StylePriority.UseFont = False
        Me.tabcelldetOperation.StylePriority.UseTextAlignment = False
        Me.tabcelldetOperation.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetOperation.Weight = 0.19565219103952095R
        '
        'tabcelldetQuantity
        '
        Me.tabcelldetQuantity.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetQuantity.Dpi = 254.0!
        Me.tabcelldetQuantity.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetQuantity.Name = "tabcelldetQuantity"
        Me.tabcelldetQuantity.StylePriority.UseBorders = False
        Me.tabcelldetQuantity.StylePriority.UseFont = False
        Me.tabcelldetQuantity.StylePriority.UseTextAlignment = False
        Me.tabcelldetQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetQuantity.Weight = 0.27717392935870155R
        '
        'tabcelldetOrderNo
        '
        Me.tabcelldetOrderNo.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetOrderNo.Dpi = 254.0!
        Me.tabcelldetOrderNo.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetOrderNo.Name = "tabcelldetOrderNo"
        Me.tabcelldetOrderNo.StylePriority.UseBorders = False
        Me.tabcelldetOrderNo.StylePriority.UseFont = False
        Me.tabcelldetOrderNo.StylePriority.UseTextAlignment = False
        Me.tabcelldetOrderNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetOrderNo.Weight = 0.30978262717422006R
        '
        'tabcelldetInvoiceNo
        '
        Me.tabcelldetInvoiceNo.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetInvoiceNo.Dpi = 254.0!
        Me.tabcelldetInvoiceNo.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetInvoiceNo.Name = "tabcelldetInvoiceNo"
        Me.tabcelldetInvoiceNo.StylePriority.UseBorders = False
        Me.tabcelldetInvoiceNo.StylePriority.UseFont = False
        Me.tabcelldetInvoiceNo.StylePriority.UseTextAlignment = False
        Me.tabcelldetInvoiceNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetInvoiceNo.Weight = 0.32608681229877049R
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcelldetNumberBottom, Me.tabcelldetUserSignature, Me.tabcelldetRemarks})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'tabcelldetNumberBottom
        '
        Me.tabcelldetNumberBottom.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetNumberBottom.Dpi = 254.0!
        Me.tabcelldetNumberBottom.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetNumberBottom.Name = "tabcelldetNumberBottom"
        Me.tabcelldetNumberBottom.StylePriority.UseBorders = False
        Me.tabcelldetNumberBottom.StylePriority.UseFont = False
        Me.tabcelldetNumberBottom.StylePriority.UseTextAlignment = False
        Me.tabcelldetNumberBottom.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcelldetNumberBottom.Weight = 0.40760866464423563R
        '
        'tabcelldetUserSignature
        '
        Me.tabcelldetUserSignature.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetUserSignature.Dpi = 254.0!
        Me.tabcelldetUserSignature.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetUserSignature.Name = "tabcelldetUserSignature"
        Me.tabcelldetUserSignature.StylePriority.UseBorders = False
        Me.tabcelldetUserSignature.StylePriority.UseFont = False
        Me.tabcelldetUserSignature.StylePriority.UseTextAlignment = False
        Me.tabcelldetUserSignature.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcelldetUserSignature.Weight = 0.9619566270218975R
        '
        'tabcelldetRemarks
        '
        Me.tabcelldetRemarks.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcelldetRemarks.Dpi = 254.0!
        Me.tabcelldetRemarks.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabcelldetRemarks.Name = "tabcelldetRemarks"
        Me.tabcelldetRemarks.StylePriority.UseBorders = False
        Me.tabcelldetRemarks.StylePriority.UseFont = False
        Me.tabcelldetRemarks.StylePriority.UseTextAlignment = False
        Me.tabcelldetRemarks.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcelldetRemarks.Weight = 1.6304347083338673R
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
        'repTransactionReportDetailsSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabDetails As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcelldetNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetOperation As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetOrderNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetInvoiceNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcelldetNumberBottom As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetUserSignature As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcelldetRemarks As DevExpress.XtraReports.UI.XRTableCell
End Class
