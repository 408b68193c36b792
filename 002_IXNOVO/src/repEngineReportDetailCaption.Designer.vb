<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repEngineReportDetailCaption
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
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.lblCaption = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLastReport = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblActualRunHours = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblRemainRunHours = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCaption, Me.lblLastReport, Me.lblActualRunHours, Me.lblRemainRunHours})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 213.0!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'lblCaption
        '
        Me.lblCaption.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.lblCaption.CanGrow = False
        Me.lblCaption.Dpi = 254.0!
        Me.lblCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCaption.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.lblCaption.SizeF = New System.Drawing.SizeF(276.0!, 40.64!)
        Me.lblCaption.Text = "Caption"
        Me.lblCaption.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'lblLastReport
        '
        Me.lblLastReport.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblLastReport.CanGrow = False
        Me.lblLastReport.Dpi = 254.0!
        Me.lblLastReport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLastReport.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 40.64001!)
        Me.lblLastReport.Multiline = True
        Me.lblLastReport.Name = "lblLastReport"
        Me.lblLastReport.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.lblLastReport.SizeF = New System.Drawing.SizeF(276.0!, 75.03584!)
        Me.lblLastReport.Text = "Last report date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with run hours"
        Me.lblLastReport.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblActualRunHours
        '
        Me.lblActualRunHours.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblActualRunHours.CanGrow = False
        Me.lblActualRunHours.Dpi = 254.0!
        Me.lblActualRunHours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblActualRunHours.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 115.6759!)
        Me.lblActualRunHours.Name = "lblActualRunHours"
        Me.lblActualRunHours.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.lblActualRunHours.SizeF = New System.Drawing.SizeF(276.0!, 48.26002!)
        Me.lblActualRunHours.Text = "Actual run hours"
        Me.lblActualRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblRemainRunHours
        '
        Me.lblRemainRunHours.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblRemainRunHours.CanGrow = False
        Me.lblRemainRunHours.Dpi = 254.0!
        Me.lblRemainRunHours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRemainRunHours.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 163.9359!)
        Me.lblRemainRunHours.Name = "lblRemainRunHours"
        Me.lblRemainRunHours.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.lblRemainRunHours.SizeF = New System.Drawing.SizeF(276.0!, 48.25998!)
        Me.lblRemainRunHours.Text = "Remain run hours"
        Me.lblRemainRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 254.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 254.0!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'repEngineReportDetailCaption
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Margins = New DevExpress.Drawing.DXMargins(254.0!, 1570.0!, 254.0!, 254.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.SnapGridSize = 31.75!
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents lblCaption As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblLastReport As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblActualRunHours As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblRemainRunHours As DevExpress.XtraReports.UI.XRLabel
End Class
