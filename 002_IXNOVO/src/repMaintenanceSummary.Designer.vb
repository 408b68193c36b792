<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repMaintenanceSummary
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
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.headlblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.headlblPeriod = New DevExpress.XtraReports.UI.XRLabel()
        Me.tabOverdue = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabQuantities = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        CType(Me.tabOverdue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabQuantities, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BottomMargin.HeightF = 136.71!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblTitle, Me.headlblVesselName, Me.headlblPeriod, Me.tabOverdue, Me.tabQuantities})
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 340.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'headlblTitle
        '
        Me.headlblTitle.Dpi = 254.0!
        Me.headlblTitle.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.headlblTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.headlblTitle.Name = "headlblTitle"
        Me.headlblTitle.SizeF = New System.Drawing.SizeF(1200.0!, 70.0!)
        Me.headlblTitle.Text = "MAINTENANCE SUMMARY"
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1200.0!, 0.0!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(655.0!, 70.0!)
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'headlblPeriod
        '
        Me.headlblPeriod.Dpi = 254.0!
        Me.headlblPeriod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.headlblPeriod.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 80.0!)
        Me.headlblPeriod.Name = "headlblPeriod"
        Me.headlblPeriod.SizeF = New System.Drawing.SizeF(1855.0!, 50.0!)
        '
        'tabOverdue
        '
        Me.tabOverdue.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.tabOverdue.Dpi = 254.0!
        Me.tabOverdue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.tabOverdue.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 150.0!)
        Me.tabOverdue.Name = "tabOverdue"
        Me.tabOverdue.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tabOverdue.SizeF = New System.Drawing.SizeF(1855.0!, 63.5!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.BackColor = System.Drawing.Color.Gainsboro
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "OVERDUE JOBS"
        Me.XrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell1.Weight = 1455.0R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "Quantity"
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell2.Weight = 400.0R
        '
        'tabQuantities
        '
        Me.tabQuantities.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.tabQuantities.Dpi = 254.0!
        Me.tabQuantities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.tabQuantities.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 250.0!)
        Me.tabQuantities.Name = "tabQuantities"
        Me.tabQuantities.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.tabQuantities.SizeF = New System.Drawing.SizeF(1855.0!, 63.5!)
        '
        'XrTableRow2
        '
        Me.XrTableRow2.BackColor = System.Drawing.Color.Gainsboro
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell3, Me.XrTableCell4})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "QUANTITIES"
        Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell3.Weight = 1455.0R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Text = "Quantity"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell4.Weight = 400.0R
        '
        'Detail
        '
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 0.0!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.fotlblCreatedBy, Me.XrPageInfo1})
        Me.PageFooter.Dpi = 254.0!
        Me.PageFooter.HeightF = 80.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'fotlblCreatedBy
        '
        Me.fotlblCreatedBy.Dpi = 254.0!
        Me.fotlblCreatedBy.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.fotlblCreatedBy.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 20.0!)
        Me.fotlblCreatedBy.Name = "fotlblCreatedBy"
        Me.fotlblCreatedBy.SizeF = New System.Drawing.SizeF(1000.0!, 47.62!)
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 254.0!
        Me.XrPageInfo1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1515.0!, 20.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(340.0!, 47.62!)
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'repMaintenanceSummary
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.Detail, Me.PageFooter})
        Me.Dpi = 254.0!
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 89.0!, 150.0!, 136.71!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        CType(Me.tabOverdue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabQuantities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents headlblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblPeriod As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tabOverdue As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabQuantities As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents fotlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
End Class
