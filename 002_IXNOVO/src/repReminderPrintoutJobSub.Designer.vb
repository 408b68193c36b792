<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repReminderPrintoutJobSub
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repReminderPrintoutJobSub))
        Dim XrWatermark1 As DevExpress.XtraReports.UI.XRWatermark = New DevExpress.XtraReports.UI.XRWatermark()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.tabJobs = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellJobNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellIncharged = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellPeriodValue = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellLastReportValue = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellDueValue = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellLayoutNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellConfirmed = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellComponent = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellPeriodType = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellLastReportType = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellStatus = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellJobDescription = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellCheckMark = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellCheckRemarks = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.tabJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabJobs})
        resources.ApplyResources(Me.Detail, "Detail")
        Me.Detail.FillEmptySpace = True
        Me.Detail.LockedInUserDesigner = True
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'tabJobs
        '
        resources.ApplyResources(Me.tabJobs, "tabJobs")
        Me.tabJobs.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabJobs.Name = "tabJobs"
        Me.tabJobs.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2, Me.XrTableRow4, Me.XrTableRow3})
        Me.tabJobs.StylePriority.UseBackColor = False
        Me.tabJobs.StylePriority.UseBorders = False
        Me.tabJobs.StylePriority.UseFont = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellJobNumber, Me.cellIncharged, Me.cellTitle, Me.cellPeriodValue, Me.cellLastReportValue, Me.cellDueValue})
        resources.ApplyResources(Me.XrTableRow1, "XrTableRow1")
        Me.XrTableRow1.Name = "XrTableRow1"
        '
        'cellJobNumber
        '
        Me.cellJobNumber.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellJobNumber, "cellJobNumber")
        Me.cellJobNumber.Name = "cellJobNumber"
        Me.cellJobNumber.StylePriority.UseBorders = False
        Me.cellJobNumber.StylePriority.UseFont = False
        Me.cellJobNumber.StylePriority.UseTextAlignment = False
        '
        'cellIncharged
        '
        Me.cellIncharged.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellIncharged, "cellIncharged")
        Me.cellIncharged.Name = "cellIncharged"
        Me.cellIncharged.StylePriority.UseBorders = False
        Me.cellIncharged.StylePriority.UseFont = False
        Me.cellIncharged.StylePriority.UseTextAlignment = False
        '
        'cellTitle
        '
        Me.cellTitle.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellTitle, "cellTitle")
        Me.cellTitle.KeepTogether = True
        Me.cellTitle.Name = "cellTitle"
        Me.cellTitle.StylePriority.UseBorders = False
        Me.cellTitle.StylePriority.UseFont = False
        Me.cellTitle.StylePriority.UseTextAlignment = False
        '
        'cellPeriodValue
        '
        Me.cellPeriodValue.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellPeriodValue, "cellPeriodValue")
        Me.cellPeriodValue.Name = "cellPeriodValue"
        Me.cellPeriodValue.StylePriority.UseBorders = False
        Me.cellPeriodValue.StylePriority.UseFont = False
        Me.cellPeriodValue.StylePriority.UseTextAlignment = False
        '
        'cellLastReportValue
        '
        Me.cellLastReportValue.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellLastReportValue, "cellLastReportValue")
        Me.cellLastReportValue.Name = "cellLastReportValue"
        Me.cellLastReportValue.StylePriority.UseBorders = False
        Me.cellLastReportValue.StylePriority.UseTextAlignment = False
        '
        'cellDueValue
        '
        Me.cellDueValue.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellDueValue, "cellDueValue")
        Me.cellDueValue.Name = "cellDueValue"
        Me.cellDueValue.StylePriority.UseBorders = False
        Me.cellDueValue.StylePriority.UseFont = False
        Me.cellDueValue.StylePriority.UseTextAlignment = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellLayoutNumber, Me.cellConfirmed, Me.cellComponent, Me.cellPeriodType, Me.cellLastReportType, Me.cellStatus})
        resources.ApplyResources(Me.XrTableRow2, "XrTableRow2")
        Me.XrTableRow2.Name = "XrTableRow2"
        '
        'cellLayoutNumber
        '
        Me.cellLayoutNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellLayoutNumber, "cellLayoutNumber")
        Me.cellLayoutNumber.Name = "cellLayoutNumber"
        Me.cellLayoutNumber.StylePriority.UseBorders = False
        Me.cellLayoutNumber.StylePriority.UseTextAlignment = False
        '
        'cellConfirmed
        '
        Me.cellConfirmed.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellConfirmed, "cellConfirmed")
        Me.cellConfirmed.Name = "cellConfirmed"
        Me.cellConfirmed.StylePriority.UseBorders = False
        Me.cellConfirmed.StylePriority.UseTextAlignment = False
        '
        'cellComponent
        '
        Me.cellComponent.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellComponent, "cellComponent")
        Me.cellComponent.KeepTogether = True
        Me.cellComponent.Name = "cellComponent"
        Me.cellComponent.StylePriority.UseBorders = False
        Me.cellComponent.StylePriority.UseTextAlignment = False
        '
        'cellPeriodType
        '
        Me.cellPeriodType.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellPeriodType, "cellPeriodType")
        Me.cellPeriodType.Name = "cellPeriodType"
        Me.cellPeriodType.StylePriority.UseBorders = False
        Me.cellPeriodType.StylePriority.UseTextAlignment = False
        '
        'cellLastReportType
        '
        Me.cellLastReportType.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellLastReportType, "cellLastReportType")
        Me.cellLastReportType.Name = "cellLastReportType"
        Me.cellLastReportType.StylePriority.UseBorders = False
        Me.cellLastReportType.StylePriority.UseTextAlignment = False
        '
        'cellStatus
        '
        Me.cellStatus.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        resources.ApplyResources(Me.cellStatus, "cellStatus")
        Me.cellStatus.Name = "cellStatus"
        Me.cellStatus.StylePriority.UseBorders = False
        Me.cellStatus.StylePriority.UseTextAlignment = False
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellJobDescription})
        resources.ApplyResources(Me.XrTableRow4, "XrTableRow4")
        Me.XrTableRow4.Name = "XrTableRow4"
        '
        'cellJobDescription
        '
        resources.ApplyResources(Me.cellJobDescription, "cellJobDescription")
        Me.cellJobDescription.Multiline = True
        Me.cellJobDescription.Name = "cellJobDescription"
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellCheckMark, Me.cellCheckRemarks})
        resources.ApplyResources(Me.XrTableRow3, "XrTableRow3")
        Me.XrTableRow3.Name = "XrTableRow3"
        '
        'cellCheckMark
        '
        resources.ApplyResources(Me.cellCheckMark, "cellCheckMark")
        Me.cellCheckMark.KeepTogether = True
        Me.cellCheckMark.Name = "cellCheckMark"
        Me.cellCheckMark.StylePriority.UseFont = False
        '
        'cellCheckRemarks
        '
        resources.ApplyResources(Me.cellCheckRemarks, "cellCheckRemarks")
        Me.cellCheckRemarks.KeepTogether = True
        Me.cellCheckRemarks.Multiline = True
        Me.cellCheckRemarks.Name = "cellCheckRemarks"
        Me.cellCheckRemarks.StylePriority.UseFont = False
        '
        'TopMargin
        '
        resources.ApplyResources(Me.TopMargin, "TopMargin")
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'BottomMargin
        '
        resources.ApplyResources(Me.BottomMargin, "BottomMargin")
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'repReminderPrintoutJobSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        resources.ApplyResources(Me, "$this")
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.Version = "23.2"
        XrWatermark1.Id = "Watermark1"
        Me.Watermarks.AddRange(New DevExpress.XtraPrinting.Drawing.Watermark() {XrWatermark1})
        CType(Me.tabJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabJobs As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellJobNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellIncharged As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellPeriodValue As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellLastReportValue As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellDueValue As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellLayoutNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellConfirmed As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellComponent As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellPeriodType As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellLastReportType As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellStatus As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellCheckMark As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellCheckRemarks As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellJobDescription As DevExpress.XtraReports.UI.XRTableCell
End Class
