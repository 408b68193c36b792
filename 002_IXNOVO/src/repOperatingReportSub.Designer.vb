<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class repOperatingReportSub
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.detlblTableHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.dettabHeaderMain = New DevExpress.XtraReports.UI.XRTable()
        Me.rowHeaderTitles = New DevExpress.XtraReports.UI.XRTableRow()
        Me.rowHeaderCargos = New DevExpress.XtraReports.UI.XRTableRow()
        Me.rowHeaderUnits = New DevExpress.XtraReports.UI.XRTableRow()
        CType(Me.dettabHeaderMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 0.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 0.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblTableHeader, Me.dettabHeaderMain})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 160.0!
        Me.Detail.Name = "Detail"
        '
        'detlblTableHeader
        '
        Me.detlblTableHeader.Dpi = 254.0!
        Me.detlblTableHeader.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblTableHeader.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.detlblTableHeader.Name = "detlblTableHeader"
        Me.detlblTableHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblTableHeader.SizeF = New System.Drawing.SizeF(2691.0!, 50.0!)
        Me.detlblTableHeader.StylePriority.UseFont = False
        Me.detlblTableHeader.Text = "Cargo"
        '
        'dettabHeaderMain
        '
        Me.dettabHeaderMain.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.dettabHeaderMain.Dpi = 254.0!
        Me.dettabHeaderMain.Font = New DevExpress.Drawing.DXFont("Arial", 7.0!)
        Me.dettabHeaderMain.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 55.0!)
        Me.dettabHeaderMain.Name = "dettabHeaderMain"
        Me.dettabHeaderMain.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.dettabHeaderMain.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.rowHeaderTitles, Me.rowHeaderCargos, Me.rowHeaderUnits})
        Me.dettabHeaderMain.SizeF = New System.Drawing.SizeF(2691.0!, 105.0!)
        Me.dettabHeaderMain.StylePriority.UseBorders = False
        Me.dettabHeaderMain.StylePriority.UseFont = False
        Me.dettabHeaderMain.StylePriority.UseTextAlignment = False
        Me.dettabHeaderMain.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'rowHeaderTitles
        '
        Me.rowHeaderTitles.Dpi = 254.0!
        Me.rowHeaderTitles.Name = "rowHeaderTitles"
        Me.rowHeaderTitles.Weight = 1.0R
        '
        'rowHeaderCargos
        '
        Me.rowHeaderCargos.Dpi = 254.0!
        Me.rowHeaderCargos.Name = "rowHeaderCargos"
        Me.rowHeaderCargos.Weight = 1.0R
        '
        'rowHeaderUnits
        '
        Me.rowHeaderUnits.Dpi = 254.0!
        Me.rowHeaderUnits.Name = "rowHeaderUnits"
        Me.rowHeaderUnits.Weight = 1.0R
        '
        'repOperatingReportSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 7.0!)
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(0.0!, 0.0!, 0.0!, 0.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.SnapGridSize = 25.0!
        Me.Version = "20.1"
        CType(Me.dettabHeaderMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents detlblTableHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents dettabHeaderMain As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents rowHeaderTitles As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents rowHeaderCargos As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents rowHeaderUnits As DevExpress.XtraReports.UI.XRTableRow
End Class
