<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repEngineReportDetail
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
        Dim ShapeRectangle1 As DevExpress.XtraPrinting.Shape.ShapeRectangle = New DevExpress.XtraPrinting.Shape.ShapeRectangle()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.shpBar = New DevExpress.XtraReports.UI.XRShape()
        Me.lblActualRunHours = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblNo = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblRemainRunHours = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblLastReport = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.BackColor = System.Drawing.Color.Transparent
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.shpBar, Me.lblActualRunHours, Me.lblNo, Me.lblRemainRunHours, Me.lblLastReport})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 213.0!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.StylePriority.UseBackColor = False
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'shpBar
        '
        Me.shpBar.BackColor = System.Drawing.Color.Transparent
        Me.shpBar.BorderColor = System.Drawing.Color.Silver
        Me.shpBar.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.Solid
        Me.shpBar.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.shpBar.BorderWidth = 5.0!
        Me.shpBar.Dpi = 254.0!
        Me.shpBar.FillColor = System.Drawing.Color.Empty
        Me.shpBar.ForeColor = System.Drawing.Color.Empty
        Me.shpBar.LineWidth = 0
        Me.shpBar.LocationFloat = New DevExpress.Utils.PointFloat(236.8601!, 0.0!)
        Me.shpBar.Name = "shpBar"
        Me.shpBar.Shape = ShapeRectangle1
        Me.shpBar.SizeF = New System.Drawing.SizeF(16.0!, 212.0!)
        Me.shpBar.Stretch = True
        Me.shpBar.StylePriority.UseBackColor = False
        Me.shpBar.StylePriority.UseBorderColor = False
        Me.shpBar.StylePriority.UseBorderDashStyle = False
        Me.shpBar.StylePriority.UseBorders = False
        Me.shpBar.StylePriority.UseBorderWidth = False
        Me.shpBar.StylePriority.UseForeColor = False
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
        Me.lblActualRunHours.SizeF = New System.Drawing.SizeF(236.8601!, 48.26002!)
        Me.lblActualRunHours.StylePriority.UseBorders = False
        Me.lblActualRunHours.StylePriority.UseFont = False
        Me.lblActualRunHours.StylePriority.UsePadding = False
        Me.lblActualRunHours.StylePriority.UseTextAlignment = False
        Me.lblActualRunHours.Text = "Actual run hours"
        Me.lblActualRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'lblNo
        '
        Me.lblNo.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.lblNo.CanGrow = False
        Me.lblNo.Dpi = 254.0!
        Me.lblNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNo.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.lblNo.SizeF = New System.Drawing.SizeF(236.8601!, 40.64!)
        Me.lblNo.StylePriority.UseBorders = False
        Me.lblNo.StylePriority.UseFont = False
        Me.lblNo.StylePriority.UsePadding = False
        Me.lblNo.StylePriority.UseTextAlignment = False
        Me.lblNo.Text = "No"
        Me.lblNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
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
        Me.lblRemainRunHours.SizeF = New System.Drawing.SizeF(236.8601!, 48.25998!)
        Me.lblRemainRunHours.StylePriority.UseBorders = False
        Me.lblRemainRunHours.StylePriority.UseFont = False
        Me.lblRemainRunHours.StylePriority.UsePadding = False
        Me.lblRemainRunHours.StylePriority.UseTextAlignment = False
        Me.lblRemainRunHours.Text = "Remain run hours"
        Me.lblRemainRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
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
        Me.lblLastReport.SizeF = New System.Drawing.SizeF(236.8601!, 75.03584!)
        Me.lblLastReport.StylePriority.UseBorders = False
        Me.lblLastReport.StylePriority.UseFont = False
        Me.lblLastReport.StylePriority.UsePadding = False
        Me.lblLastReport.StylePriority.UseTextAlignment = False
        Me.lblLastReport.Text = "Last report date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with run hours"
        Me.lblLastReport.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 254.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 254.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repEngineReportDetail
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Margins = New System.Drawing.Printing.Margins(254, 1591, 254, 254)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents lblActualRunHours As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblRemainRunHours As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblLastReport As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents shpBar As DevExpress.XtraReports.UI.XRShape
End Class
