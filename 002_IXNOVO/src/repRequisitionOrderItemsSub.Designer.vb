<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repRequisitionOrderItemsSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Detail = New DevExpress.XtraReports.UI.DetailBand()
        tabItems = New DevExpress.XtraReports.UI.XRTable()
        XrTableRow14 = New DevExpress.XtraReports.UI.XRTableRow()
        cellItemNo = New DevExpress.XtraReports.UI.XRTableCell()
        cellDescription = New DevExpress.XtraReports.UI.XRTableCell()
        cellNumber = New DevExpress.XtraReports.UI.XRTableCell()
        cellRefNo = New DevExpress.XtraReports.UI.XRTableCell()
        cellOwnerNo = New DevExpress.XtraReports.UI.XRTableCell()
        cellUnit = New DevExpress.XtraReports.UI.XRTableCell()
        cellQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        XrTableRow15 = New DevExpress.XtraReports.UI.XRTableRow()
        cellItemNoBottom = New DevExpress.XtraReports.UI.XRTableCell()
        cellRemarks = New DevExpress.XtraReports.UI.XRTableCell()
        TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        CType(tabItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        ' 
        ' BottomMargin
        ' 
        BottomMargin.Dpi = 254F
        BottomMargin.HeightF = 50.19997F
        BottomMargin.Name = "BottomMargin"
        BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254F)
        BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        ' 
        ' Detail
        ' 
        Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {tabItems})
        Detail.Dpi = 254F
        Detail.HeightF = 127F
        Detail.Name = "Detail"
        Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254F)
        Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        ' 
        ' tabItems
        ' 
        tabItems.BackColor = Color.Transparent
        tabItems.Dpi = 254F
        tabItems.Font = New DevExpress.Drawing.DXFont("Arial", 9F, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        tabItems.LocationFloat = New DevExpress.Utils.PointFloat(0F, 0F)
        tabItems.Name = "tabItems"
        tabItems.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {XrTableRow14, XrTableRow15})
        tabItems.SizeF = New SizeF(1835F, 127F)
        tabItems.StylePriority.UseBackColor = False
        tabItems.StylePriority.UseFont = False
        ' 
        ' XrTableRow14
        ' 
        XrTableRow14.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {cellItemNo, cellDescription, cellNumber, cellRefNo, cellOwnerNo, cellUnit, cellQuantity})
        XrTableRow14.Dpi = 254F
        XrTableRow14.Name = "XrTableRow14"
        XrTableRow14.Weight = 1R
        ' 
        ' cellItemNo
        ' 
        cellItemNo.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        cellItemNo.Dpi = 254F
        cellItemNo.Name = "cellItemNo"
        cellItemNo.StylePriority.UseBorders = False
        cellItemNo.StylePriority.UseTextAlignment = False
        cellItemNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        cellItemNo.Weight = 0.14708205857428075R
        ' 
        ' cellDescription
        ' 
        cellDescription.Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        cellDescription.Dpi = 254F
        cellDescription.Font = New DevExpress.Drawing.DXFont("Arial", 9F, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CByte(238))})
        cellDescription.Multiline = True
        cellDescription.Name = "cellDescription"
        cellDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254F)
        cellDescription.StylePriority.UseBorders = False
        cellDescription.StylePriority.UseFont = False
        cellDescription.StylePriority.UsePadding = False
        cellDescription.Weight = 1.192998919546944R
        ' 
        ' cellNumber
        ' 
        cellNumber.Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        cellNumber.Dpi = 254F
        cellNumber.Name = "cellNumber"
        cellNumber.StylePriority.UseBorders = False
        cellNumber.StylePriority.UseTextAlignment = False
        cellNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        cellNumber.Weight = 0.3758763719120508R
        ' 
        ' cellRefNo
        ' 
        cellRefNo.Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        cellRefNo.Dpi = 254F
        cellRefNo.Name = "cellRefNo"
        cellRefNo.StylePriority.UseBorders = False
        cellRefNo.StylePriority.UseTextAlignment = False
        cellRefNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        cellRefNo.Weight = 0.3268490190539572R
        ' 
        ' cellOwnerNo
        ' 
        cellOwnerNo.Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        cellOwnerNo.Dpi = 254F
        cellOwnerNo.Name = "cellOwnerNo"
        cellOwnerNo.StylePriority.UseBorders = False
        cellOwnerNo.StylePriority.UseTextAlignment = False
        cellOwnerNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        cellOwnerNo.Weight = 0.343191470006655R
        ' 
        ' cellUnit
        ' 
        cellUnit.Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        cellUnit.Dpi = 254F
        cellUnit.Name = "cellUnit"
        cellUnit.StylePriority.UseBorders = False
        cellUnit.StylePriority.UseTextAlignment = False
        cellUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        cellUnit.Weight = 0.3105065681012593R
        ' 
        ' cellQuantity
        ' 
        cellQuantity.Borders = DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        cellQuantity.Dpi = 254F
        cellQuantity.Name = "cellQuantity"
        cellQuantity.StylePriority.UseBorders = False
        cellQuantity.StylePriority.UseTextAlignment = False
        cellQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        cellQuantity.Weight = 0.3023353426249105R
        ' 
        ' XrTableRow15
        ' 
        XrTableRow15.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {cellItemNoBottom, cellRemarks})
        XrTableRow15.Dpi = 254F
        XrTableRow15.Name = "XrTableRow15"
        XrTableRow15.Weight = 1R
        ' 
        ' cellItemNoBottom
        ' 
        cellItemNoBottom.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right
        cellItemNoBottom.Dpi = 254F
        cellItemNoBottom.Name = "cellItemNoBottom"
        cellItemNoBottom.StylePriority.UseBorders = False
        cellItemNoBottom.Text = " "
        cellItemNoBottom.Weight = 0.14708205857428075R
        ' 
        ' cellRemarks
        ' 
        cellRemarks.Borders = DevExpress.XtraPrinting.BorderSide.Right
        cellRemarks.Dpi = 254F
        cellRemarks.Multiline = True
        cellRemarks.Name = "cellRemarks"
        cellRemarks.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254F)
        cellRemarks.StylePriority.UseBorders = False
        cellRemarks.StylePriority.UsePadding = False
        cellRemarks.Weight = 2.8517576912457767R
        ' 
        ' TopMargin
        ' 
        TopMargin.Dpi = 254F
        TopMargin.HeightF = 44.16668F
        TopMargin.Name = "TopMargin"
        TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254F)
        TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        ' 
        ' repRequisitionOrderItemsSub
        ' 
        Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Detail, TopMargin, BottomMargin})
        DisplayName = "A4"
        Dpi = 254F
        Font = New DevExpress.Drawing.DXFont("Arial", 9.75F)
        Margins = New DevExpress.Drawing.DXMargins(155F, 104F, 44F, 50F)
        PageHeight = 2970
        PageWidth = 2100
        PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        ShowPreviewMarginLines = False
        SnapGridSize = 31.75F
        Version = "20.1"
        CType(tabItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents tabItems As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow14 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellItemNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellDescription As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellRefNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellOwnerNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow15 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellItemNoBottom As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellRemarks As DevExpress.XtraReports.UI.XRTableCell
End Class
