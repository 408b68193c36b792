<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repReminderPrintoutTaskSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabTasks = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellTaskNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellTaskDueDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellTaskTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellTaskIncharged = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.tabTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabTasks})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 63.5!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabTasks
        '
        Me.tabTasks.Dpi = 254.0!
        Me.tabTasks.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabTasks.Name = "tabTasks"
        Me.tabTasks.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3})
        Me.tabTasks.SizeF = New System.Drawing.SizeF(1840.0!, 63.5!)
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellTaskNumber, Me.cellTaskDueDate, Me.cellTaskTitle, Me.cellTaskIncharged})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'cellTaskNumber
        '
        Me.cellTaskNumber.BackColor = System.Drawing.Color.Transparent
        Me.cellTaskNumber.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.cellTaskNumber.Dpi = 254.0!
        Me.cellTaskNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellTaskNumber.Name = "cellTaskNumber"
        Me.cellTaskNumber.StylePriority.UseBackColor = False
        Me.cellTaskNumber.StylePriority.UseBorders = False
        Me.cellTaskNumber.StylePriority.UseFont = False
        Me.cellTaskNumber.StylePriority.UseTextAlignment = False
        Me.cellTaskNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellTaskNumber.Weight = 0.48992858351785357R
        '
        'cellTaskDueDate
        '
        Me.cellTaskDueDate.BackColor = System.Drawing.Color.Transparent
        Me.cellTaskDueDate.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.cellTaskDueDate.Dpi = 254.0!
        Me.cellTaskDueDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellTaskDueDate.Name = "cellTaskDueDate"
        Me.cellTaskDueDate.StylePriority.UseBackColor = False
        Me.cellTaskDueDate.StylePriority.UseBorders = False
        Me.cellTaskDueDate.StylePriority.UseFont = False
        Me.cellTaskDueDate.StylePriority.UseTextAlignment = False
        Me.cellTaskDueDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellTaskDueDate.Weight = 0.3266190599628518R
        '
        'cellTaskTitle
        '
        Me.cellTaskTitle.BackColor = System.Drawing.Color.Transparent
        Me.cellTaskTitle.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.cellTaskTitle.Dpi = 254.0!
        Me.cellTaskTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellTaskTitle.Name = "cellTaskTitle"
        Me.cellTaskTitle.StylePriority.UseBackColor = False
        Me.cellTaskTitle.StylePriority.UseBorders = False
        Me.cellTaskTitle.StylePriority.UseFont = False
        Me.cellTaskTitle.StylePriority.UseTextAlignment = False
        Me.cellTaskTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Me.cellTaskTitle.Weight = 1.7147501030676167R
        '
        'cellTaskIncharged
        '
        Me.cellTaskIncharged.BackColor = System.Drawing.Color.Transparent
        Me.cellTaskIncharged.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.cellTaskIncharged.Dpi = 254.0!
        Me.cellTaskIncharged.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellTaskIncharged.Name = "cellTaskIncharged"
        Me.cellTaskIncharged.StylePriority.UseBackColor = False
        Me.cellTaskIncharged.StylePriority.UseBorders = False
        Me.cellTaskIncharged.StylePriority.UseFont = False
        Me.cellTaskIncharged.StylePriority.UseTextAlignment = False
        Me.cellTaskIncharged.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellTaskIncharged.Weight = 0.4735975926815R
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 86.50001!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repReminderPrintoutTaskSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 87.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabTasks As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellTaskNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellTaskDueDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellTaskTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellTaskIncharged As DevExpress.XtraReports.UI.XRTableCell
End Class
