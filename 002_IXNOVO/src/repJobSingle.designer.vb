<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repJobSingle
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repJobSingle))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrPanel4 = New DevExpress.XtraReports.UI.XRPanel()
        Me.detlblAPNFunction = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel28 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel22 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblUnitL = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblUnitH = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblLocation = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel20 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblRangeLow = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel24 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAPNCode = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel26 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblRangeHigh = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel29 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel3 = New DevExpress.XtraReports.UI.XRPanel()
        Me.detlblCENumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel32 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel18 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblLayoutTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblLayoutNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblComponent = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblAdvancedReport = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblSurveyNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblRunHours = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel11 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblJobTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblJobNumber = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detchkIsCriticalEquipment = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.detlblDescription = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel31 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel2 = New DevExpress.XtraReports.UI.XRPanel()
        Me.detlblDueValueTo = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel9 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel30 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblLastReportValue = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblLastReportType = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel27 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblRunHoursAlert = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblDueType = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblReschedulingType = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel23 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblReschedulingValue = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel21 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblDueValueFrom = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel19 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblPeriodValue = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel17 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblPeriodType = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPanel1 = New DevExpress.XtraReports.UI.XRPanel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblConfirmRequired = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblIncharged = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblDepartment = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblJobType = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPageInfo2 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel25 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblNotes = New DevExpress.XtraReports.UI.XRLabel()
        Me.subrepReports = New DevExpress.XtraReports.UI.XRSubreport()
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.detprogAlreadyGone = New DevExpress.XtraEditors.ProgressBarControl()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        CType(Me.detprogAlreadyGone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.subrepReports, Me.XrLabel25, Me.detlblNotes, Me.XrPanel4, Me.XrPanel3, Me.detlblDescription, Me.XrLabel31, Me.XrPanel2, Me.XrPanel1})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 1528.093!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPanel4
        '
        Me.XrPanel4.BorderColor = System.Drawing.Color.Silver
        Me.XrPanel4.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPanel4.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblAPNFunction, Me.XrLabel28, Me.detlblAPNNumber, Me.XrLabel22, Me.detlblUnitL, Me.detlblUnitH, Me.XrLabel15, Me.detlblLocation, Me.XrLabel20, Me.detlblRangeLow, Me.XrLabel24, Me.detlblAPNCode, Me.XrLabel26, Me.detlblRangeHigh, Me.XrLabel29})
        Me.XrPanel4.Dpi = 254.0!
        Me.XrPanel4.LocationFloat = New DevExpress.Utils.PointFloat(10.37614!, 788.4592!)
        Me.XrPanel4.Name = "XrPanel4"
        Me.XrPanel4.SizeF = New System.Drawing.SizeF(911.3015!, 390.9344!)
        Me.XrPanel4.StylePriority.UseBorderColor = False
        Me.XrPanel4.StylePriority.UseBorders = False
        '
        'detlblAPNFunction
        '
        Me.detlblAPNFunction.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNFunction.Dpi = 254.0!
        Me.detlblAPNFunction.LocationFloat = New DevExpress.Utils.PointFloat(325.4263!, 126.5695!)
        Me.detlblAPNFunction.Name = "detlblAPNFunction"
        Me.detlblAPNFunction.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNFunction.SizeF = New System.Drawing.SizeF(571.156!, 47.83655!)
        Me.detlblAPNFunction.StylePriority.UseBorders = False
        Me.detlblAPNFunction.StylePriority.UseTextAlignment = False
        Me.detlblAPNFunction.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel28
        '
        Me.XrLabel28.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel28.Dpi = 254.0!
        Me.XrLabel28.LocationFloat = New DevExpress.Utils.PointFloat(14.40557!, 126.5696!)
        Me.XrLabel28.Name = "XrLabel28"
        Me.XrLabel28.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel28.SizeF = New System.Drawing.SizeF(292.2917!, 47.8367!)
        Me.XrLabel28.StylePriority.UseBorders = False
        Me.XrLabel28.StylePriority.UseTextAlignment = False
        Me.XrLabel28.Text = "Function:"
        Me.XrLabel28.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblAPNNumber
        '
        Me.detlblAPNNumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNNumber.Dpi = 254.0!
        Me.detlblAPNNumber.LocationFloat = New DevExpress.Utils.PointFloat(682.7085!, 63.98785!)
        Me.detlblAPNNumber.Name = "detlblAPNNumber"
        Me.detlblAPNNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNNumber.SizeF = New System.Drawing.SizeF(214.093!, 47.83655!)
        Me.detlblAPNNumber.StylePriority.UseBorders = False
        Me.detlblAPNNumber.StylePriority.UseTextAlignment = False
        Me.detlblAPNNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel22
        '
        Me.XrLabel22.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel22.Dpi = 254.0!
        Me.XrLabel22.LocationFloat = New DevExpress.Utils.PointFloat(515.9266!, 63.98804!)
        Me.XrLabel22.Name = "XrLabel22"
        Me.XrLabel22.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel22.SizeF = New System.Drawing.SizeF(150.6986!, 47.83673!)
        Me.XrLabel22.StylePriority.UseBorders = False
        Me.XrLabel22.StylePriority.UseTextAlignment = False
        Me.XrLabel22.Text = "Number:"
        Me.XrLabel22.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblUnitL
        '
        Me.detlblUnitL.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblUnitL.Dpi = 254.0!
        Me.detlblUnitL.LocationFloat = New DevExpress.Utils.PointFloat(515.9266!, 259.2827!)
        Me.detlblUnitL.Name = "detlblUnitL"
        Me.detlblUnitL.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblUnitL.SizeF = New System.Drawing.SizeF(174.4055!, 47.83655!)
        Me.detlblUnitL.StylePriority.UseBorders = False
        Me.detlblUnitL.StylePriority.UseTextAlignment = False
        Me.detlblUnitL.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblUnitH
        '
        Me.detlblUnitH.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblUnitH.Dpi = 254.0!
        Me.detlblUnitH.LocationFloat = New DevExpress.Utils.PointFloat(515.9266!, 194.1354!)
        Me.detlblUnitH.Name = "detlblUnitH"
        Me.detlblUnitH.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblUnitH.SizeF = New System.Drawing.SizeF(174.4055!, 47.83655!)
        Me.detlblUnitH.StylePriority.UseBorders = False
        Me.detlblUnitH.StylePriority.UseTextAlignment = False
        Me.detlblUnitH.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel15
        '
        Me.XrLabel15.BackColor = System.Drawing.Color.LightGray
        Me.XrLabel15.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel15.Dpi = 254.0!
        Me.XrLabel15.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel15.SizeF = New System.Drawing.SizeF(911.3018!, 47.83661!)
        Me.XrLabel15.StylePriority.UseBackColor = False
        Me.XrLabel15.StylePriority.UseBorders = False
        Me.XrLabel15.StylePriority.UseFont = False
        Me.XrLabel15.StylePriority.UseTextAlignment = False
        Me.XrLabel15.Text = "Automation / megatest"
        Me.XrLabel15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblLocation
        '
        Me.detlblLocation.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblLocation.Dpi = 254.0!
        Me.detlblLocation.LocationFloat = New DevExpress.Utils.PointFloat(325.6456!, 324.4299!)
        Me.detlblLocation.Name = "detlblLocation"
        Me.detlblLocation.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblLocation.SizeF = New System.Drawing.SizeF(571.156!, 47.83655!)
        Me.detlblLocation.StylePriority.UseBorders = False
        Me.detlblLocation.StylePriority.UseTextAlignment = False
        Me.detlblLocation.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel20
        '
        Me.XrLabel20.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel20.Dpi = 254.0!
        Me.XrLabel20.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 259.2826!)
        Me.XrLabel20.Name = "XrLabel20"
        Me.XrLabel20.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel20.SizeF = New System.Drawing.SizeF(292.2917!, 47.83667!)
        Me.XrLabel20.StylePriority.UseBorders = False
        Me.XrLabel20.StylePriority.UseTextAlignment = False
        Me.XrLabel20.Text = "Range low:"
        Me.XrLabel20.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblRangeLow
        '
        Me.detlblRangeLow.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblRangeLow.Dpi = 254.0!
        Me.detlblRangeLow.LocationFloat = New DevExpress.Utils.PointFloat(325.6457!, 259.2826!)
        Me.detlblRangeLow.Name = "detlblRangeLow"
        Me.detlblRangeLow.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblRangeLow.SizeF = New System.Drawing.SizeF(174.4055!, 47.83673!)
        Me.detlblRangeLow.StylePriority.UseBorders = False
        Me.detlblRangeLow.StylePriority.UseTextAlignment = False
        Me.detlblRangeLow.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel24
        '
        Me.XrLabel24.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel24.Dpi = 254.0!
        Me.XrLabel24.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 324.43!)
        Me.XrLabel24.Name = "XrLabel24"
        Me.XrLabel24.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel24.SizeF = New System.Drawing.SizeF(292.2917!, 47.8367!)
        Me.XrLabel24.StylePriority.UseBorders = False
        Me.XrLabel24.StylePriority.UseTextAlignment = False
        Me.XrLabel24.Text = "Location:"
        Me.XrLabel24.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblAPNCode
        '
        Me.detlblAPNCode.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAPNCode.Dpi = 254.0!
        Me.detlblAPNCode.LocationFloat = New DevExpress.Utils.PointFloat(325.6456!, 63.98785!)
        Me.detlblAPNCode.Name = "detlblAPNCode"
        Me.detlblAPNCode.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAPNCode.SizeF = New System.Drawing.SizeF(174.4056!, 47.83673!)
        Me.detlblAPNCode.StylePriority.UseBorders = False
        Me.detlblAPNCode.StylePriority.UseTextAlignment = False
        Me.detlblAPNCode.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel26
        '
        Me.XrLabel26.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel26.Dpi = 254.0!
        Me.XrLabel26.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 63.98794!)
        Me.XrLabel26.Name = "XrLabel26"
        Me.XrLabel26.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel26.SizeF = New System.Drawing.SizeF(292.2917!, 47.83667!)
        Me.XrLabel26.StylePriority.UseBorders = False
        Me.XrLabel26.StylePriority.UseTextAlignment = False
        Me.XrLabel26.Text = "Automation code:"
        Me.XrLabel26.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblRangeHigh
        '
        Me.detlblRangeHigh.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblRangeHigh.Dpi = 254.0!
        Me.detlblRangeHigh.LocationFloat = New DevExpress.Utils.PointFloat(325.6456!, 194.1353!)
        Me.detlblRangeHigh.Name = "detlblRangeHigh"
        Me.detlblRangeHigh.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblRangeHigh.SizeF = New System.Drawing.SizeF(174.4056!, 47.83667!)
        Me.detlblRangeHigh.StylePriority.UseBorders = False
        Me.detlblRangeHigh.StylePriority.UseTextAlignment = False
        Me.detlblRangeHigh.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel29
        '
        Me.XrLabel29.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel29.Dpi = 254.0!
        Me.XrLabel29.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 194.1353!)
        Me.XrLabel29.Name = "XrLabel29"
        Me.XrLabel29.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel29.SizeF = New System.Drawing.SizeF(292.2917!, 47.8367!)
        Me.XrLabel29.StylePriority.UseBorders = False
        Me.XrLabel29.StylePriority.UseTextAlignment = False
        Me.XrLabel29.Text = "Range high:"
        Me.XrLabel29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPanel3
        '
        Me.XrPanel3.BorderColor = System.Drawing.Color.Silver
        Me.XrPanel3.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPanel3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblCENumber, Me.XrLabel32, Me.XrLabel18, Me.detlblLayoutTitle, Me.detlblLayoutNumber, Me.XrLabel2, Me.XrLabel3, Me.detlblComponent, Me.XrLabel5, Me.detlblAdvancedReport, Me.detlblSurveyNumber, Me.XrLabel7, Me.detlblRunHours, Me.XrLabel13, Me.XrLabel11, Me.detlblJobTitle, Me.detlblJobNumber, Me.XrLabel1, Me.detchkIsCriticalEquipment})
        Me.XrPanel3.Dpi = 254.0!
        Me.XrPanel3.LocationFloat = New DevExpress.Utils.PointFloat(10.37493!, 11.77084!)
        Me.XrPanel3.Name = "XrPanel3"
        Me.XrPanel3.SizeF = New System.Drawing.SizeF(1829.406!, 415.3959!)
        Me.XrPanel3.StylePriority.UseBorderColor = False
        Me.XrPanel3.StylePriority.UseBorders = False
        '
        'detlblCENumber
        '
        Me.detlblCENumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblCENumber.Dpi = 254.0!
        Me.detlblCENumber.LocationFloat = New DevExpress.Utils.PointFloat(1158.364!, 63.50004!)
        Me.detlblCENumber.Name = "detlblCENumber"
        Me.detlblCENumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblCENumber.SizeF = New System.Drawing.SizeF(211.6667!, 47.83667!)
        Me.detlblCENumber.StylePriority.UseBorders = False
        Me.detlblCENumber.StylePriority.UseTextAlignment = False
        Me.detlblCENumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel32
        '
        Me.XrLabel32.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel32.Dpi = 254.0!
        Me.XrLabel32.LocationFloat = New DevExpress.Utils.PointFloat(917.8124!, 63.50004!)
        Me.XrLabel32.Name = "XrLabel32"
        Me.XrLabel32.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel32.SizeF = New System.Drawing.SizeF(230.2605!, 47.83662!)
        Me.XrLabel32.StylePriority.UseBorders = False
        Me.XrLabel32.StylePriority.UseTextAlignment = False
        Me.XrLabel32.Text = "C.E. Number:"
        Me.XrLabel32.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel18
        '
        Me.XrLabel18.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel18.Dpi = 254.0!
        Me.XrLabel18.LocationFloat = New DevExpress.Utils.PointFloat(133.0728!, 132.2917!)
        Me.XrLabel18.Name = "XrLabel18"
        Me.XrLabel18.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel18.SizeF = New System.Drawing.SizeF(173.6256!, 47.83667!)
        Me.XrLabel18.StylePriority.UseBorders = False
        Me.XrLabel18.StylePriority.UseTextAlignment = False
        Me.XrLabel18.Text = "Title:"
        Me.XrLabel18.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblLayoutTitle
        '
        Me.detlblLayoutTitle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblLayoutTitle.Dpi = 254.0!
        Me.detlblLayoutTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblLayoutTitle.LocationFloat = New DevExpress.Utils.PointFloat(516.927!, 194.6042!)
        Me.detlblLayoutTitle.Name = "detlblLayoutTitle"
        Me.detlblLayoutTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblLayoutTitle.SizeF = New System.Drawing.SizeF(1302.677!, 47.83667!)
        Me.detlblLayoutTitle.StylePriority.UseBorders = False
        Me.detlblLayoutTitle.StylePriority.UseFont = False
        '
        'detlblLayoutNumber
        '
        Me.detlblLayoutNumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblLayoutNumber.Dpi = 254.0!
        Me.detlblLayoutNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblLayoutNumber.LocationFloat = New DevExpress.Utils.PointFloat(326.4268!, 194.6042!)
        Me.detlblLayoutNumber.Name = "detlblLayoutNumber"
        Me.detlblLayoutNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblLayoutNumber.SizeF = New System.Drawing.SizeF(174.6249!, 47.83667!)
        Me.detlblLayoutNumber.StylePriority.UseBorders = False
        Me.detlblLayoutNumber.StylePriority.UseFont = False
        Me.detlblLayoutNumber.StylePriority.UseTextAlignment = False
        Me.detlblLayoutNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel2
        '
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(133.0728!, 194.6042!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(174.6249!, 47.83667!)
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Layout:"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel3
        '
        Me.XrLabel3.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(90.73942!, 281.9167!)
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
        Me.detlblComponent.LocationFloat = New DevExpress.Utils.PointFloat(326.4268!, 281.9167!)
        Me.detlblComponent.Name = "detlblComponent"
        Me.detlblComponent.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblComponent.SizeF = New System.Drawing.SizeF(1091.229!, 47.83667!)
        Me.detlblComponent.StylePriority.UseBorders = False
        Me.detlblComponent.StylePriority.UseFont = False
        '
        'XrLabel5
        '
        Me.XrLabel5.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel5.Dpi = 254.0!
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(15.40604!, 348.0625!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(292.5107!, 47.83665!)
        Me.XrLabel5.StylePriority.UseBorders = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "Advanced report:"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblAdvancedReport
        '
        Me.detlblAdvancedReport.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblAdvancedReport.Dpi = 254.0!
        Me.detlblAdvancedReport.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblAdvancedReport.LocationFloat = New DevExpress.Utils.PointFloat(326.4268!, 348.0625!)
        Me.detlblAdvancedReport.Name = "detlblAdvancedReport"
        Me.detlblAdvancedReport.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblAdvancedReport.SizeF = New System.Drawing.SizeF(1493.177!, 47.83661!)
        Me.detlblAdvancedReport.StylePriority.UseBorders = False
        Me.detlblAdvancedReport.StylePriority.UseFont = False
        '
        'detlblSurveyNumber
        '
        Me.detlblSurveyNumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblSurveyNumber.Dpi = 254.0!
        Me.detlblSurveyNumber.LocationFloat = New DevExpress.Utils.PointFloat(732.5419!, 63.50004!)
        Me.detlblSurveyNumber.Name = "detlblSurveyNumber"
        Me.detlblSurveyNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblSurveyNumber.SizeF = New System.Drawing.SizeF(164.0415!, 47.83667!)
        Me.detlblSurveyNumber.StylePriority.UseBorders = False
        Me.detlblSurveyNumber.StylePriority.UseTextAlignment = False
        Me.detlblSurveyNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel7
        '
        Me.XrLabel7.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel7.Dpi = 254.0!
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(565.6976!, 63.50004!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(148.2396!, 47.83662!)
        Me.XrLabel7.StylePriority.UseBorders = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "Survey:"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblRunHours
        '
        Me.detlblRunHours.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblRunHours.Dpi = 254.0!
        Me.detlblRunHours.LocationFloat = New DevExpress.Utils.PointFloat(1656.781!, 281.9167!)
        Me.detlblRunHours.Name = "detlblRunHours"
        Me.detlblRunHours.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblRunHours.SizeF = New System.Drawing.SizeF(162.8226!, 47.83662!)
        Me.detlblRunHours.StylePriority.UseBorders = False
        Me.detlblRunHours.StylePriority.UseTextAlignment = False
        Me.detlblRunHours.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel13
        '
        Me.XrLabel13.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel13.Dpi = 254.0!
        Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(1430.885!, 281.9167!)
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel13.SizeF = New System.Drawing.SizeF(197.0835!, 47.83667!)
        Me.XrLabel13.StylePriority.UseBorders = False
        Me.XrLabel13.StylePriority.UseTextAlignment = False
        Me.XrLabel13.Text = "Run hours:"
        Me.XrLabel13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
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
        Me.XrLabel11.SizeF = New System.Drawing.SizeF(1828.0!, 47.84!)
        Me.XrLabel11.StylePriority.UseBackColor = False
        Me.XrLabel11.StylePriority.UseBorders = False
        Me.XrLabel11.StylePriority.UseFont = False
        Me.XrLabel11.StylePriority.UseTextAlignment = False
        Me.XrLabel11.Text = "Title/common data"
        Me.XrLabel11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblJobTitle
        '
        Me.detlblJobTitle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblJobTitle.Dpi = 254.0!
        Me.detlblJobTitle.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.detlblJobTitle.LocationFloat = New DevExpress.Utils.PointFloat(327.6462!, 132.2917!)
        Me.detlblJobTitle.Name = "detlblJobTitle"
        Me.detlblJobTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblJobTitle.SizeF = New System.Drawing.SizeF(1491.958!, 47.83667!)
        Me.detlblJobTitle.StylePriority.UseBorders = False
        Me.detlblJobTitle.StylePriority.UseFont = False
        '
        'detlblJobNumber
        '
        Me.detlblJobNumber.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblJobNumber.Dpi = 254.0!
        Me.detlblJobNumber.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblJobNumber.LocationFloat = New DevExpress.Utils.PointFloat(326.4268!, 63.5!)
        Me.detlblJobNumber.Name = "detlblJobNumber"
        Me.detlblJobNumber.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblJobNumber.SizeF = New System.Drawing.SizeF(216.9582!, 47.83667!)
        Me.detlblJobNumber.StylePriority.UseBorders = False
        Me.detlblJobNumber.StylePriority.UseFont = False
        Me.detlblJobNumber.StylePriority.UseTextAlignment = False
        Me.detlblJobNumber.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel1
        '
        Me.XrLabel1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(133.0728!, 63.5!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(173.6256!, 47.83667!)
        Me.XrLabel1.StylePriority.UseBorders = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Number:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detchkIsCriticalEquipment
        '
        Me.detchkIsCriticalEquipment.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detchkIsCriticalEquipment.Dpi = 254.0!
        Me.detchkIsCriticalEquipment.LocationFloat = New DevExpress.Utils.PointFloat(1379.89!, 56.0!)
        Me.detchkIsCriticalEquipment.Name = "detchkIsCriticalEquipment"
        Me.detchkIsCriticalEquipment.SizeF = New System.Drawing.SizeF(424.5207!, 58.42029!)
        Me.detchkIsCriticalEquipment.StylePriority.UseBorders = False
        Me.detchkIsCriticalEquipment.StylePriority.UseTextAlignment = False
        Me.detchkIsCriticalEquipment.Text = "Is critical equipment job"
        '
        'detlblDescription
        '
        Me.detlblDescription.Dpi = 254.0!
        Me.detlblDescription.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.detlblDescription.LocationFloat = New DevExpress.Utils.PointFloat(10.37624!, 1260.664!)
        Me.detlblDescription.Multiline = True
        Me.detlblDescription.Name = "detlblDescription"
        Me.detlblDescription.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDescription.SizeF = New System.Drawing.SizeF(1827.999!, 47.83691!)
        Me.detlblDescription.StylePriority.UseFont = False
        '
        'XrLabel31
        '
        Me.XrLabel31.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel31.Dpi = 254.0!
        Me.XrLabel31.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel31.LocationFloat = New DevExpress.Utils.PointFloat(10.37495!, 1197.913!)
        Me.XrLabel31.Name = "XrLabel31"
        Me.XrLabel31.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel31.SizeF = New System.Drawing.SizeF(500.0524!, 47.83667!)
        Me.XrLabel31.StylePriority.UseBorders = False
        Me.XrLabel31.StylePriority.UseFont = False
        Me.XrLabel31.StylePriority.UseTextAlignment = False
        Me.XrLabel31.Text = "JOB DESCRIPTION"
        Me.XrLabel31.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPanel2
        '
        Me.XrPanel2.BorderColor = System.Drawing.Color.Silver
        Me.XrPanel2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPanel2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblDueValueTo, Me.XrLabel9, Me.XrLabel30, Me.detlblLastReportValue, Me.detlblLastReportType, Me.XrLabel27, Me.detlblRunHoursAlert, Me.detlblDueType, Me.detlblReschedulingType, Me.XrLabel23, Me.WinControlContainer1, Me.detlblReschedulingValue, Me.XrLabel21, Me.detlblDueValueFrom, Me.XrLabel19, Me.detlblPeriodValue, Me.XrLabel17, Me.XrLabel16, Me.detlblPeriodType})
        Me.XrPanel2.Dpi = 254.0!
        Me.XrPanel2.LocationFloat = New DevExpress.Utils.PointFloat(941.9177!, 441.855!)
        Me.XrPanel2.Name = "XrPanel2"
        Me.XrPanel2.SizeF = New System.Drawing.SizeF(897.8641!, 737.5386!)
        Me.XrPanel2.StylePriority.UseBorderColor = False
        Me.XrPanel2.StylePriority.UseBorders = False
        '
        'detlblDueValueTo
        '
        Me.detlblDueValueTo.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblDueValueTo.Dpi = 254.0!
        Me.detlblDueValueTo.LocationFloat = New DevExpress.Utils.PointFloat(511.865!, 194.2825!)
        Me.detlblDueValueTo.Name = "detlblDueValueTo"
        Me.detlblDueValueTo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDueValueTo.SizeF = New System.Drawing.SizeF(195.7915!, 47.83667!)
        Me.detlblDueValueTo.StylePriority.UseBorders = False
        Me.detlblDueValueTo.StylePriority.UseTextAlignment = False
        Me.detlblDueValueTo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel9
        '
        Me.XrLabel9.BackColor = System.Drawing.Color.LightGray
        Me.XrLabel9.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel9.Dpi = 254.0!
        Me.XrLabel9.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel9.LocationFloat = New DevExpress.Utils.PointFloat(1.218994!, 6.103516E-05!)
        Me.XrLabel9.Name = "XrLabel9"
        Me.XrLabel9.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel9.SizeF = New System.Drawing.SizeF(896.6454!, 47.83655!)
        Me.XrLabel9.StylePriority.UseBackColor = False
        Me.XrLabel9.StylePriority.UseBorders = False
        Me.XrLabel9.StylePriority.UseFont = False
        Me.XrLabel9.StylePriority.UseTextAlignment = False
        Me.XrLabel9.Text = "Period"
        Me.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel30
        '
        Me.XrLabel30.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel30.Dpi = 254.0!
        Me.XrLabel30.LocationFloat = New DevExpress.Utils.PointFloat(25.00025!, 259.4299!)
        Me.XrLabel30.Name = "XrLabel30"
        Me.XrLabel30.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel30.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel30.StylePriority.UseBorders = False
        Me.XrLabel30.StylePriority.UseTextAlignment = False
        Me.XrLabel30.Text = "Last report:"
        Me.XrLabel30.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblLastReportValue
        '
        Me.detlblLastReportValue.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblLastReportValue.Dpi = 254.0!
        Me.detlblLastReportValue.LocationFloat = New DevExpress.Utils.PointFloat(302.7709!, 259.4298!)
        Me.detlblLastReportValue.Name = "detlblLastReportValue"
        Me.detlblLastReportValue.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblLastReportValue.SizeF = New System.Drawing.SizeF(195.7915!, 47.83667!)
        Me.detlblLastReportValue.StylePriority.UseBorders = False
        Me.detlblLastReportValue.StylePriority.UseTextAlignment = False
        Me.detlblLastReportValue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblLastReportType
        '
        Me.detlblLastReportType.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblLastReportType.Dpi = 254.0!
        Me.detlblLastReportType.LocationFloat = New DevExpress.Utils.PointFloat(511.8649!, 259.4299!)
        Me.detlblLastReportType.Name = "detlblLastReportType"
        Me.detlblLastReportType.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblLastReportType.SizeF = New System.Drawing.SizeF(164.0415!, 47.8367!)
        Me.detlblLastReportType.StylePriority.UseBorders = False
        Me.detlblLastReportType.StylePriority.UseTextAlignment = False
        Me.detlblLastReportType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel27
        '
        Me.XrLabel27.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel27.Dpi = 254.0!
        Me.XrLabel27.LocationFloat = New DevExpress.Utils.PointFloat(25.00033!, 389.7245!)
        Me.XrLabel27.Name = "XrLabel27"
        Me.XrLabel27.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel27.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel27.StylePriority.UseBorders = False
        Me.XrLabel27.StylePriority.UseTextAlignment = False
        Me.XrLabel27.Text = "Run alert [%]:"
        Me.XrLabel27.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblRunHoursAlert
        '
        Me.detlblRunHoursAlert.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblRunHoursAlert.Dpi = 254.0!
        Me.detlblRunHoursAlert.LocationFloat = New DevExpress.Utils.PointFloat(302.7711!, 389.7245!)
        Me.detlblRunHoursAlert.Name = "detlblRunHoursAlert"
        Me.detlblRunHoursAlert.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblRunHoursAlert.SizeF = New System.Drawing.SizeF(195.7915!, 47.83664!)
        Me.detlblRunHoursAlert.StylePriority.UseBorders = False
        Me.detlblRunHoursAlert.StylePriority.UseTextAlignment = False
        Me.detlblRunHoursAlert.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblDueType
        '
        Me.detlblDueType.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblDueType.Dpi = 254.0!
        Me.detlblDueType.LocationFloat = New DevExpress.Utils.PointFloat(724.0199!, 194.2825!)
        Me.detlblDueType.Name = "detlblDueType"
        Me.detlblDueType.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDueType.SizeF = New System.Drawing.SizeF(164.0415!, 47.8367!)
        Me.detlblDueType.StylePriority.UseBorders = False
        Me.detlblDueType.StylePriority.UseTextAlignment = False
        Me.detlblDueType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblReschedulingType
        '
        Me.detlblReschedulingType.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblReschedulingType.Dpi = 254.0!
        Me.detlblReschedulingType.LocationFloat = New DevExpress.Utils.PointFloat(511.8651!, 324.5772!)
        Me.detlblReschedulingType.Name = "detlblReschedulingType"
        Me.detlblReschedulingType.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblReschedulingType.SizeF = New System.Drawing.SizeF(164.0415!, 47.8367!)
        Me.detlblReschedulingType.StylePriority.UseBorders = False
        Me.detlblReschedulingType.StylePriority.UseTextAlignment = False
        Me.detlblReschedulingType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel23
        '
        Me.XrLabel23.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel23.Dpi = 254.0!
        Me.XrLabel23.LocationFloat = New DevExpress.Utils.PointFloat(25.00033!, 454.8718!)
        Me.XrLabel23.Name = "XrLabel23"
        Me.XrLabel23.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel23.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel23.StylePriority.UseBorders = False
        Me.XrLabel23.StylePriority.UseTextAlignment = False
        Me.XrLabel23.Text = "Percent gone:"
        Me.XrLabel23.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblReschedulingValue
        '
        Me.detlblReschedulingValue.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblReschedulingValue.Dpi = 254.0!
        Me.detlblReschedulingValue.LocationFloat = New DevExpress.Utils.PointFloat(302.7709!, 324.5771!)
        Me.detlblReschedulingValue.Name = "detlblReschedulingValue"
        Me.detlblReschedulingValue.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblReschedulingValue.SizeF = New System.Drawing.SizeF(195.7915!, 47.8367!)
        Me.detlblReschedulingValue.StylePriority.UseBorders = False
        Me.detlblReschedulingValue.StylePriority.UseTextAlignment = False
        Me.detlblReschedulingValue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel21
        '
        Me.XrLabel21.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel21.Dpi = 254.0!
        Me.XrLabel21.LocationFloat = New DevExpress.Utils.PointFloat(25.00009!, 324.5772!)
        Me.XrLabel21.Name = "XrLabel21"
        Me.XrLabel21.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel21.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel21.StylePriority.UseBorders = False
        Me.XrLabel21.StylePriority.UseTextAlignment = False
        Me.XrLabel21.Text = "Rescheduling:"
        Me.XrLabel21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblDueValueFrom
        '
        Me.detlblDueValueFrom.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblDueValueFrom.Dpi = 254.0!
        Me.detlblDueValueFrom.LocationFloat = New DevExpress.Utils.PointFloat(302.7709!, 194.2825!)
        Me.detlblDueValueFrom.Name = "detlblDueValueFrom"
        Me.detlblDueValueFrom.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDueValueFrom.SizeF = New System.Drawing.SizeF(195.7915!, 47.83667!)
        Me.detlblDueValueFrom.StylePriority.UseBorders = False
        Me.detlblDueValueFrom.StylePriority.UseTextAlignment = False
        Me.detlblDueValueFrom.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel19
        '
        Me.XrLabel19.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel19.Dpi = 254.0!
        Me.XrLabel19.LocationFloat = New DevExpress.Utils.PointFloat(25.00009!, 194.2826!)
        Me.XrLabel19.Name = "XrLabel19"
        Me.XrLabel19.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel19.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel19.StylePriority.UseBorders = False
        Me.XrLabel19.StylePriority.UseTextAlignment = False
        Me.XrLabel19.Text = "Due window:"
        Me.XrLabel19.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblPeriodValue
        '
        Me.detlblPeriodValue.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblPeriodValue.Dpi = 254.0!
        Me.detlblPeriodValue.LocationFloat = New DevExpress.Utils.PointFloat(302.7709!, 129.1353!)
        Me.detlblPeriodValue.Name = "detlblPeriodValue"
        Me.detlblPeriodValue.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblPeriodValue.SizeF = New System.Drawing.SizeF(195.7915!, 47.83664!)
        Me.detlblPeriodValue.StylePriority.UseBorders = False
        Me.detlblPeriodValue.StylePriority.UseTextAlignment = False
        Me.detlblPeriodValue.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel17
        '
        Me.XrLabel17.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel17.Dpi = 254.0!
        Me.XrLabel17.LocationFloat = New DevExpress.Utils.PointFloat(25.00009!, 129.1353!)
        Me.XrLabel17.Name = "XrLabel17"
        Me.XrLabel17.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel17.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel17.StylePriority.UseBorders = False
        Me.XrLabel17.StylePriority.UseTextAlignment = False
        Me.XrLabel17.Text = "Period value:"
        Me.XrLabel17.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel16
        '
        Me.XrLabel16.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel16.Dpi = 254.0!
        Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(25.00001!, 63.98794!)
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel16.SizeF = New System.Drawing.SizeF(253.9998!, 47.83667!)
        Me.XrLabel16.StylePriority.UseBorders = False
        Me.XrLabel16.StylePriority.UseTextAlignment = False
        Me.XrLabel16.Text = "Period type:"
        Me.XrLabel16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblPeriodType
        '
        Me.detlblPeriodType.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblPeriodType.Dpi = 254.0!
        Me.detlblPeriodType.LocationFloat = New DevExpress.Utils.PointFloat(302.7711!, 63.98794!)
        Me.detlblPeriodType.Name = "detlblPeriodType"
        Me.detlblPeriodType.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblPeriodType.SizeF = New System.Drawing.SizeF(259.2915!, 47.83667!)
        Me.detlblPeriodType.StylePriority.UseBorders = False
        Me.detlblPeriodType.StylePriority.UseTextAlignment = False
        Me.detlblPeriodType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPanel1
        '
        Me.XrPanel1.BorderColor = System.Drawing.Color.Silver
        Me.XrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel6, Me.detlblConfirmRequired, Me.XrLabel14, Me.detlblIncharged, Me.XrLabel12, Me.detlblDepartment, Me.XrLabel10, Me.detlblJobType, Me.XrLabel8})
        Me.XrPanel1.Dpi = 254.0!
        Me.XrPanel1.LocationFloat = New DevExpress.Utils.PointFloat(10.37578!, 441.855!)
        Me.XrPanel1.Name = "XrPanel1"
        Me.XrPanel1.SizeF = New System.Drawing.SizeF(911.3018!, 336.0208!)
        Me.XrPanel1.StylePriority.UseBorderColor = False
        Me.XrPanel1.StylePriority.UseBorders = False
        '
        'XrLabel6
        '
        Me.XrLabel6.BackColor = System.Drawing.Color.LightGray
        Me.XrLabel6.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(911.3018!, 47.83661!)
        Me.XrLabel6.StylePriority.UseBackColor = False
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "General"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblConfirmRequired
        '
        Me.detlblConfirmRequired.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblConfirmRequired.Dpi = 254.0!
        Me.detlblConfirmRequired.LocationFloat = New DevExpress.Utils.PointFloat(325.6456!, 259.43!)
        Me.detlblConfirmRequired.Name = "detlblConfirmRequired"
        Me.detlblConfirmRequired.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblConfirmRequired.SizeF = New System.Drawing.SizeF(424.5206!, 47.8367!)
        Me.detlblConfirmRequired.StylePriority.UseBorders = False
        Me.detlblConfirmRequired.StylePriority.UseTextAlignment = False
        Me.detlblConfirmRequired.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel14
        '
        Me.XrLabel14.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel14.Dpi = 254.0!
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 194.2826!)
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel14.SizeF = New System.Drawing.SizeF(292.2917!, 47.83667!)
        Me.XrLabel14.StylePriority.UseBorders = False
        Me.XrLabel14.StylePriority.UseTextAlignment = False
        Me.XrLabel14.Text = "Incharged:"
        Me.XrLabel14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblIncharged
        '
        Me.detlblIncharged.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblIncharged.Dpi = 254.0!
        Me.detlblIncharged.LocationFloat = New DevExpress.Utils.PointFloat(325.6457!, 194.2826!)
        Me.detlblIncharged.Name = "detlblIncharged"
        Me.detlblIncharged.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblIncharged.SizeF = New System.Drawing.SizeF(424.5207!, 47.8367!)
        Me.detlblIncharged.StylePriority.UseBorders = False
        Me.detlblIncharged.StylePriority.UseTextAlignment = False
        Me.detlblIncharged.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel12
        '
        Me.XrLabel12.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel12.Dpi = 254.0!
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 259.43!)
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel12.SizeF = New System.Drawing.SizeF(292.2917!, 47.8367!)
        Me.XrLabel12.StylePriority.UseBorders = False
        Me.XrLabel12.StylePriority.UseTextAlignment = False
        Me.XrLabel12.Text = "Confirm required:"
        Me.XrLabel12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblDepartment
        '
        Me.detlblDepartment.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblDepartment.Dpi = 254.0!
        Me.detlblDepartment.LocationFloat = New DevExpress.Utils.PointFloat(325.6456!, 63.98794!)
        Me.detlblDepartment.Name = "detlblDepartment"
        Me.detlblDepartment.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblDepartment.SizeF = New System.Drawing.SizeF(424.5207!, 47.83667!)
        Me.detlblDepartment.StylePriority.UseBorders = False
        Me.detlblDepartment.StylePriority.UseTextAlignment = False
        Me.detlblDepartment.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel10
        '
        Me.XrLabel10.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel10.Dpi = 254.0!
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 63.98794!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(292.2917!, 47.83667!)
        Me.XrLabel10.StylePriority.UseBorders = False
        Me.XrLabel10.StylePriority.UseTextAlignment = False
        Me.XrLabel10.Text = "Department:"
        Me.XrLabel10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'detlblJobType
        '
        Me.detlblJobType.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.detlblJobType.Dpi = 254.0!
        Me.detlblJobType.LocationFloat = New DevExpress.Utils.PointFloat(325.6456!, 129.1353!)
        Me.detlblJobType.Name = "detlblJobType"
        Me.detlblJobType.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblJobType.SizeF = New System.Drawing.SizeF(424.5206!, 47.8367!)
        Me.detlblJobType.StylePriority.UseBorders = False
        Me.detlblJobType.StylePriority.UseTextAlignment = False
        Me.detlblJobType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel8.Dpi = 254.0!
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(14.62487!, 129.1353!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(292.2917!, 47.8367!)
        Me.XrLabel8.StylePriority.UseBorders = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "Job type:"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblVesselName, Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1289.667!, 76.72916!)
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
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1332.5!, 10.91003!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo1.PageInfo = CType(16, DevExpress.XtraPrinting.PageInfo)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(322.7916!, 44.97916!)
        Me.XrPageInfo1.StylePriority.UseFont = False
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        Me.XrPageInfo1.TextFormatString = "{0:yyyy-MM-dd HH:mm}"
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
        Me.XrPageInfo2.LocationFloat = New DevExpress.Utils.PointFloat(1686.542!, 10.91003!)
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
        Me.fotlblCreatedBy.SizeF = New System.Drawing.SizeF(822.854!, 47.625!)
        Me.fotlblCreatedBy.StylePriority.UseFont = False
        Me.fotlblCreatedBy.StylePriority.UseTextAlignment = False
        Me.fotlblCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel25
        '
        Me.XrLabel25.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel25.Dpi = 254.0!
        Me.XrLabel25.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel25.LocationFloat = New DevExpress.Utils.PointFloat(11.37424!, 1333.783!)
        Me.XrLabel25.Name = "XrLabel25"
        Me.XrLabel25.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel25.SizeF = New System.Drawing.SizeF(500.0524!, 47.83667!)
        Me.XrLabel25.StylePriority.UseBorders = False
        Me.XrLabel25.StylePriority.UseFont = False
        Me.XrLabel25.StylePriority.UseTextAlignment = False
        Me.XrLabel25.Text = "NOTES"
        Me.XrLabel25.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblNotes
        '
        Me.detlblNotes.Dpi = 254.0!
        Me.detlblNotes.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.detlblNotes.LocationFloat = New DevExpress.Utils.PointFloat(11.37553!, 1396.534!)
        Me.detlblNotes.Multiline = True
        Me.detlblNotes.Name = "detlblNotes"
        Me.detlblNotes.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblNotes.SizeF = New System.Drawing.SizeF(1827.999!, 47.83691!)
        Me.detlblNotes.StylePriority.UseFont = False
        '
        'subrepReports
        '
        Me.subrepReports.Dpi = 254.0!
        Me.subrepReports.LocationFloat = New DevExpress.Utils.PointFloat(10.37495!, 1469.673!)
        Me.subrepReports.Name = "subrepReports"
        Me.subrepReports.SizeF = New System.Drawing.SizeF(1828.0!, 58.42004!)
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.Dpi = 254.0!
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(302.7711!, 454.8718!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(259.2916!, 47.83667!)
        Me.WinControlContainer1.WinControl = Me.detprogAlreadyGone
        '
        'detprogAlreadyGone
        '
        Me.detprogAlreadyGone.EditValue = "50"
        Me.detprogAlreadyGone.Location = New System.Drawing.Point(6, 51)
        Me.detprogAlreadyGone.Margin = New System.Windows.Forms.Padding(2)
        Me.detprogAlreadyGone.Name = "detprogAlreadyGone"
        Me.detprogAlreadyGone.Properties.AllowFocused = False
        Me.detprogAlreadyGone.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.detprogAlreadyGone.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.detprogAlreadyGone.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.detprogAlreadyGone.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.detprogAlreadyGone.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.detprogAlreadyGone.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.detprogAlreadyGone.Properties.PercentView = False
        Me.detprogAlreadyGone.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.detprogAlreadyGone.Properties.ShowTitle = True
        Me.detprogAlreadyGone.Properties.StartColor = System.Drawing.Color.Green
        Me.detprogAlreadyGone.Properties.Step = 1
        Me.detprogAlreadyGone.Size = New System.Drawing.Size(96, 16)
        Me.detprogAlreadyGone.TabIndex = 0
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 76.72916!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'repJobSingle
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.DisplayName = "Job details"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!)
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 124.0!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 31.75!
        Me.Version = "22.2"
        CType(Me.detprogAlreadyGone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblLayoutTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblJobTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblLayoutNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblJobNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblComponent As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAdvancedReport As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblSurveyNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents detlblDepartment As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblJobType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detchkIsCriticalEquipment As DevExpress.XtraReports.UI.XRCheckBox
    Friend WithEvents detlblConfirmRequired As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblIncharged As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel2 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents detlblPeriodValue As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel17 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblPeriodType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblDueValueFrom As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel21 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblReschedulingValue As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel23 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents detprogAlreadyGone As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents detlblDueType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblReschedulingType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel30 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblLastReportValue As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblLastReportType As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel27 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblRunHoursAlert As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblDescription As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel31 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblRunHours As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel3 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPanel4 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblLocation As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel20 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblRangeLow As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel24 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNCode As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel26 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblRangeHigh As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel29 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblUnitL As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblUnitH As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNFunction As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel28 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblAPNNumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel22 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblCENumber As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel32 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel18 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblDueValueTo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents subrepReports As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents XrLabel25 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblNotes As DevExpress.XtraReports.UI.XRLabel
End Class
