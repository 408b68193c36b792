<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repLogMRVEvents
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

    ' NOTE: The following procedure is required by the Report Designer
    ' It can be modified using the Report Designer.
    ' Do not modify it using the Code Editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.dettabLogMRVEvents1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.dettabcellHeader = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.dettabLogMRVEvents2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.dettabCell201 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.dettabLogMRVEvents3 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.dettabCell401 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.dettabLogMRVEvents4 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.dettabCell601 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.dettabLogMRVEvents5 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.dettabCell801 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.dettabLogMRVEvents6 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.dettabCell1001 = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.dettabLogMRVEvents1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dettabLogMRVEvents2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dettabLogMRVEvents3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dettabLogMRVEvents4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dettabLogMRVEvents5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dettabLogMRVEvents6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.dettabLogMRVEvents6, Me.dettabLogMRVEvents5, Me.dettabLogMRVEvents4, Me.dettabLogMRVEvents3, Me.dettabLogMRVEvents2, Me.dettabLogMRVEvents1})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 381.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'dettabLogMRVEvents1
        '
        Me.dettabLogMRVEvents1.Dpi = 254.0!
        Me.dettabLogMRVEvents1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.dettabLogMRVEvents1.Name = "dettabLogMRVEvents1"
        Me.dettabLogMRVEvents1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.dettabLogMRVEvents1.SizeF = New System.Drawing.SizeF(3946.0!, 63.5!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabcellHeader})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'dettabcellHeader
        '
        Me.dettabcellHeader.Dpi = 254.0!
        Me.dettabcellHeader.Name = "dettabcellHeader"
        Me.dettabcellHeader.Weight = 3.0R
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 127.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 127.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'dettabLogMRVEvents2
        '
        Me.dettabLogMRVEvents2.Dpi = 254.0!
        Me.dettabLogMRVEvents2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 63.5!)
        Me.dettabLogMRVEvents2.Name = "dettabLogMRVEvents2"
        Me.dettabLogMRVEvents2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2})
        Me.dettabLogMRVEvents2.SizeF = New System.Drawing.SizeF(3946.0!, 63.5!)
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabCell201})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'dettabCell201
        '
        Me.dettabCell201.Dpi = 254.0!
        Me.dettabCell201.Name = "dettabCell201"
        Me.dettabCell201.Weight = 3.0R
        '
        'dettabLogMRVEvents3
        '
        Me.dettabLogMRVEvents3.Dpi = 254.0!
        Me.dettabLogMRVEvents3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 127.0!)
        Me.dettabLogMRVEvents3.Name = "dettabLogMRVEvents3"
        Me.dettabLogMRVEvents3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.dettabLogMRVEvents3.SizeF = New System.Drawing.SizeF(3946.0!, 63.5!)
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabCell401})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'dettabCell401
        '
        Me.dettabCell401.Dpi = 254.0!
        Me.dettabCell401.Name = "dettabCell401"
        Me.dettabCell401.Weight = 3.0R
        '
        'dettabLogMRVEvents4
        '
        Me.dettabLogMRVEvents4.Dpi = 254.0!
        Me.dettabLogMRVEvents4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 190.5!)
        Me.dettabLogMRVEvents4.Name = "dettabLogMRVEvents4"
        Me.dettabLogMRVEvents4.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow4})
        Me.dettabLogMRVEvents4.SizeF = New System.Drawing.SizeF(3946.0!, 63.5!)
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabCell601})
        Me.XrTableRow4.Dpi = 254.0!
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.0R
        '
        'dettabCell601
        '
        Me.dettabCell601.Dpi = 254.0!
        Me.dettabCell601.Name = "dettabCell601"
        Me.dettabCell601.Weight = 3.0R
        '
        'dettabLogMRVEvents5
        '
        Me.dettabLogMRVEvents5.Dpi = 254.0!
        Me.dettabLogMRVEvents5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 254.0!)
        Me.dettabLogMRVEvents5.Name = "dettabLogMRVEvents5"
        Me.dettabLogMRVEvents5.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow5})
        Me.dettabLogMRVEvents5.SizeF = New System.Drawing.SizeF(3946.0!, 63.5!)
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabCell801})
        Me.XrTableRow5.Dpi = 254.0!
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 1.0R
        '
        'dettabCell801
        '
        Me.dettabCell801.Dpi = 254.0!
        Me.dettabCell801.Name = "dettabCell801"
        Me.dettabCell801.Weight = 3.0R
        '
        'dettabLogMRVEvents6
        '
        Me.dettabLogMRVEvents6.Dpi = 254.0!
        Me.dettabLogMRVEvents6.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 317.5!)
        Me.dettabLogMRVEvents6.Name = "dettabLogMRVEvents6"
        Me.dettabLogMRVEvents6.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow6})
        Me.dettabLogMRVEvents6.SizeF = New System.Drawing.SizeF(3946.0!, 63.5!)
        '
        'XrTableRow6
        '
        Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.dettabCell1001})
        Me.XrTableRow6.Dpi = 254.0!
        Me.XrTableRow6.Name = "XrTableRow6"
        Me.XrTableRow6.Weight = 1.0R
        '
        'dettabCell1001
        '
        Me.dettabCell1001.Dpi = 254.0!
        Me.dettabCell1001.Name = "dettabCell1001"
        Me.dettabCell1001.Weight = 3.0R
        '
        'repLogMRVEvents
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(127.0!, 127.0!, 127.0!, 127.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 4200
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A3
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.dettabLogMRVEvents1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dettabLogMRVEvents2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dettabLogMRVEvents3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dettabLogMRVEvents4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dettabLogMRVEvents5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dettabLogMRVEvents6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents dettabLogMRVEvents1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabcellHeader As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabLogMRVEvents4 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabCell601 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabLogMRVEvents3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabCell401 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabLogMRVEvents2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabCell201 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabLogMRVEvents6 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow6 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabCell1001 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents dettabLogMRVEvents5 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents dettabCell801 As DevExpress.XtraReports.UI.XRTableCell
End Class
