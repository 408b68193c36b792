<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class repTaskPrintoutRolesSub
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

    ' NOTA: Il codice che segue è richiesto da Progettazione report
    'Può essere modificato in Progettazione report.  
    'Non modificarlo mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabRoles = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.tabcellRole = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellStatus = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellIncharged = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellPosition = New DevExpress.XtraReports.UI.XRTableCell()
        Me.tabcellCompleted = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tabRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 163.0!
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
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabRoles})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'tabRoles
        '
        Me.tabRoles.Dpi = 254.0!
        Me.tabRoles.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabRoles.Name = "tabRoles"
        Me.tabRoles.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabRoles.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1})
        Me.tabRoles.SizeF = New System.Drawing.SizeF(1836.0!, 63.5!)
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.tabcellRole, Me.tabcellPosition, Me.tabcellStatus, Me.tabcellCompleted, Me.tabcellIncharged})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'tabcellRole
        '
        Me.tabcellRole.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellRole.Dpi = 254.0!
        Me.tabcellRole.Multiline = True
        Me.tabcellRole.Name = "tabcellRole"
        Me.tabcellRole.StylePriority.UseBorders = False
        Me.tabcellRole.StylePriority.UseTextAlignment = False
        Me.tabcellRole.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellRole.Weight = 0.44117647058823528R
        '
        'tabcellStatus
        '
        Me.tabcellStatus.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellStatus.Dpi = 254.0!
        Me.tabcellStatus.Multiline = True
        Me.tabcellStatus.Name = "tabcellStatus"
        Me.tabcellStatus.StylePriority.UseBorders = False
        Me.tabcellStatus.StylePriority.UseTextAlignment = False
        Me.tabcellStatus.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellStatus.Weight = 0.40849673202614378R
        '
        'tabcellIncharged
        '
        Me.tabcellIncharged.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellIncharged.Dpi = 254.0!
        Me.tabcellIncharged.Multiline = True
        Me.tabcellIncharged.Name = "tabcellIncharged"
        Me.tabcellIncharged.StylePriority.UseBorders = False
        Me.tabcellIncharged.StylePriority.UseTextAlignment = False
        Me.tabcellIncharged.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellIncharged.Weight = 1.0555555555555556R
        '
        'tabcellPosition
        '
        Me.tabcellPosition.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellPosition.Dpi = 254.0!
        Me.tabcellPosition.Multiline = True
        Me.tabcellPosition.Name = "tabcellPosition"
        Me.tabcellPosition.StylePriority.UseBorders = False
        Me.tabcellPosition.StylePriority.UseTextAlignment = False
        Me.tabcellPosition.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.tabcellPosition.Weight = 0.73529411764705888R
        '
        'tabcellCompleted
        '
        Me.tabcellCompleted.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabcellCompleted.Dpi = 254.0!
        Me.tabcellCompleted.Multiline = True
        Me.tabcellCompleted.Name = "tabcellCompleted"
        Me.tabcellCompleted.StylePriority.UseBorders = False
        Me.tabcellCompleted.StylePriority.UseTextAlignment = False
        Me.tabcellCompleted.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.tabcellCompleted.Weight = 0.35947712418300652R
        '
        'repTaskPrintoutRolesSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 163.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.SnapGridSize = 25.0!
        Me.Version = "20.1"
        CType(Me.tabRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents tabRoles As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents tabcellRole As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellPosition As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellStatus As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellCompleted As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents tabcellIncharged As DevExpress.XtraReports.UI.XRTableCell
End Class
