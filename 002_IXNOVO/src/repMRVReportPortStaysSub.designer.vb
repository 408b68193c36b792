<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repMRVReportPortStaysSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Visual Studio Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Visual Studio Report Designer
    'It can be modified using the Visual Studio Report Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow14 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellPortNameN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellEU = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortCodeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortArrDateN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortArrTimeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortDepDateN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortDepTimeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHFOConsumptionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHFOCFN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHFOCO2EmissionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHybridFOConsumptionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHybridFOCFN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHybridFOCO2EmissionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellMGOConsumptionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellMGOCFN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellMGOCO2EmissionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable2})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTable2
        '
        Me.XrTable2.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable2.Dpi = 254.0!
        Me.XrTable2.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow14})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(3310.0!, 63.5!)
        Me.XrTable2.StylePriority.UseBorders = False
        Me.XrTable2.StylePriority.UseFont = False
        Me.XrTable2.StylePriority.UseTextAlignment = False
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow14
        '
        Me.XrTableRow14.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellPortNameN, Me.tabcellEU, Me.tabcellPortCodeN, Me.tabcellPortArrDateN, Me.tabcellPortArrTimeN, Me.tabcellPortDepDateN, Me.tabcellPortDepTimeN, Me.tabcellHFOConsumptionN, Me.tabcellHFOCFN, Me.tabcellHFOCO2EmissionN, Me.tabcellHybridFOConsumptionN, Me.tabcellHybridFOCFN, Me.tabcellHybridFOCO2EmissionN, Me.tabcellMGOConsumptionN, Me.tabcellMGOCFN, Me.tabcellMGOCO2EmissionN})
        Me.XrTableRow14.Dpi = 254.0!
        Me.XrTableRow14.Name = "XrTableRow14"
        Me.XrTableRow14.Weight = 1.0R
        '
        'tabcellPortNameN
        '
        Me.tabcellPortNameN.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPortNameN.Dpi = 254.0!
        Me.tabcellPortNameN.Name = "tabcellPortNameN"
        Me.tabcellPortNameN.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.tabcellPortNameN.StylePriority.UseBorders = False
        Me.tabcellPortNameN.StylePriority.UsePadding = False
        Me.tabcellPortNameN.StylePriority.UseTextAlignment = False
        Me.tabcellPortNameN.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellPortNameN.Weight = 0.28121621344867237R
        '
        'tabcellEU
        '
        Me.tabcellEU.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellEU.Dpi = 254.0!
        Me.tabcellEU.Name = "tabcellEU"
        Me.tabcellEU.StylePriority.UseBorders = False
        Me.tabcellEU.Weight = 0.0370021363201293R
        '
        'tabcellPortCodeN
        '
        Me.tabcellPortCodeN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPortCodeN.Dpi = 254.0!
        Me.tabcellPortCodeN.Name = "tabcellPortCodeN"
        Me.tabcellPortCodeN.StylePriority.UseBorders = False
        Me.tabcellPortCodeN.Weight = 0.10360598169636207R
        '
        'tabcellPortArrDateN
        '
        Me.tabcellPortArrDateN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPortArrDateN.Dpi = 254.0!
        Me.tabcellPortArrDateN.Name = "tabcellPortArrDateN"
        Me.tabcellPortArrDateN.StylePriority.UseBorders = False
        Me.tabcellPortArrDateN.Weight = 0.15540897254454308R
        '
        'tabcellPortArrTimeN
        '
        Me.tabcellPortArrTimeN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPortArrTimeN.Dpi = 254.0!
        Me.tabcellPortArrTimeN.Name = "tabcellPortArrTimeN"
        Me.tabcellPortArrTimeN.StylePriority.UseBorders = False
        Me.tabcellPortArrTimeN.Weight = 0.1480085452805172R
        '
        'tabcellPortDepDateN
        '
        Me.tabcellPortDepDateN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPortDepDateN.Dpi = 254.0!
        Me.tabcellPortDepDateN.Name = "tabcellPortDepDateN"
        Me.tabcellPortDepDateN.StylePriority.UseBorders = False
        Me.tabcellPortDepDateN.Weight = 0.15540897254454308R
        '
        'tabcellPortDepTimeN
        '
        Me.tabcellPortDepTimeN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPortDepTimeN.Dpi = 254.0!
        Me.tabcellPortDepTimeN.Name = "tabcellPortDepTimeN"
        Me.tabcellPortDepTimeN.StylePriority.UseBorders = False
        Me.tabcellPortDepTimeN.Weight = 0.14800854528051716R
        '
        'tabcellHFOConsumptionN
        '
        Me.tabcellHFOConsumptionN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellHFOConsumptionN.Dpi = 254.0!
        Me.tabcellHFOConsumptionN.Name = "tabcellHFOConsumptionN"
        Me.tabcellHFOConsumptionN.StylePriority.UseBorders = False
        Me.tabcellHFOConsumptionN.Weight = 0.19981151354438786R
        '
        'tabcellHFOCFN
        '
        Me.tabcellHFOCFN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellHFOCFN.Dpi = 254.0!
        Me.tabcellHFOCFN.Name = "tabcellHFOCFN"
        Me.tabcellHFOCFN.StylePriority.UseBorders = False
        Me.tabcellHFOCFN.Weight = 0.08140467731997403R
        '
        'tabcellHFOCO2EmissionN
        '
        Me.tabcellHFOCO2EmissionN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellHFOCO2EmissionN.Dpi = 254.0!
        Me.tabcellHFOCO2EmissionN.Name = "tabcellHFOCO2EmissionN"
        Me.tabcellHFOCO2EmissionN.StylePriority.UseBorders = False
        Me.tabcellHFOCO2EmissionN.Weight = 0.19241108078230884R
        '
        'tabcellHybridFOConsumptionN
        '
        Me.tabcellHybridFOConsumptionN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellHybridFOConsumptionN.Dpi = 254.0!
        Me.tabcellHybridFOConsumptionN.Name = "tabcellHybridFOConsumptionN"
        Me.tabcellHybridFOConsumptionN.StylePriority.UseBorders = False
        Me.tabcellHybridFOConsumptionN.Weight = 0.1998115161665363R
        '
        'tabcellHybridFOCFN
        '
        Me.tabcellHybridFOCFN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellHybridFOCFN.Dpi = 254.0!
        Me.tabcellHybridFOCFN.Name = "tabcellHybridFOCFN"
        Me.tabcellHybridFOCFN.StylePriority.UseBorders = False
        Me.tabcellHybridFOCFN.Weight = 0.08140469098052136R
        '
        'tabcellHybridFOCO2EmissionN
        '
        Me.tabcellHybridFOCO2EmissionN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellHybridFOCO2EmissionN.Dpi = 254.0!
        Me.tabcellHybridFOCO2EmissionN.Name = "tabcellHybridFOCO2EmissionN"
        Me.tabcellHybridFOCO2EmissionN.StylePriority.UseBorders = False
        Me.tabcellHybridFOCO2EmissionN.Weight = 0.19241109359700187R
        '
        'tabcellMGOConsumptionN
        '
        Me.tabcellMGOConsumptionN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellMGOConsumptionN.Dpi = 254.0!
        Me.tabcellMGOConsumptionN.Name = "tabcellMGOConsumptionN"
        Me.tabcellMGOConsumptionN.StylePriority.UseBorders = False
        Me.tabcellMGOConsumptionN.Weight = 0.19981152483654302R
        '
        'tabcellMGOCFN
        '
        Me.tabcellMGOCFN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellMGOCFN.Dpi = 254.0!
        Me.tabcellMGOCFN.Name = "tabcellMGOCFN"
        Me.tabcellMGOCFN.StylePriority.UseBorders = False
        Me.tabcellMGOCFN.Weight = 0.08140469425820694R
        '
        'tabcellMGOCO2EmissionN
        '
        Me.tabcellMGOCO2EmissionN.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellMGOCO2EmissionN.Dpi = 254.0!
        Me.tabcellMGOCO2EmissionN.Name = "tabcellMGOCO2EmissionN"
        Me.tabcellMGOCO2EmissionN.StylePriority.UseBorders = False
        Me.tabcellMGOCO2EmissionN.Weight = 0.19241112580290531R
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 66.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 37.70829!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repMRVReportPortStaysSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(119.0!, 76.0!, 66.0!, 38.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 4200
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A3
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow14 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellPortNameN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellEU As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortCodeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortArrDateN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortArrTimeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortDepDateN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortDepTimeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHFOConsumptionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHFOCFN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHFOCO2EmissionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellMGOConsumptionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellMGOCFN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellMGOCO2EmissionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHybridFOConsumptionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHybridFOCFN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHybridFOCO2EmissionN As DevExpress.XtraReports.UI.XRTableCell
End Class
