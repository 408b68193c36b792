<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repRequisitionOrderDeliveryReportPrintout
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
        Me.tabHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.tabItemsHeader = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.subReportItems = New DevExpress.XtraReports.UI.XRSubreport()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.foottabRemarks = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.foottabcellRemarks = New DevExpress.XtraReports.UI.XRTableCell()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        CType(Me.tabHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabItemsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.foottabRemarks, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BottomMargin.HeightF = 143.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblTitle, Me.headlblVesselName, Me.tabHeader, Me.tabItemsHeader})
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 300.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'headlblTitle
        '
        Me.headlblTitle.Dpi = 254.0!
        Me.headlblTitle.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.headlblTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.headlblTitle.Name = "headlblTitle"
        Me.headlblTitle.SizeF = New System.Drawing.SizeF(1000.0!, 70.0!)
        Me.headlblTitle.Text = "REQUISITION ORDER DELIVERY REPORT"
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1000.0!, 0.0!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(840.0!, 70.0!)
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'tabHeader
        '
        Me.tabHeader.Dpi = 254.0!
        Me.tabHeader.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.tabHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 90.0!)
        Me.tabHeader.Name = "tabHeader"
        Me.tabHeader.SizeF = New System.Drawing.SizeF(1840.0!, 100.0!)
        '
        'tabItemsHeader
        '
        Me.tabItemsHeader.BackColor = System.Drawing.Color.Gainsboro
        Me.tabItemsHeader.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.tabItemsHeader.Dpi = 254.0!
        Me.tabItemsHeader.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabItemsHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 236.5!)
        Me.tabItemsHeader.Name = "tabItemsHeader"
        Me.tabItemsHeader.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tabItemsHeader.SizeF = New System.Drawing.SizeF(1840.0!, 63.5!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell4, Me.XrTableCell5, Me.XrTableCell6, Me.XrTableCell7})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "Item"
        Me.XrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell1.Weight = 90.0R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "Consumable/Part description"
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell2.Weight = 730.0R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "Number"
        Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell3.Weight = 230.0R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Text = "Unit"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell4.Weight = 160.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Quantity"
        Me.XrTableCell5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell5.Weight = 170.0R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 254.0!
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Text = "Date"
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell6.Weight = 170.0R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Dpi = 254.0!
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "Invoice"
        Me.XrTableCell7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell7.Weight = 290.0R
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.subReportItems})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 130.0!
        Me.Detail.Name = "Detail"
        '
        'subReportItems
        '
        Me.subReportItems.Dpi = 254.0!
        Me.subReportItems.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.subReportItems.Name = "subReportItems"
        Me.subReportItems.SizeF = New System.Drawing.SizeF(1840.0!, 127.0!)
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.foottabRemarks})
        Me.ReportFooter.Dpi = 254.0!
        Me.ReportFooter.HeightF = 100.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'foottabRemarks
        '
        Me.foottabRemarks.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.foottabRemarks.Dpi = 254.0!
        Me.foottabRemarks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.foottabRemarks.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 25.0!)
        Me.foottabRemarks.Name = "foottabRemarks"
        Me.foottabRemarks.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.foottabRemarks.SizeF = New System.Drawing.SizeF(1840.0!, 63.5!)
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell8, Me.foottabcellRemarks})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Dpi = 254.0!
        Me.XrTableCell8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Text = "Remarks:"
        Me.XrTableCell8.Weight = 500.0R
        '
        'foottabcellRemarks
        '
        Me.foottabcellRemarks.Dpi = 254.0!
        Me.foottabcellRemarks.Multiline = True
        Me.foottabcellRemarks.Name = "foottabcellRemarks"
        Me.foottabcellRemarks.Weight = 1340.0R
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
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1500.0!, 20.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(340.0!, 47.62!)
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'repRequisitionOrderDeliveryReportPrintout
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.Detail, Me.ReportFooter, Me.PageFooter})
        Me.Dpi = 254.0!
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 143.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        CType(Me.tabHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabItemsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.foottabRemarks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents headlblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents tabHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents tabItemsHeader As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents subReportItems As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents foottabRemarks As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents foottabcellRemarks As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents fotlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
End Class
