<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repAutomationReportSub
    Inherits DevExpress.XtraReports.UI.XtraReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.tabDetails = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellDevice = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.cellLayout = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellJobNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellJobTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellComponentTitle = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellDue = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellAPNNumber = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellAPNCode = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellAPNRange = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellAPNUnit = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellAPNFunction = New DevExpress.XtraReports.UI.XRTableCell()
        Me.cellAPNLocation = New DevExpress.XtraReports.UI.XRTableCell()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.tabDetails})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 127.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 167.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 138.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'tabDetails
        '
        Me.tabDetails.Dpi = 254.0!
        Me.tabDetails.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.tabDetails.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.tabDetails.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2, Me.XrTableRow3})
        Me.tabDetails.SizeF = New System.Drawing.SizeF(2710.0!, 127.0!)
        Me.tabDetails.StylePriority.UseFont = False
        Me.tabDetails.StylePriority.UsePadding = False
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellDevice})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'cellDevice
        '
        Me.cellDevice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cellDevice.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellDevice.Dpi = 254.0!
        Me.cellDevice.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.cellDevice.Name = "cellDevice"
        Me.cellDevice.StylePriority.UseBackColor = False
        Me.cellDevice.StylePriority.UseBorders = False
        Me.cellDevice.StylePriority.UseFont = False
        Me.cellDevice.Text = "Device"
        Me.cellDevice.Weight = 5.364894108949316R
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.cellLayout, Me.cellJobNumber, Me.cellJobTitle, Me.cellComponentTitle, Me.cellDue, Me.cellAPNNumber, Me.cellAPNCode, Me.cellAPNRange, Me.cellAPNUnit, Me.cellAPNFunction, Me.cellAPNLocation})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'cellLayout
        '
        Me.cellLayout.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellLayout.Dpi = 254.0!
        Me.cellLayout.Name = "cellLayout"
        Me.cellLayout.StylePriority.UseBorders = False
        Me.cellLayout.StylePriority.UseTextAlignment = False
        Me.cellLayout.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellLayout.Weight = 0.30684818035718R
        '
        'cellJobNumber
        '
        Me.cellJobNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellJobNumber.Dpi = 254.0!
        Me.cellJobNumber.Name = "cellJobNumber"
        Me.cellJobNumber.StylePriority.UseBorders = False
        Me.cellJobNumber.StylePriority.UseTextAlignment = False
        Me.cellJobNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellJobNumber.Weight = 0.33654316421023384R
        '
        'cellJobTitle
        '
        Me.cellJobTitle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellJobTitle.Dpi = 254.0!
        Me.cellJobTitle.Multiline = True
        Me.cellJobTitle.Name = "cellJobTitle"
        Me.cellJobTitle.StylePriority.UseBorders = False
        Me.cellJobTitle.Weight = 0.8215613008973724R
        '
        'cellComponentTitle
        '
        Me.cellComponentTitle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellComponentTitle.Dpi = 254.0!
        Me.cellComponentTitle.Multiline = True
        Me.cellComponentTitle.Name = "cellComponentTitle"
        Me.cellComponentTitle.StylePriority.UseBorders = False
        Me.cellComponentTitle.Weight = 1.4847492422116468R
        '
        'cellDue
        '
        Me.cellDue.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellDue.Dpi = 254.0!
        Me.cellDue.Name = "cellDue"
        Me.cellDue.StylePriority.UseBorders = False
        Me.cellDue.StylePriority.UseTextAlignment = False
        Me.cellDue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellDue.Weight = 0.3860348152169413R
        '
        'cellAPNNumber
        '
        Me.cellAPNNumber.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellAPNNumber.Dpi = 254.0!
        Me.cellAPNNumber.Multiline = True
        Me.cellAPNNumber.Name = "cellAPNNumber"
        Me.cellAPNNumber.StylePriority.UseBorders = False
        Me.cellAPNNumber.StylePriority.UseTextAlignment = False
        Me.cellAPNNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellAPNNumber.Weight = 0.366238157988346R
        '
        'cellAPNCode
        '
        Me.cellAPNCode.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellAPNCode.Dpi = 254.0!
        Me.cellAPNCode.Name = "cellAPNCode"
        Me.cellAPNCode.StylePriority.UseBorders = False
        Me.cellAPNCode.StylePriority.UseTextAlignment = False
        Me.cellAPNCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellAPNCode.Weight = 0.2177632370059478R
        '
        'cellAPNRange
        '
        Me.cellAPNRange.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellAPNRange.Dpi = 254.0!
        Me.cellAPNRange.Name = "cellAPNRange"
        Me.cellAPNRange.StylePriority.UseBorders = False
        Me.cellAPNRange.StylePriority.UseTextAlignment = False
        Me.cellAPNRange.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellAPNRange.Weight = 0.25735654522253726R
        '
        'cellAPNUnit
        '
        Me.cellAPNUnit.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellAPNUnit.Dpi = 254.0!
        Me.cellAPNUnit.Name = "cellAPNUnit"
        Me.cellAPNUnit.StylePriority.UseBorders = False
        Me.cellAPNUnit.StylePriority.UseTextAlignment = False
        Me.cellAPNUnit.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.cellAPNUnit.Weight = 0.24745820849031674R
        '
        'cellAPNFunction
        '
        Me.cellAPNFunction.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellAPNFunction.Dpi = 254.0!
        Me.cellAPNFunction.Multiline = True
        Me.cellAPNFunction.Name = "cellAPNFunction"
        Me.cellAPNFunction.StylePriority.UseBorders = False
        Me.cellAPNFunction.Weight = 0.39593314568291094R
        '
        'cellAPNLocation
        '
        Me.cellAPNLocation.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cellAPNLocation.Dpi = 254.0!
        Me.cellAPNLocation.Multiline = True
        Me.cellAPNLocation.Name = "cellAPNLocation"
        Me.cellAPNLocation.StylePriority.UseBorders = False
        Me.cellAPNLocation.Weight = 0.5444081116658824R
        '
        'repAutomationReportSub
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 167.0!, 138.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents tabDetails As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellDevice As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents cellLayout As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellJobNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellJobTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellComponentTitle As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellDue As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellAPNNumber As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellAPNCode As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellAPNRange As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellAPNUnit As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellAPNFunction As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents cellAPNLocation As DevExpress.XtraReports.UI.XRTableCell
End Class
