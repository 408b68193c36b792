<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repTransfersSub
    Inherits DevExpress.XtraReports.UI.XtraReport

#Region " Designer generated code "

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabTransferItems = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.detabcellNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellFromDepartment = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellToDepartment = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.detabcellTransRemarks = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellRecQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellRecUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellName = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellToVessel = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellTransUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellTransQuantity = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellRecDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detabcellTransDate = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tabTransferItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabTransferItems})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 127.0!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'tabTransferItems
        '
        Me.tabTransferItems.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabTransferItems.Dpi = 254.0!
        Me.tabTransferItems.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabTransferItems.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabTransferItems.Name = "tabTransferItems"
        Me.tabTransferItems.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabTransferItems.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2})
        Me.tabTransferItems.SizeF = New System.Drawing.SizeF(1835.0!, 127.0!)
        Me.tabTransferItems.StylePriority.UseBorders = False
        Me.tabTransferItems.StylePriority.UseFont = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.detabcellNumber, Me.detabcellName, Me.detabcellFromDepartment, Me.detabcellToVessel, Me.detabcellToDepartment, Me.detabcellTransQuantity, Me.detabcellTransUnit, Me.detabcellTransDate})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'detabcellNumber
        '
        Me.detabcellNumber.Dpi = 254.0!
        Me.detabcellNumber.Multiline = True
        Me.detabcellNumber.Name = "detabcellNumber"
        Me.detabcellNumber.StylePriority.UseTextAlignment = False
        Me.detabcellNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detabcellNumber.Weight = 0.4250681032601754R
        '
        'detabcellFromDepartment
        '
        Me.detabcellFromDepartment.Dpi = 254.0!
        Me.detabcellFromDepartment.Multiline = True
        Me.detabcellFromDepartment.Name = "detabcellFromDepartment"
        Me.detabcellFromDepartment.StylePriority.UseTextAlignment = False
        Me.detabcellFromDepartment.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellFromDepartment.Weight = 0.32697548515465347R
        '
        'detabcellToDepartment
        '
        Me.detabcellToDepartment.Dpi = 254.0!
        Me.detabcellToDepartment.Multiline = True
        Me.detabcellToDepartment.Name = "detabcellToDepartment"
        Me.detabcellToDepartment.StylePriority.UseTextAlignment = False
        Me.detabcellToDepartment.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellToDepartment.Weight = 0.32697546852382064R
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.detabcellTransRemarks, Me.detabcellRecQuantity, Me.detabcellRecUnit, Me.detabcellRecDate})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'detabcellTransRemarks
        '
        Me.detabcellTransRemarks.Dpi = 254.0!
        Me.detabcellTransRemarks.Multiline = True
        Me.detabcellTransRemarks.Name = "detabcellTransRemarks"
        Me.detabcellTransRemarks.StylePriority.UseTextAlignment = False
        Me.detabcellTransRemarks.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detabcellTransRemarks.Weight = 2.166213199293256R
        '
        'detabcellRecQuantity
        '
        Me.detabcellRecQuantity.Dpi = 254.0!
        Me.detabcellRecQuantity.Multiline = True
        Me.detabcellRecQuantity.Name = "detabcellRecQuantity"
        Me.detabcellRecQuantity.StylePriority.UseTextAlignment = False
        Me.detabcellRecQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellRecQuantity.Weight = 0.2452310006040318R
        '
        'detabcellRecUnit
        '
        Me.detabcellRecUnit.Dpi = 254.0!
        Me.detabcellRecUnit.Multiline = True
        Me.detabcellRecUnit.Name = "detabcellRecUnit"
        Me.detabcellRecUnit.StylePriority.UseTextAlignment = False
        Me.detabcellRecUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellRecUnit.Weight = 0.2942781370407229R
        '
        'detabcellName
        '
        Me.detabcellName.Dpi = 254.0!
        Me.detabcellName.Multiline = True
        Me.detabcellName.Name = "detabcellName"
        Me.detabcellName.StylePriority.UseTextAlignment = False
        Me.detabcellName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detabcellName.Weight = 0.6784740978105841R
        '
        'detabcellToVessel
        '
        Me.detabcellToVessel.Dpi = 254.0!
        Me.detabcellToVessel.Multiline = True
        Me.detabcellToVessel.Name = "detabcellToVessel"
        Me.detabcellToVessel.StylePriority.UseTextAlignment = False
        Me.detabcellToVessel.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellToVessel.Weight = 0.4087193543644627R
        '
        'detabcellTransUnit
        '
        Me.detabcellTransUnit.Dpi = 254.0!
        Me.detabcellTransUnit.Multiline = True
        Me.detabcellTransUnit.Name = "detabcellTransUnit"
        Me.detabcellTransUnit.StylePriority.UseTextAlignment = False
        Me.detabcellTransUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellTransUnit.Weight = 0.294277920839897R
        '
        'detabcellTransQuantity
        '
        Me.detabcellTransQuantity.Dpi = 254.0!
        Me.detabcellTransQuantity.Multiline = True
        Me.detabcellTransQuantity.Name = "detabcellTransQuantity"
        Me.detabcellTransQuantity.StylePriority.UseTextAlignment = False
        Me.detabcellTransQuantity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellTransQuantity.Weight = 0.24523159931401142R
        '
        'detabcellRecDate
        '
        Me.detabcellRecDate.Dpi = 254.0!
        Me.detabcellRecDate.Multiline = True
        Me.detabcellRecDate.Name = "detabcellRecDate"
        Me.detabcellRecDate.StylePriority.UseTextAlignment = False
        Me.detabcellRecDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellRecDate.Weight = 0.2942776630619891R
        '
        'detabcellTransDate
        '
        Me.detabcellTransDate.Dpi = 254.0!
        Me.detabcellTransDate.Multiline = True
        Me.detabcellTransDate.Name = "detabcellTransDate"
        Me.detabcellTransDate.StylePriority.UseTextAlignment = False
        Me.detabcellTransDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.detabcellTransDate.Weight = 0.29427797073239526R
        '
        'repTransfersSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.SnapGridSize = 25.0!
        Me.Version = "21.2"
        CType(Me.tabTransferItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents tabTransferItems As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents detabcellNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellFromDepartment As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellToVessel As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellToDepartment As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellTransQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellTransUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellTransDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents detabcellTransRemarks As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellRecQuantity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellRecUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detabcellRecDate As DevExpress.XtraReports.UI.XRTableCell
#End Region

End Class
