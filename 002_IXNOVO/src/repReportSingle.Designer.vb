<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repReportSingle
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'Clean up any resources being used.
    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repReportSingle))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.detlblRemarksNotes = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblReportDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.detchkIsAdvancedReport = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblReportDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblRunHours = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblTestResult = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblTestValue = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblTestCode = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel3 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel()
        Me.detlblAPNNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNFunction = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNLocation = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNRangeH = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNCode = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel19 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNRangeL = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblConrimPosition = New DevExpress.XtraReports.UI.XRLabel()
        Me.detchkIsComfirmRequired = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrLabel31 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblJobDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblJobNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblJobTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblComponent = New DevExpress.XtraReports.UI.XRLabel()
        Me.detchkIsCriticalEquipment = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblRemarksNotes, Me.XrPanel1, Me.XrPanel3, Me.XrLabel2})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 1451.586!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblRemarksNotes
        '
        Me.detlblRemarksNotes.BorderColor = System.Drawing.Color.Silver
        Me.detlblRemarksNotes.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.detlblRemarksNotes.Dpi = 254.0!
        Me.detlblRemarksNotes.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.detlblRemarksNotes.LocationFloat = New DevExpress.Utils.PointFloat(10.58333!, 1101.488!)
        Me.detlblRemarksNotes.Multiline = True
        Me.detlblRemarksNotes.Name = "detlblRemarksNotes"
        Me.detlblRemarksNotes.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblRemarksNotes.SizeF = New System.Drawing.SizeF(1829.406!, 328.2947!)
        Me.detlblRemarksNotes.StylePriority.UseBorderColor = False
        Me.detlblRemarksNotes.StylePriority.UseBorders = False
        Me.detlblRemarksNotes.StylePriority.UseFont = False
        Me.detlblRemarksNotes.Text = "Remarks/notes:"
        '
        'XrPanel1
        '
        Me.XrPanel1.BorderColor = System.Drawing.Color.Silver
        Me.XrPanel1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.detlblReportDescription, Me.detchkIsAdvancedReport, Me.XrLabel7, Me.detlblReportDate, Me.XrLabel1, Me.detlblRunHours, Me.XrLabel13, Me.XrLabel9, Me.detlblTestResult, Me.XrLabel12, Me.detlblTestValue, Me.detlblTestCode, Me.XrLabel15})
        Me.XrPanel1.Dpi = 254.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(10.58333!, 765.7707!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(1829.415!, 318.7171!)
        Me.XrPanel1.StylePriority.UseBorderColor = False
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'XrLabel8
        '
        Me.XrLabel8.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel8.Dpi = 254.0!
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(9.782025!, 260.5088!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(222.8639!, 47.83661!)
        Me.XrLabel8.StylePriority.UseBorders = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "Description:"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblReportDescription
        '
        Me.detlblReportDescription.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblReportDescription.Dpi = 254.0!
        Me.detlblReportDescription.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.detlblReportDescription.LocationFloat = New DevExpress.Utils.PointFloat(256.1352!, 260.5088!)
        Me.detlblReportDescription.Multiline = True
        Me.detlblReportDescription.Name = "detlblReportDescription"
        Me.detlblReportDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblReportDescription.SizeF = New System.Drawing.SizeF(1549.281!, 47.83673!)
        Me.detlblReportDescription.StylePriority.UseBorders = False
        Me.detlblReportDescription.StylePriority.UseFont = False
        '
        'detchkIsAdvancedReport
        '
        Me.detchkIsAdvancedReport.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detchkIsAdvancedReport.Dpi = 254.0!
        Me.detchkIsAdvancedReport.LocationFloat = New DevExpress.Utils.PointFloat(256.1352!, 184.0204!)
        Me.detchkIsAdvancedReport.Name = "detchkIsAdvancedReport"
        Me.detchkIsAdvancedReport.SizeF = New System.Drawing.SizeF(527.7081!, 58.42029!)
        Me.detchkIsAdvancedReport.StylePriority.UseBorders = False
        Me.detchkIsAdvancedReport.StylePriority.UseTextAlignment = False
        Me.detchkIsAdvancedReport.Text = "Is advanced report enclosed"
        '
        'XrLabel7
        '
        Me.XrLabel7.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel7.Dpi = 254.0!
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(11.71844!, 62.07132!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(225.8959!, 47.83664!)
        Me.XrLabel7.StylePriority.UseBorders = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Report date:"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblReportDate
        '
        Me.detlblReportDate.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblReportDate.Dpi = 254.0!
        Me.detlblReportDate.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblReportDate.LocationFloat = New DevExpress.Utils.PointFloat(256.1352!, 62.07132!)
        Me.detlblReportDate.Name = "detlblReportDate"
        Me.detlblReportDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblReportDate.SizeF = New System.Drawing.SizeF(239.5518!, 47.83664!)
        Me.detlblReportDate.StylePriority.UseBorders = False
        Me.detlblReportDate.StylePriority.UseFont = False
        Me.detlblReportDate.StylePriority.UseTextAlignment = False
        Me.detlblReportDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel1
        '
        Me.XrLabel1.BackColor = System.Drawing.Color.LightGray
        Me.XrLabel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(1829.406!, 47.83659!)
        Me.XrLabel1.StylePriority.UseBackColor = False
        Me.XrLabel1.StylePriority.UseBorders = False
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Report details"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblRunHours
        '
        Me.detlblRunHours.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblRunHours.Dpi = 254.0!
        Me.detlblRunHours.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblRunHours.LocationFloat = New DevExpress.Utils.PointFloat(256.1352!, 123.1666!)
        Me.detlblRunHours.Name = "detlblRunHours"
        Me.detlblRunHours.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblRunHours.SizeF = New System.Drawing.SizeF(239.5518!, 47.83673!)
        Me.detlblRunHours.StylePriority.UseBorders = False
        Me.detlblRunHours.StylePriority.UseFont = False
        Me.detlblRunHours.StylePriority.UseTextAlignment = False
        Me.detlblRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel13
        '
        Me.XrLabel13.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel13.Dpi = 254.0!
        Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(11.71844!, 123.1666!)
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel13.SizeF = New System.Drawing.SizeF(225.8959!, 47.83673!)
        Me.XrLabel13.StylePriority.UseBorders = False
        Me.XrLabel13.StylePriority.UseTextAlignment = False
        Me.XrLabel13.Text = "Run hours:"
        Me.XrLabel13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel9
        '
        Me.XrLabel9.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel9.Dpi = 254.0!
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(1147.709!, 62.07131!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(362.4791!, 47.83667!)
        Me.XrLabel9.StylePriority.UseBorders = False
        Me.XrLabel9.StylePriority.UseTextAlignment = False
        Me.XrLabel9.Text = "Automation test code:"
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblTestResult
        '
        Me.detlblTestResult.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblTestResult.Dpi = 254.0!
        Me.detlblTestResult.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblTestResult.LocationFloat = New DevExpress.Utils.PointFloat(1534.606!, 186.4253!)
        Me.detlblTestResult.Name = "detlblTestResult"
        Me.detlblTestResult.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblTestResult.SizeF = New System.Drawing.SizeF(269.8091!, 47.83655!)
        Me.detlblTestResult.StylePriority.UseBorders = False
        Me.detlblTestResult.StylePriority.UseFont = False
        Me.detlblTestResult.StylePriority.UseTextAlignment = False
        Me.detlblTestResult.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel12
        '
        Me.XrLabel12.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel12.Dpi = 254.0!
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(1293.23!, 123.1667!)
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel12.SizeF = New System.Drawing.SizeF(216.9583!, 47.83673!)
        Me.XrLabel12.StylePriority.UseBorders = False
        Me.XrLabel12.StylePriority.UseTextAlignment = False
        Me.XrLabel12.Text = "Test value:"
        Me.XrLabel12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblTestValue
        '
        Me.detlblTestValue.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblTestValue.Dpi = 254.0!
        Me.detlblTestValue.LocationFloat = New DevExpress.Utils.PointFloat(1534.615!, 123.1667!)
        Me.detlblTestValue.Name = "detlblTestValue"
        Me.detlblTestValue.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblTestValue.SizeF = New System.Drawing.SizeF(269.8!, 47.83673!)
        Me.detlblTestValue.StylePriority.UseBorders = False
        Me.detlblTestValue.StylePriority.UseTextAlignment = False
        Me.detlblTestValue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblTestCode
        '
        Me.detlblTestCode.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblTestCode.Dpi = 254.0!
        Me.detlblTestCode.LocationFloat = New DevExpress.Utils.PointFloat(1534.615!, 62.07129!)
        Me.detlblTestCode.Name = "detlblTestCode"
        Me.detlblTestCode.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblTestCode.SizeF = New System.Drawing.SizeF(269.8!, 47.83667!)
        Me.detlblTestCode.StylePriority.UseBorders = False
        Me.detlblTestCode.StylePriority.UseTextAlignment = False
        Me.detlblTestCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel15
        '
        Me.XrLabel15.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel15.Dpi = 254.0!
        Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(1293.23!, 186.4256!)
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel15.SizeF = New System.Drawing.SizeF(216.9491!, 47.83667!)
        Me.XrLabel15.StylePriority.UseBorders = False
        Me.XrLabel15.StylePriority.UseTextAlignment = False
        Me.XrLabel15.Text = "Test result:"
        Me.XrLabel15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPanel3
        '
        Me.XrPanel3.BorderColor = System.Drawing.Color.Silver
        Me.XrPanel3.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrPanel3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanel2, Me.detlblConrimPosition, Me.detchkIsComfirmRequired, Me.XrLabel31, Me.detlblJobDescription, Me.XrLabel6, Me.detlblJobNumber, Me.detlblJobTitle, Me.XrLabel11, Me.XrLabel3, Me.detlblComponent, Me.detchkIsCriticalEquipment})
        Me.XrPanel3.Dpi = 254.0!
        Me.XrPanel3.LocationFloat = New DevExpress.Utils.PointFloat(10.58333!, 108.4792!)
        Me.XrPanel3.Name = "XrPanel3"
        Me.XrPanel3.SizeF = New System.Drawing.SizeF(1829.415!, 640.2916!)
        Me.XrPanel3.StylePriority.UseBorderColor = False
        Me.XrPanel3.StylePriority.UseBorders = False
        '
        'XrPanel2
        '
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblAPNNumber, Me.XrLabel17, Me.detlblAPNFunction, Me.XrLabel10, Me.XrLabel21, Me.detlblAPNLocation, Me.detlblAPNRangeH, Me.detlblAPNCode, Me.XrLabel19, Me.detlblAPNRangeL, Me.XrLabel14, Me.XrLabel16})
        Me.XrPanel2.Dpi = 254.0!
        Me.XrPanel2.LocationFloat = New DevExpress.Utils.PointFloat(767.2916!, 312.2083!)
        Me.XrPanel2.Name = "XrPanel2"
        Me.XrPanel2.SizeF = New System.Drawing.SizeF(1049.003!, 321.6041!)
        '
        'detlblAPNNumber
        '
        Me.detlblAPNNumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNNumber.Dpi = 254.0!
        Me.detlblAPNNumber.LocationFloat = New DevExpress.Utils.PointFloat(730.0322!, 13.22933!)
        Me.detlblAPNNumber.Name = "detlblAPNNumber"
        Me.detlblAPNNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNNumber.SizeF = New System.Drawing.SizeF(318.967!, 47.83655!)
        Me.detlblAPNNumber.StylePriority.UseBorders = False
        Me.detlblAPNNumber.StylePriority.UseTextAlignment = False
        Me.detlblAPNNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel17
        '
        Me.XrLabel17.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel17.Dpi = 254.0!
        Me.XrLabel17.LocationFloat = New DevExpress.Utils.PointFloat(548.3962!, 13.22917!)
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel17.SizeF = New System.Drawing.SizeF(164.0327!, 47.83667!)
        Me.XrLabel17.StylePriority.UseBorders = False
        Me.XrLabel17.StylePriority.UseTextAlignment = False
        Me.XrLabel17.Text = "Number:"
        Me.XrLabel17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblAPNFunction
        '
        Me.detlblAPNFunction.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNFunction.Dpi = 254.0!
        Me.detlblAPNFunction.LocationFloat = New DevExpress.Utils.PointFloat(399.398!, 73.38375!)
        Me.detlblAPNFunction.Name = "detlblAPNFunction"
        Me.detlblAPNFunction.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNFunction.SizeF = New System.Drawing.SizeF(649.6053!, 47.83658!)
        Me.detlblAPNFunction.StylePriority.UseBorders = False
        Me.detlblAPNFunction.StylePriority.UseTextAlignment = False
        Me.detlblAPNFunction.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel10
        '
        Me.XrLabel10.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel10.Dpi = 254.0!
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(210.9478!, 73.38377!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(164.0327!, 47.83667!)
        Me.XrLabel10.StylePriority.UseBorders = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        Me.XrLabel10.Text = "Function:"
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel21
        '
        Me.XrLabel21.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel21.Dpi = 254.0!
        Me.XrLabel21.LocationFloat = New DevExpress.Utils.PointFloat(210.9664!, 259.2918!)
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel21.SizeF = New System.Drawing.SizeF(164.0327!, 47.83667!)
        Me.XrLabel21.StylePriority.UseBorders = False
        Me.XrLabel21.StylePriority.UseTextAlignment = False
        Me.XrLabel21.Text = "Location:"
        Me.XrLabel21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblAPNLocation
        '
        Me.detlblAPNLocation.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNLocation.Dpi = 254.0!
        Me.detlblAPNLocation.LocationFloat = New DevExpress.Utils.PointFloat(399.4165!, 259.2919!)
        Me.detlblAPNLocation.Name = "detlblAPNLocation"
        Me.detlblAPNLocation.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNLocation.SizeF = New System.Drawing.SizeF(649.5824!, 47.83643!)
        Me.detlblAPNLocation.StylePriority.UseBorders = False
        Me.detlblAPNLocation.StylePriority.UseTextAlignment = False
        Me.detlblAPNLocation.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblAPNRangeH
        '
        Me.detlblAPNRangeH.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNRangeH.Dpi = 254.0!
        Me.detlblAPNRangeH.LocationFloat = New DevExpress.Utils.PointFloat(399.4165!, 135.1788!)
        Me.detlblAPNRangeH.Name = "detlblAPNRangeH"
        Me.detlblAPNRangeH.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNRangeH.SizeF = New System.Drawing.SizeF(313.0215!, 47.83673!)
        Me.detlblAPNRangeH.StylePriority.UseBorders = False
        Me.detlblAPNRangeH.StylePriority.UseTextAlignment = False
        Me.detlblAPNRangeH.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblAPNCode
        '
        Me.detlblAPNCode.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNCode.Dpi = 254.0!
        Me.detlblAPNCode.LocationFloat = New DevExpress.Utils.PointFloat(399.4072!, 13.22917!)
        Me.detlblAPNCode.Name = "detlblAPNCode"
        Me.detlblAPNCode.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNCode.SizeF = New System.Drawing.SizeF(140.2291!, 47.83667!)
        Me.detlblAPNCode.StylePriority.UseBorders = False
        Me.detlblAPNCode.StylePriority.UseTextAlignment = False
        Me.detlblAPNCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel19
        '
        Me.XrLabel19.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel19.Dpi = 254.0!
        Me.XrLabel19.LocationFloat = New DevExpress.Utils.PointFloat(12.52023!, 195.792!)
        Me.XrLabel19.Name = "XrLabel19"
        Me.XrLabel19.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel19.SizeF = New System.Drawing.SizeF(362.4701!, 47.83667!)
        Me.XrLabel19.StylePriority.UseBorders = False
        Me.XrLabel19.StylePriority.UseTextAlignment = False
        Me.XrLabel19.Text = "APN range low:"
        Me.XrLabel19.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblAPNRangeL
        '
        Me.detlblAPNRangeL.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNRangeL.Dpi = 254.0!
        Me.detlblAPNRangeL.LocationFloat = New DevExpress.Utils.PointFloat(399.4166!, 195.7918!)
        Me.detlblAPNRangeL.Name = "detlblAPNRangeL"
        Me.detlblAPNRangeL.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNRangeL.SizeF = New System.Drawing.SizeF(313.0214!, 47.83655!)
        Me.detlblAPNRangeL.StylePriority.UseBorders = False
        Me.detlblAPNRangeL.StylePriority.UseTextAlignment = False
        Me.detlblAPNRangeL.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel14
        '
        Me.XrLabel14.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel14.Dpi = 254.0!
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(12.50174!, 13.22917!)
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel14.SizeF = New System.Drawing.SizeF(362.4791!, 47.83667!)
        Me.XrLabel14.StylePriority.UseBorders = False
        Me.XrLabel14.StylePriority.UseTextAlignment = False
        Me.XrLabel14.Text = "Automation test code:"
        Me.XrLabel14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel16
        '
        Me.XrLabel16.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel16.Dpi = 254.0!
        Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(12.51086!, 135.1788!)
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel16.SizeF = New System.Drawing.SizeF(362.4791!, 47.83667!)
        Me.XrLabel16.StylePriority.UseBorders = False
        Me.XrLabel16.StylePriority.UseTextAlignment = False
        Me.XrLabel16.Text = "APN range high:"
        Me.XrLabel16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblConrimPosition
        '
        Me.detlblConrimPosition.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblConrimPosition.Dpi = 254.0!
        Me.detlblConrimPosition.LocationFloat = New DevExpress.Utils.PointFloat(1177.4!, 179.9167!)
        Me.detlblConrimPosition.Name = "detlblConrimPosition"
        Me.detlblConrimPosition.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblConrimPosition.SizeF = New System.Drawing.SizeF(638.895!, 58.42023!)
        Me.detlblConrimPosition.StylePriority.UseBorders = False
        Me.detlblConrimPosition.StylePriority.UseTextAlignment = False
        Me.detlblConrimPosition.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'detchkIsComfirmRequired
        '
        Me.detchkIsComfirmRequired.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detchkIsComfirmRequired.Dpi = 254.0!
        Me.detchkIsComfirmRequired.LocationFloat = New DevExpress.Utils.PointFloat(701.1458!, 179.9167!)
        Me.detchkIsComfirmRequired.Name = "detchkIsComfirmRequired"
        Me.detchkIsComfirmRequired.SizeF = New System.Drawing.SizeF(448.3332!, 58.42029!)
        Me.detchkIsComfirmRequired.StylePriority.UseBorders = False
        Me.detchkIsComfirmRequired.StylePriority.UseTextAlignment = False
        Me.detchkIsComfirmRequired.Text = "Is report confirm required:"
        '
        'XrLabel31
        '
        Me.XrLabel31.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel31.Dpi = 254.0!
        Me.XrLabel31.LocationFloat = New DevExpress.Utils.PointFloat(20.65612!, 253.8944!)
        Me.XrLabel31.Name = "XrLabel31"
        Me.XrLabel31.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel31.SizeF = New System.Drawing.SizeF(216.9583!, 47.83667!)
        Me.XrLabel31.StylePriority.UseBorders = False
        Me.XrLabel31.StylePriority.UseTextAlignment = False
        Me.XrLabel31.Text = "Description:"
        Me.XrLabel31.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblJobDescription
        '
        Me.detlblJobDescription.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblJobDescription.Dpi = 254.0!
        Me.detlblJobDescription.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.detlblJobDescription.LocationFloat = New DevExpress.Utils.PointFloat(262.0408!, 253.8944!)
        Me.detlblJobDescription.Multiline = True
        Me.detlblJobDescription.Name = "detlblJobDescription"
        Me.detlblJobDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblJobDescription.SizeF = New System.Drawing.SizeF(1554.25!, 47.8367!)
        Me.detlblJobDescription.StylePriority.UseBorders = False
        Me.detlblJobDescription.StylePriority.UseFont = False
        '
        'XrLabel6
        '
        Me.XrLabel6.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(62.98949!, 62.07131!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(174.6249!, 47.83667!)
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "Job:"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblJobNumber
        '
        Me.detlblJobNumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblJobNumber.Dpi = 254.0!
        Me.detlblJobNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblJobNumber.LocationFloat = New DevExpress.Utils.PointFloat(262.0407!, 62.07127!)
        Me.detlblJobNumber.Name = "detlblJobNumber"
        Me.detlblJobNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblJobNumber.SizeF = New System.Drawing.SizeF(301.6251!, 47.83662!)
        Me.detlblJobNumber.StylePriority.UseBorders = False
        Me.detlblJobNumber.StylePriority.UseFont = False
        Me.detlblJobNumber.StylePriority.UseTextAlignment = False
        Me.detlblJobNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblJobTitle
        '
        Me.detlblJobTitle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblJobTitle.Dpi = 254.0!
        Me.detlblJobTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblJobTitle.LocationFloat = New DevExpress.Utils.PointFloat(574.2492!, 62.07127!)
        Me.detlblJobTitle.Name = "detlblJobTitle"
        Me.detlblJobTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblJobTitle.SizeF = New System.Drawing.SizeF(1242.042!, 47.83665!)
        Me.detlblJobTitle.StylePriority.UseBorders = False
        Me.detlblJobTitle.StylePriority.UseFont = False
        '
        'XrLabel11
        '
        Me.XrLabel11.BackColor = System.Drawing.Color.LightGray
        Me.XrLabel11.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel11.Dpi = 254.0!
        Me.XrLabel11.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel11.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrLabel11.Name = "XrLabel11"
        Me.XrLabel11.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(1829.406!, 47.83659!)
        Me.XrLabel11.StylePriority.UseBackColor = False
        Me.XrLabel11.StylePriority.UseBorders = False
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        Me.XrLabel11.Text = "Job details"
        Me.XrLabel11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(20.65616!, 120.5208!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(216.9582!, 47.83667!)
        Me.XrLabel3.StylePriority.UseBorders = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Component:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblComponent
        '
        Me.detlblComponent.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblComponent.Dpi = 254.0!
        Me.detlblComponent.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblComponent.LocationFloat = New DevExpress.Utils.PointFloat(262.0407!, 120.5208!)
        Me.detlblComponent.Name = "detlblComponent"
        Me.detlblComponent.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblComponent.SizeF = New System.Drawing.SizeF(1554.25!, 47.83669!)
        Me.detlblComponent.StylePriority.UseBorders = False
        Me.detlblComponent.StylePriority.UseFont = False
        '
        'detchkIsCriticalEquipment
        '
        Me.detchkIsCriticalEquipment.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detchkIsCriticalEquipment.Dpi = 254.0!
        Me.detchkIsCriticalEquipment.LocationFloat = New DevExpress.Utils.PointFloat(262.0407!, 179.9167!)
        Me.detchkIsCriticalEquipment.Name = "detchkIsCriticalEquipment"
        Me.detchkIsCriticalEquipment.SizeF = New System.Drawing.SizeF(424.5207!, 58.42029!)
        Me.detchkIsCriticalEquipment.StylePriority.UseBorders = False
        Me.detchkIsCriticalEquipment.StylePriority.UseTextAlignment = False
        Me.detchkIsCriticalEquipment.Text = "Is critical equipment job"
        '
        'XrLabel2
        '
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 12.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(10.58333!, 25.00001!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(1829.415!, 47.83667!)
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Job report details"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPictureBox1, Me.headlblVesselName})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.Image = CType(resources.GetObject("XrPictureBox1.Image"), System.Drawing.Image)
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 76.73!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1289.67!, 76.73!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(550.333!, 47.625!)
        Me.headlblVesselName.StylePriority.UseFont = False
        Me.headlblVesselName.StylePriority.UseTextAlignment = False
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1, Me.XrLabel4, Me.XrPageInfo2, Me.fotlblCreatedBy})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 124.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 254.0!
        Me.XrPageInfo1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo1.Format = "{0:yyyy-MM-dd HH:mm}"
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1332.5!, 10.91!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo1.PageInfo = CType(16, DevExpress.XtraPrinting.PageInfo)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(322.7916!, 44.97916!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 10.91!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(215.0!, 47.62!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "Generated by:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPageInfo2
        '
        Me.XrPageInfo2.Dpi = 254.0!
        Me.XrPageInfo2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(1686.54!, 10.91!)
        Me.XrPageInfo2.Name = "XrPageInfo2"
        Me.XrPageInfo2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo2.SizeF = New System.Drawing.SizeF(153.4584!, 44.97917!)
        Me.XrPageInfo2.StylePriority.UseFont = False
        Me.XrPageInfo2.StylePriority.UseTextAlignment = False
        Me.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'fotlblCreatedBy
        '
        Me.fotlblCreatedBy.Dpi = 254.0!
        Me.fotlblCreatedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblCreatedBy.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 10.91!)
        Me.fotlblCreatedBy.Name = "fotlblCreatedBy"
        Me.fotlblCreatedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblCreatedBy.SizeF = New System.Drawing.SizeF(1000.0!, 47.62!)
        Me.fotlblCreatedBy.StylePriority.UseFont = False
        Me.fotlblCreatedBy.StylePriority.UseTextAlignment = False
        Me.fotlblCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repReportSingle
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 31.75!
        Me.Version = "12.1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo2 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents fotlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel3 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblComponent As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblRunHours As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblReportDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblJobNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblJobTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detchkIsCriticalEquipment As DevExpress.XtraReports.UI.XRCheckBox
    Friend WithEvents detchkIsAdvancedReport As DevExpress.XtraReports.UI.XRCheckBox
    Friend WithEvents XrLabel31 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblJobDescription As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblReportDescription As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblRemarksNotes As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblConrimPosition As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detchkIsComfirmRequired As DevExpress.XtraReports.UI.XRCheckBox
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblTestResult As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblTestValue As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblTestCode As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel2 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents detlblAPNRangeH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNCode As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNRangeL As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNLocation As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNFunction As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
End Class
