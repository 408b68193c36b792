<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repMRVReportVoyagesSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable3 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow17 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellDepPortNameN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellDepPortEU = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellDepPortCodeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortDepDateN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortDepTimeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellArrPortNameN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellArrPortEU = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellArrPortCodeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortArrDateN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPortArrTimeN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellRelationN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHFOConsumptionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHFOCFN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHFOCO2EmissionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellMGOConsumptionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellMGOCFN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellMGOCO2EmissionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellDistanceN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellTimeAtSeaN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellCargoN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPassengersN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellCargoWorkN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPassengerWorkN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.tabcellHybridFOConsumptionN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHybridFOCFN = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellHybridFOCO2EmissionN = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable3})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTable3
        '
        Me.XrTable3.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable3.Dpi = 254.0!
        Me.XrTable3.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrTable3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrTable3.Name = "XrTable3"
        Me.XrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow17})
        Me.XrTable3.SizeF = New System.Drawing.SizeF(5630.0!, 63.5!)
        Me.XrTable3.StylePriority.UseBorders = False
        Me.XrTable3.StylePriority.UseFont = False
        Me.XrTable3.StylePriority.UseTextAlignment = False
        Me.XrTable3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow17
        '
        Me.XrTableRow17.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellDepPortNameN, Me.tabcellDepPortEU, Me.tabcellDepPortCodeN, Me.tabcellPortDepDateN, Me.tabcellPortDepTimeN, Me.tabcellArrPortNameN, Me.tabcellArrPortEU, Me.tabcellArrPortCodeN, Me.tabcellPortArrDateN, Me.tabcellPortArrTimeN, Me.tabcellRelationN, Me.tabcellHFOConsumptionN, Me.tabcellHFOCFN, Me.tabcellHFOCO2EmissionN, Me.tabcellHybridFOConsumptionN, Me.tabcellHybridFOCFN, Me.tabcellHybridFOCO2EmissionN, Me.tabcellMGOConsumptionN, Me.tabcellMGOCFN, Me.tabcellMGOCO2EmissionN, Me.tabcellDistanceN, Me.tabcellTimeAtSeaN, Me.tabcellCargoN, Me.tabcellPassengersN, Me.tabcellCargoWorkN, Me.tabcellPassengerWorkN})
        Me.XrTableRow17.Dpi = 254.0!
        Me.XrTableRow17.Name = "XrTableRow17"
        Me.XrTableRow17.Weight = 1.0R
        '
        'tabcellDepPortNameN
        '
        Me.tabcellDepPortNameN.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellDepPortNameN.Dpi = 254.0!
        Me.tabcellDepPortNameN.Name = "tabcellDepPortNameN"
        Me.tabcellDepPortNameN.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.tabcellDepPortNameN.StylePriority.UseBorders = False
        Me.tabcellDepPortNameN.StylePriority.UsePadding = False
        Me.tabcellDepPortNameN.StylePriority.UseTextAlignment = False
        Me.tabcellDepPortNameN.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellDepPortNameN.Weight = 0.20248668181027907R
        '
        'tabcellDepPortEU
        '
        Me.tabcellDepPortEU.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellDepPortEU.Dpi = 254.0!
        Me.tabcellDepPortEU.Name = "tabcellDepPortEU"
        Me.tabcellDepPortEU.StylePriority.UseBorders = False
        Me.tabcellDepPortEU.Weight = 0.02664298454920169R
        '
        'tabcellDepPortCodeN
        '
        Me.tabcellDepPortCodeN.Dpi = 254.0!
        Me.tabcellDepPortCodeN.Name = "tabcellDepPortCodeN"
        Me.tabcellDepPortCodeN.Weight = 0.0746003532980643R
        '
        'tabcellPortDepDateN
        '
        Me.tabcellPortDepDateN.Dpi = 254.0!
        Me.tabcellPortDepDateN.Name = "tabcellPortDepDateN"
        Me.tabcellPortDepDateN.Weight = 0.11190053048616212R
        '
        'tabcellPortDepTimeN
        '
        Me.tabcellPortDepTimeN.Dpi = 254.0!
        Me.tabcellPortDepTimeN.Name = "tabcellPortDepTimeN"
        Me.tabcellPortDepTimeN.Weight = 0.10657194028246113R
        '
        'tabcellArrPortNameN
        '
        Me.tabcellArrPortNameN.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellArrPortNameN.Dpi = 254.0!
        Me.tabcellArrPortNameN.Name = "tabcellArrPortNameN"
        Me.tabcellArrPortNameN.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.tabcellArrPortNameN.StylePriority.UseBorders = False
        Me.tabcellArrPortNameN.StylePriority.UsePadding = False
        Me.tabcellArrPortNameN.StylePriority.UseTextAlignment = False
        Me.tabcellArrPortNameN.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellArrPortNameN.Weight = 0.20248669404177327R
        '
        'tabcellArrPortEU
        '
        Me.tabcellArrPortEU.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellArrPortEU.Dpi = 254.0!
        Me.tabcellArrPortEU.Name = "tabcellArrPortEU"
        Me.tabcellArrPortEU.StylePriority.UseBorders = False
        Me.tabcellArrPortEU.Weight = 0.026642981526632192R
        '
        'tabcellArrPortCodeN
        '
        Me.tabcellArrPortCodeN.Dpi = 254.0!
        Me.tabcellArrPortCodeN.Name = "tabcellArrPortCodeN"
        Me.tabcellArrPortCodeN.Weight = 0.0746003502754948R
        '
        'tabcellPortArrDateN
        '
        Me.tabcellPortArrDateN.Dpi = 254.0!
        Me.tabcellPortArrDateN.Name = "tabcellPortArrDateN"
        Me.tabcellPortArrDateN.Weight = 0.11190053861695556R
        '
        'tabcellPortArrTimeN
        '
        Me.tabcellPortArrTimeN.Dpi = 254.0!
        Me.tabcellPortArrTimeN.Name = "tabcellPortArrTimeN"
        Me.tabcellPortArrTimeN.Weight = 0.10657193819680674R
        '
        'tabcellRelationN
        '
        Me.tabcellRelationN.Dpi = 254.0!
        Me.tabcellRelationN.Name = "tabcellRelationN"
        Me.tabcellRelationN.Weight = 0.15985790528016372R
        '
        'tabcellHFOConsumptionN
        '
        Me.tabcellHFOConsumptionN.Dpi = 254.0!
        Me.tabcellHFOConsumptionN.Name = "tabcellHFOConsumptionN"
        Me.tabcellHFOConsumptionN.Weight = 0.14387211236233502R
        '
        'tabcellHFOCFN
        '
        Me.tabcellHFOCFN.Dpi = 254.0!
        Me.tabcellHFOCFN.Name = "tabcellHFOCFN"
        Me.tabcellHFOCFN.Weight = 0.058614566946788155R
        '
        'tabcellHFOCO2EmissionN
        '
        Me.tabcellHFOCO2EmissionN.Dpi = 254.0!
        Me.tabcellHFOCO2EmissionN.Name = "tabcellHFOCO2EmissionN"
        Me.tabcellHFOCO2EmissionN.Weight = 0.1385435177442704R
        '
        'tabcellMGOConsumptionN
        '
        Me.tabcellMGOConsumptionN.Dpi = 254.0!
        Me.tabcellMGOConsumptionN.Name = "tabcellMGOConsumptionN"
        Me.tabcellMGOConsumptionN.Weight = 0.143872112362335R
        '
        'tabcellMGOCFN
        '
        Me.tabcellMGOCFN.Dpi = 254.0!
        Me.tabcellMGOCFN.Name = "tabcellMGOCFN"
        Me.tabcellMGOCFN.Weight = 0.05861456288139145R
        '
        'tabcellMGOCO2EmissionN
        '
        Me.tabcellMGOCO2EmissionN.Dpi = 254.0!
        Me.tabcellMGOCO2EmissionN.Name = "tabcellMGOCO2EmissionN"
        Me.tabcellMGOCO2EmissionN.Weight = 0.1385435145492542R
        '
        'tabcellDistanceN
        '
        Me.tabcellDistanceN.Dpi = 254.0!
        Me.tabcellDistanceN.Name = "tabcellDistanceN"
        Me.tabcellDistanceN.Weight = 0.11722913695144993R
        '
        'tabcellTimeAtSeaN
        '
        Me.tabcellTimeAtSeaN.Dpi = 254.0!
        Me.tabcellTimeAtSeaN.Name = "tabcellTimeAtSeaN"
        Me.tabcellTimeAtSeaN.Weight = 0.09058614423615076R
        '
        'tabcellCargoN
        '
        Me.tabcellCargoN.Dpi = 254.0!
        Me.tabcellCargoN.Name = "tabcellCargoN"
        Me.tabcellCargoN.Weight = 0.10657193517423719R
        '
        'tabcellPassengersN
        '
        Me.tabcellPassengersN.Dpi = 254.0!
        Me.tabcellPassengersN.Name = "tabcellPassengersN"
        Me.tabcellPassengersN.Weight = 0.14387211642773173R
        '
        'tabcellCargoWorkN
        '
        Me.tabcellCargoWorkN.Dpi = 254.0!
        Me.tabcellCargoWorkN.Name = "tabcellCargoWorkN"
        Me.tabcellCargoWorkN.Weight = 0.13321492382413966R
        '
        'tabcellPassengerWorkN
        '
        Me.tabcellPassengerWorkN.Dpi = 254.0!
        Me.tabcellPassengerWorkN.Name = "tabcellPassengerWorkN"
        Me.tabcellPassengerWorkN.Weight = 0.1811722619236586R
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
        Me.BottomMargin.HeightF = 43.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabcellHybridFOConsumptionN
        '
        Me.tabcellHybridFOConsumptionN.Dpi = 254.0!
        Me.tabcellHybridFOConsumptionN.Name = "tabcellHybridFOConsumptionN"
        Me.tabcellHybridFOConsumptionN.Weight = 0.14387211411192205R
        '
        'tabcellHybridFOCFN
        '
        Me.tabcellHybridFOCFN.Dpi = 254.0!
        Me.tabcellHybridFOCFN.Name = "tabcellHybridFOCFN"
        Me.tabcellHybridFOCFN.Weight = 0.05861456504885624R
        '
        'tabcellHybridFOCO2EmissionN
        '
        Me.tabcellHybridFOCO2EmissionN.Dpi = 254.0!
        Me.tabcellHybridFOCO2EmissionN.Name = "tabcellHybridFOCO2EmissionN"
        Me.tabcellHybridFOCO2EmissionN.Weight = 0.13854351709148502R
        '
        'repMRVReportVoyagesSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(53.0!, 77.0!, 66.0!, 43.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 5800
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow17 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellDepPortNameN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellDepPortEU As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellDepPortCodeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortDepDateN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortDepTimeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellArrPortNameN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellArrPortEU As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellArrPortCodeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortArrDateN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPortArrTimeN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellRelationN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHFOConsumptionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHFOCFN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHFOCO2EmissionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellMGOConsumptionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellMGOCFN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellMGOCO2EmissionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellDistanceN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellTimeAtSeaN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellCargoN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPassengersN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellCargoWorkN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPassengerWorkN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHybridFOConsumptionN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHybridFOCFN As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellHybridFOCO2EmissionN As DevExpress.XtraReports.UI.XRTableCell
End Class
