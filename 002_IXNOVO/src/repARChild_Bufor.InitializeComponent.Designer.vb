Partial Class repARChild_Bufor
    Inherits DevExpress.XtraReports.UI.XtraReport

    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repARChild_Bufor))
        Dim watermark1 As DevExpress.XtraReports.UI.XRWatermark = New DevExpress.XtraReports.UI.XRWatermark()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.ReportComments = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.FormVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportDateField = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportPlaceField = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow8 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow9 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow10 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow11 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow12 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow13 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow14 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow15 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow16 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow17 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow18 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow19 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow20 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow21 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow22 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow23 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow24 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow25 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow26 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow27 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell140 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtcellString1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell141 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtcellString2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell142 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell22 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell23 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell24 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell143 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment01 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk01N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk01B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk01G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell144 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell25 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell26 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell29 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell145 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell30 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell31 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment02 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk02N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk02B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk02G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell146 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell35 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell36 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell39 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell147 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell40 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell41 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment03 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk03N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk03B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk03G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell148 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell45 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell46 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell49 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell149 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell50 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell51 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment04 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk04N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk04B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk04G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell150 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell55 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell56 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell59 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell151 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell60 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell61 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment05 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk05N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk05B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk05G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell152 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell65 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell66 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell69 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell153 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell70 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell71 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment06 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk06N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk06B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk06G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell154 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell75 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell76 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell79 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell155 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell80 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell81 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment07 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk07N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk07B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk07G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell156 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell85 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell86 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell89 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell157 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell90 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell91 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment08 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk08N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk08B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk08G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell158 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell95 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell96 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell99 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell159 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell100 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell101 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment09 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk09N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk09B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk09G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell160 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell105 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell106 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell109 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell161 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell110 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell111 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Comment10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.Chk10N = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk10B = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.Chk10G = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTableCell162 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell115 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell116 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell119 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.IdentificationNumberField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.LineLocationField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 155.7874!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.ReportComments, Me.XrLabel3, Me.XrLabel7, Me.FormVersion, Me.XrTable1, Me.XrLabel6, Me.XrLabel5, Me.XrLabel4, Me.XrTable2, Me.XrLabel2, Me.XrLabel1, Me.ReportDateField, Me.ReportPlaceField})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 2211.255!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'ReportComments
        '
        Me.ReportComments.BackColor = System.Drawing.Color.GhostWhite
        Me.ReportComments.BorderDashStyle = DevExpress.XtraPrinting.BorderDashStyle.Dot
        Me.ReportComments.Borders = DevExpress.XtraPrinting.BorderSide.Bottom
        Me.ReportComments.Dpi = 254.0!
        Me.ReportComments.EditOptions.Enabled = True
        Me.ReportComments.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ReportComments.LocationFloat = New DevExpress.Utils.PointFloat(0.0007105509!, 2128.585!)
        Me.ReportComments.Multiline = True
        Me.ReportComments.Name = "ReportComments"
        Me.ReportComments.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.ReportComments.Scripts.OnDraw = "txtLabelText_Draw"
        Me.ReportComments.SizeF = New System.Drawing.SizeF(1841.0!, 82.67041!)
        Me.ReportComments.StylePriority.UseBorderDashStyle = False
        Me.ReportComments.StylePriority.UseBorders = False
        Me.ReportComments.StylePriority.UseFont = False
        Me.ReportComments.StylePriority.UseTextAlignment = False
        Me.ReportComments.Tag = "String"
        Me.ReportComments.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0007105509!, 2080.748!)
        Me.XrLabel3.Multiline = True
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(697.4993!, 47.83691!)
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Comments"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel7
        '
        Me.XrLabel7.Dpi = 254.0!
        Me.XrLabel7.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel7.ForeColor = System.Drawing.Color.Red
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(0.0007105509!, 397.2067!)
        Me.XrLabel7.Multiline = True
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(1841.0!, 58.42!)
        Me.XrLabel7.StylePriority.UseFont = False
        Me.XrLabel7.StylePriority.UseForeColor = False
        Me.XrLabel7.StylePriority.UseTextAlignment = False
        Me.XrLabel7.Text = "If condition items: 1,2,3,4 set to ""NO"" then Pilot ladder/ Lifesaving ladder MUST" &
    " NOT BE USED"
        Me.XrLabel7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'FormVersion
        '
        Me.FormVersion.Dpi = 254.0!
        Me.FormVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.0006459554!, 0.4200002!)
        Me.FormVersion.Multiline = True
        Me.FormVersion.Name = "FormVersion"
        Me.FormVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.FormVersion.SizeF = New System.Drawing.SizeF(184.15!, 58.42!)
        Me.FormVersion.StylePriority.UseTextAlignment = False
        Me.FormVersion.Text = "2.0"
        Me.FormVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.FormVersion.Visible = False
        '
        'XrTable1
        '
        Me.XrTable1.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrTable1.Dpi = 254.0!
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 512.155!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow2, Me.XrTableRow6, Me.XrTableRow8, Me.XrTableRow7, Me.XrTableRow9, Me.XrTableRow10, Me.XrTableRow11, Me.XrTableRow12, Me.XrTableRow13, Me.XrTableRow14, Me.XrTableRow15, Me.XrTableRow16, Me.XrTableRow17, Me.XrTableRow18, Me.XrTableRow19, Me.XrTableRow20, Me.XrTableRow21, Me.XrTableRow22, Me.XrTableRow23, Me.XrTableRow24, Me.XrTableRow25, Me.XrTableRow26, Me.XrTableRow27})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(1841.0!, 1542.963!)
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.Tag = "Table"
        '
        'XrLabel6
        '
        Me.XrLabel6.Dpi = 254.0!
        Me.XrLabel6.Font = New DevExpress.Drawing.DXFont("Arial", 10.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(0.0006459554!, 101.8833!)
        Me.XrLabel6.Multiline = True
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(1841.0!, 58.41998!)
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "Pilot ladder/ Lifesaving ladder condition report"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel5
        '
        Me.XrLabel5.Dpi = 254.0!
        Me.XrLabel5.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 453.735!)
        Me.XrLabel5.Multiline = True
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(1841.0!, 58.42!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "If condition set to ""NO"" then additional comments are reqired in a field ""Commen" &
    "ts"""
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 10.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0007105509!, 338.7867!)
        Me.XrLabel4.Multiline = True
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(296.3333!, 58.41998!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "IMPORTANT:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTable2
        '
        Me.XrTable2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrTable2.Dpi = 254.0!
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 211.7867!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3, Me.XrTableRow1})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(1841.0!, 127.0!)
        Me.XrTable2.StylePriority.UseBorders = False
        Me.XrTable2.StylePriority.UseTextAlignment = False
        Me.XrTable2.Tag = "Table"
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(1504.1!, 0.0!)
        Me.XrLabel2.Multiline = True
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(112.5339!, 58.42001!)
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Date:"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(858.2312!, 0.0!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(184.15!, 58.42!)
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Place:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'ReportDateField
        '
        Me.ReportDateField.BackColor = System.Drawing.Color.GhostWhite
        Me.ReportDateField.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.ReportDateField.Dpi = 254.0!
        Me.ReportDateField.EditOptions.EditorName = "Date"
        Me.ReportDateField.EditOptions.Enabled = True
        Me.ReportDateField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ReportDateField.LocationFloat = New DevExpress.Utils.PointFloat(1616.634!, 0.4200002!)
        Me.ReportDateField.Name = "ReportDateField"
        Me.ReportDateField.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.ReportDateField.Scripts.OnDraw = "txtLabelText_Draw"
        Me.ReportDateField.SizeF = New System.Drawing.SizeF(224.3667!, 58.0!)
        Me.ReportDateField.StylePriority.UseBorders = False
        Me.ReportDateField.StylePriority.UseFont = False
        Me.ReportDateField.StylePriority.UseTextAlignment = False
        Me.ReportDateField.Tag = "Date"
        Me.ReportDateField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.ReportDateField.TextFormatString = "{0:yyyy-MM-dd}"
        '
        'ReportPlaceField
        '
        Me.ReportPlaceField.BackColor = System.Drawing.Color.GhostWhite
        Me.ReportPlaceField.Bookmark = "NoEmpty"
        Me.ReportPlaceField.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.ReportPlaceField.Dpi = 254.0!
        Me.ReportPlaceField.EditOptions.Enabled = True
        Me.ReportPlaceField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ReportPlaceField.LocationFloat = New DevExpress.Utils.PointFloat(1042.381!, 0.4200002!)
        Me.ReportPlaceField.Name = "ReportPlaceField"
        Me.ReportPlaceField.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.ReportPlaceField.Scripts.OnDraw = "txtLabelText_Draw"
        Me.ReportPlaceField.SizeF = New System.Drawing.SizeF(461.7191!, 58.0!)
        Me.ReportPlaceField.StylePriority.UseBorders = False
        Me.ReportPlaceField.StylePriority.UseFont = False
        Me.ReportPlaceField.StylePriority.UseTextAlignment = False
        Me.ReportPlaceField.Tag = "String"
        Me.ReportPlaceField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell140, Me.XrTableCell3, Me.XrTableCell4, Me.txtcellString1})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableRow6
        '
        Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell141, Me.XrTableCell11, Me.XrTableCell12, Me.XrTableCell13, Me.XrTableCell14, Me.txtcellString2})
        Me.XrTableRow6.Dpi = 254.0!
        Me.XrTableRow6.Name = "XrTableRow6"
        Me.XrTableRow6.Weight = 1.0R
        '
        'XrTableRow8
        '
        Me.XrTableRow8.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell142, Me.XrTableCell20, Me.XrTableCell21, Me.XrTableCell22, Me.XrTableCell23, Me.XrTableCell24})
        Me.XrTableRow8.Dpi = 254.0!
        Me.XrTableRow8.Name = "XrTableRow8"
        Me.XrTableRow8.Weight = 1.0R
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell143, Me.XrTableCell15, Me.XrTableCell16, Me.Comment01})
        Me.XrTableRow7.Dpi = 254.0!
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Weight = 1.0R
        '
        'XrTableRow9
        '
        Me.XrTableRow9.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell144, Me.XrTableCell25, Me.XrTableCell26, Me.XrTableCell29})
        Me.XrTableRow9.Dpi = 254.0!
        Me.XrTableRow9.Name = "XrTableRow9"
        Me.XrTableRow9.Weight = 1.0R
        '
        'XrTableRow10
        '
        Me.XrTableRow10.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell145, Me.XrTableCell30, Me.XrTableCell31, Me.Comment02})
        Me.XrTableRow10.Dpi = 254.0!
        Me.XrTableRow10.Name = "XrTableRow10"
        Me.XrTableRow10.Weight = 1.0R
        '
        'XrTableRow11
        '
        Me.XrTableRow11.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell146, Me.XrTableCell35, Me.XrTableCell36, Me.XrTableCell39})
        Me.XrTableRow11.Dpi = 254.0!
        Me.XrTableRow11.Name = "XrTableRow11"
        Me.XrTableRow11.Weight = 1.0R
        '
        'XrTableRow12
        '
        Me.XrTableRow12.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell147, Me.XrTableCell40, Me.XrTableCell41, Me.Comment03})
        Me.XrTableRow12.Dpi = 254.0!
        Me.XrTableRow12.Name = "XrTableRow12"
        Me.XrTableRow12.Weight = 1.0R
        '
        'XrTableRow13
        '
        Me.XrTableRow13.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell148, Me.XrTableCell45, Me.XrTableCell46, Me.XrTableCell49})
        Me.XrTableRow13.Dpi = 254.0!
        Me.XrTableRow13.Name = "XrTableRow13"
        Me.XrTableRow13.Weight = 1.0R
        '
        'XrTableRow14
        '
        Me.XrTableRow14.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell149, Me.XrTableCell50, Me.XrTableCell51, Me.Comment04})
        Me.XrTableRow14.Dpi = 254.0!
        Me.XrTableRow14.Name = "XrTableRow14"
        Me.XrTableRow14.Weight = 1.0R
        '
        'XrTableRow15
        '
        Me.XrTableRow15.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell150, Me.XrTableCell55, Me.XrTableCell56, Me.XrTableCell59})
        Me.XrTableRow15.Dpi = 254.0!
        Me.XrTableRow15.Name = "XrTableRow15"
        Me.XrTableRow15.Weight = 1.0R
        '
        'XrTableRow16
        '
        Me.XrTableRow16.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell151, Me.XrTableCell60, Me.XrTableCell61, Me.Comment05})
        Me.XrTableRow16.Dpi = 254.0!
        Me.XrTableRow16.Name = "XrTableRow16"
        Me.XrTableRow16.Weight = 1.0R
        '
        'XrTableRow17
        '
        Me.XrTableRow17.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell152, Me.XrTableCell65, Me.XrTableCell66, Me.XrTableCell69})
        Me.XrTableRow17.Dpi = 254.0!
        Me.XrTableRow17.Name = "XrTableRow17"
        Me.XrTableRow17.Weight = 1.0R
        '
        'XrTableRow18
        '
        Me.XrTableRow18.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell153, Me.XrTableCell70, Me.XrTableCell71, Me.Comment06})
        Me.XrTableRow18.Dpi = 254.0!
        Me.XrTableRow18.Name = "XrTableRow18"
        Me.XrTableRow18.Weight = 1.0R
        '
        'XrTableRow19
        '
        Me.XrTableRow19.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell154, Me.XrTableCell75, Me.XrTableCell76, Me.XrTableCell79})
        Me.XrTableRow19.Dpi = 254.0!
        Me.XrTableRow19.Name = "XrTableRow19"
        Me.XrTableRow19.Weight = 1.0R
        '
        'XrTableRow20
        '
        Me.XrTableRow20.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell155, Me.XrTableCell80, Me.XrTableCell81, Me.Comment07})
        Me.XrTableRow20.Dpi = 254.0!
        Me.XrTableRow20.Name = "XrTableRow20"
        Me.XrTableRow20.Weight = 1.0R
        '
        'XrTableRow21
        '
        Me.XrTableRow21.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell156, Me.XrTableCell85, Me.XrTableCell86, Me.XrTableCell89})
        Me.XrTableRow21.Dpi = 254.0!
        Me.XrTableRow21.Name = "XrTableRow21"
        Me.XrTableRow21.Weight = 1.0R
        '
        'XrTableRow22
        '
        Me.XrTableRow22.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell157, Me.XrTableCell90, Me.XrTableCell91, Me.Comment08})
        Me.XrTableRow22.Dpi = 254.0!
        Me.XrTableRow22.Name = "XrTableRow22"
        Me.XrTableRow22.Weight = 1.0R
        '
        'XrTableRow23
        '
        Me.XrTableRow23.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell158, Me.XrTableCell95, Me.XrTableCell96, Me.XrTableCell99})
        Me.XrTableRow23.Dpi = 254.0!
        Me.XrTableRow23.Name = "XrTableRow23"
        Me.XrTableRow23.Weight = 1.0R
        '
        'XrTableRow24
        '
        Me.XrTableRow24.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell159, Me.XrTableCell100, Me.XrTableCell101, Me.Comment09})
        Me.XrTableRow24.Dpi = 254.0!
        Me.XrTableRow24.Name = "XrTableRow24"
        Me.XrTableRow24.Weight = 1.0R
        '
        'XrTableRow25
        '
        Me.XrTableRow25.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell160, Me.XrTableCell105, Me.XrTableCell106, Me.XrTableCell109})
        Me.XrTableRow25.Dpi = 254.0!
        Me.XrTableRow25.Name = "XrTableRow25"
        Me.XrTableRow25.Weight = 1.0R
        '
        'XrTableRow26
        '
        Me.XrTableRow26.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell161, Me.XrTableCell110, Me.XrTableCell111, Me.Comment10})
        Me.XrTableRow26.Dpi = 254.0!
        Me.XrTableRow26.Name = "XrTableRow26"
        Me.XrTableRow26.Weight = 1.0R
        '
        'XrTableRow27
        '
        Me.XrTableRow27.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell162, Me.XrTableCell115, Me.XrTableCell116, Me.XrTableCell119})
        Me.XrTableRow27.Dpi = 254.0!
        Me.XrTableRow27.Name = "XrTableRow27"
        Me.XrTableRow27.Weight = 1.0R
        '
        'XrTableCell140
        '
        Me.XrTableCell140.Dpi = 254.0!
        Me.XrTableCell140.Multiline = True
        Me.XrTableCell140.Name = "XrTableCell140"
        Me.XrTableCell140.RowSpan = 3
        Me.XrTableCell140.StylePriority.UseTextAlignment = False
        Me.XrTableCell140.Text = "No"
        Me.XrTableCell140.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell140.Weight = 0.3153790958275928R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Multiline = True
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.RowSpan = 3
        Me.XrTableCell3.StylePriority.UseTextAlignment = False
        Me.XrTableCell3.Text = "Condition item"
        Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell3.Weight = 2.8717122289967203R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Multiline = True
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseTextAlignment = False
        Me.XrTableCell4.Text = "Condition"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell4.Weight = 0.9172531038875846R
        '
        'txtcellString1
        '
        Me.txtcellString1.BackColor = System.Drawing.Color.Transparent
        Me.txtcellString1.Dpi = 254.0!
        Me.txtcellString1.Name = "txtcellString1"
        Me.txtcellString1.RowSpan = 3
        Me.txtcellString1.StylePriority.UseBackColor = False
        Me.txtcellString1.StylePriority.UseTextAlignment = False
        Me.txtcellString1.Text = "Comments"
        Me.txtcellString1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.txtcellString1.Weight = 1.524532397525012R
        '
        'XrTableCell141
        '
        Me.XrTableCell141.Dpi = 254.0!
        Me.XrTableCell141.Multiline = True
        Me.XrTableCell141.Name = "XrTableCell141"
        Me.XrTableCell141.Weight = 0.3753383421773937R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Dpi = 254.0!
        Me.XrTableCell11.Multiline = True
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Text = "XrTableCell3"
        Me.XrTableCell11.Weight = 3.4176754836667236R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Angle = 90.0!
        Me.XrTableCell12.Dpi = 254.0!
        Me.XrTableCell12.KeepTogether = True
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.RowSpan = 2
        Me.XrTableCell12.StylePriority.UseTextAlignment = False
        Me.XrTableCell12.Text = "YES"
        Me.XrTableCell12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell12.Weight = 0.36387974541735746R
        Me.XrTableCell12.WordWrap = False
        '
        'XrTableCell13
        '
        Me.XrTableCell13.Angle = 90.0!
        Me.XrTableCell13.Dpi = 254.0!
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.RowSpan = 2
        Me.XrTableCell13.StylePriority.UseTextAlignment = False
        Me.XrTableCell13.Text = "NO"
        Me.XrTableCell13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell13.Weight = 0.3638797459662008R
        Me.XrTableCell13.WordWrap = False
        '
        'XrTableCell14
        '
        Me.XrTableCell14.Angle = 90.0!
        Me.XrTableCell14.Dpi = 254.0!
        Me.XrTableCell14.Multiline = True
        Me.XrTableCell14.Name = "XrTableCell14"
        Me.XrTableCell14.RowSpan = 2
        Me.XrTableCell14.StylePriority.UseTextAlignment = False
        Me.XrTableCell14.Text = "N/A"
        Me.XrTableCell14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell14.Weight = 0.36387974804362566R
        '
        'txtcellString2
        '
        Me.txtcellString2.BackColor = System.Drawing.Color.Transparent
        Me.txtcellString2.Dpi = 254.0!
        Me.txtcellString2.Multiline = True
        Me.txtcellString2.Name = "txtcellString2"
        Me.txtcellString2.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.txtcellString2.StylePriority.UseBackColor = False
        Me.txtcellString2.Weight = 1.814373486242817R
        '
        'XrTableCell142
        '
        Me.XrTableCell142.Dpi = 254.0!
        Me.XrTableCell142.Multiline = True
        Me.XrTableCell142.Name = "XrTableCell142"
        Me.XrTableCell142.Weight = 0.3753383421773937R
        '
        'XrTableCell20
        '
        Me.XrTableCell20.Dpi = 254.0!
        Me.XrTableCell20.Multiline = True
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.Text = "XrTableCell20"
        Me.XrTableCell20.Weight = 3.4176754836667236R
        '
        'XrTableCell21
        '
        Me.XrTableCell21.Dpi = 254.0!
        Me.XrTableCell21.Multiline = True
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.Text = "XrTableCell21"
        Me.XrTableCell21.Weight = 0.36387974541735746R
        '
        'XrTableCell22
        '
        Me.XrTableCell22.Dpi = 254.0!
        Me.XrTableCell22.Multiline = True
        Me.XrTableCell22.Name = "XrTableCell22"
        Me.XrTableCell22.Text = "XrTableCell22"
        Me.XrTableCell22.Weight = 0.3638797459662008R
        '
        'XrTableCell23
        '
        Me.XrTableCell23.Dpi = 254.0!
        Me.XrTableCell23.Multiline = True
        Me.XrTableCell23.Name = "XrTableCell23"
        Me.XrTableCell23.Text = "XrTableCell23"
        Me.XrTableCell23.Weight = 0.36387974804362566R
        '
        'XrTableCell24
        '
        Me.XrTableCell24.BackColor = System.Drawing.Color.Transparent
        Me.XrTableCell24.Dpi = 254.0!
        Me.XrTableCell24.Multiline = True
        Me.XrTableCell24.Name = "XrTableCell24"
        Me.XrTableCell24.StylePriority.UseBackColor = False
        Me.XrTableCell24.Text = "XrTableCell24"
        Me.XrTableCell24.Weight = 1.814373486242817R
        '
        'XrTableCell143
        '
        Me.XrTableCell143.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrTableCell143.BorderColor = System.Drawing.Color.Black
        Me.XrTableCell143.Dpi = 254.0!
        Me.XrTableCell143.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell143.KeepTogether = True
        Me.XrTableCell143.Multiline = True
        Me.XrTableCell143.Name = "XrTableCell143"
        Me.XrTableCell143.RowSpan = 2
        Me.XrTableCell143.StylePriority.UseBackColor = False
        Me.XrTableCell143.StylePriority.UseBorderColor = False
        Me.XrTableCell143.StylePriority.UseFont = False
        Me.XrTableCell143.StylePriority.UseTextAlignment = False
        Me.XrTableCell143.Text = "1"
        Me.XrTableCell143.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell143.Weight = 0.3753381462385237R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Dpi = 254.0!
        Me.XrTableCell15.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell15.Multiline = True
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.StylePriority.UseFont = False
        Me.XrTableCell15.Text = "Does the ladder have a manufacturer certificate of conformity?"
        Me.XrTableCell15.Weight = 3.4176754738167965R
        '
        'XrTableCell16
        '
        Me.XrTableCell16.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell16.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk01N, Me.Chk01B, Me.Chk01G})
        Me.XrTableCell16.Dpi = 254.0!
        Me.XrTableCell16.Multiline = True
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.StylePriority.UseBorders = False
        Me.XrTableCell16.Tag = "Container"
        Me.XrTableCell16.Weight = 1.0916391776625076R
        '
        'Comment01
        '
        Me.Comment01.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment01.Dpi = 254.0!
        Me.Comment01.EditOptions.Enabled = True
        Me.Comment01.Multiline = True
        Me.Comment01.Name = "Comment01"
        Me.Comment01.RowSpan = 2
        Me.Comment01.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment01.Tag = "String"
        Me.Comment01.Weight = 1.814373185476624R
        '
        'Chk01N
        '
        Me.Chk01N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk01N.Bookmark = "Checked"
        Me.Chk01N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk01N.Dpi = 254.0!
        Me.Chk01N.EditOptions.Enabled = True
        Me.Chk01N.EditOptions.GroupID = "Position 1"
        Me.Chk01N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk01N.Name = "Chk01N"
        Me.Chk01N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk01N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk01N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk01N.StylePriority.UseBorders = False
        Me.Chk01N.Tag = "Bit"
        '
        'Chk01B
        '
        Me.Chk01B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk01B.Bookmark = "Checked"
        Me.Chk01B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk01B.Dpi = 254.0!
        Me.Chk01B.EditOptions.Enabled = True
        Me.Chk01B.EditOptions.GroupID = "Position 1"
        Me.Chk01B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079956!)
        Me.Chk01B.Name = "Chk01B"
        Me.Chk01B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk01B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk01B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk01B.StylePriority.UseBorders = False
        Me.Chk01B.Tag = "Bit"
        '
        'Chk01G
        '
        Me.Chk01G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk01G.Bookmark = "Checked"
        Me.Chk01G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk01G.Dpi = 254.0!
        Me.Chk01G.EditOptions.Enabled = True
        Me.Chk01G.EditOptions.GroupID = "Position 1"
        Me.Chk01G.LocationFloat = New DevExpress.Utils.PointFloat(25.0!, 5.079956!)
        Me.Chk01G.Name = "Chk01G"
        Me.Chk01G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk01G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk01G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk01G.StylePriority.UseBorders = False
        Me.Chk01G.Tag = "Bit"
        '
        'XrTableCell144
        '
        Me.XrTableCell144.Dpi = 254.0!
        Me.XrTableCell144.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell144.Multiline = True
        Me.XrTableCell144.Name = "XrTableCell144"
        Me.XrTableCell144.StylePriority.UseFont = False
        Me.XrTableCell144.Weight = 0.3753381462385237R
        '
        'XrTableCell25
        '
        Me.XrTableCell25.Dpi = 254.0!
        Me.XrTableCell25.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell25.Multiline = True
        Me.XrTableCell25.Name = "XrTableCell25"
        Me.XrTableCell25.StylePriority.UseFont = False
        Me.XrTableCell25.Text = "Czy trap posiada certyfikat zgodności producenta?"
        Me.XrTableCell25.Weight = 3.4176754738167965R
        '
        'XrTableCell26
        '
        Me.XrTableCell26.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
        Me.XrTableCell26.Dpi = 254.0!
        Me.XrTableCell26.Multiline = True
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.StylePriority.UseBorders = False
        Me.XrTableCell26.Weight = 1.0916391776625076R
        '
        'XrTableCell29
        '
        Me.XrTableCell29.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell29.Dpi = 254.0!
        Me.XrTableCell29.EditOptions.Enabled = True
        Me.XrTableCell29.Multiline = True
        Me.XrTableCell29.Name = "XrTableCell29"
        Me.XrTableCell29.Weight = 1.814373185476624R
        '
        'XrTableCell145
        '
        Me.XrTableCell145.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrTableCell145.Dpi = 254.0!
        Me.XrTableCell145.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell145.KeepTogether = True
        Me.XrTableCell145.Multiline = True
        Me.XrTableCell145.Name = "XrTableCell145"
        Me.XrTableCell145.RowSpan = 2
        Me.XrTableCell145.StylePriority.UseBackColor = False
        Me.XrTableCell145.StylePriority.UseFont = False
        Me.XrTableCell145.StylePriority.UseTextAlignment = False
        Me.XrTableCell145.Text = "2"
        Me.XrTableCell145.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell145.Weight = 0.3753381462385237R
        '
        'XrTableCell30
        '
        Me.XrTableCell30.Dpi = 254.0!
        Me.XrTableCell30.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell30.Multiline = True
        Me.XrTableCell30.Name = "XrTableCell30"
        Me.XrTableCell30.StylePriority.UseFont = False
        Me.XrTableCell30.Text = "Has the ladder been in use for NOT more than 30 months? (If so, has it been recer" &
    "tified?)"
        Me.XrTableCell30.Weight = 3.4176754738167965R
        '
        'XrTableCell31
        '
        Me.XrTableCell31.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell31.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk02N, Me.Chk02B, Me.Chk02G})
        Me.XrTableCell31.Dpi = 254.0!
        Me.XrTableCell31.Multiline = True
        Me.XrTableCell31.Name = "XrTableCell31"
        Me.XrTableCell31.StylePriority.UseBorders = False
        Me.XrTableCell31.Tag = "Container"
        Me.XrTableCell31.Weight = 1.0916391776625076R
        '
        'Comment02
        '
        Me.Comment02.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment02.Dpi = 254.0!
        Me.Comment02.EditOptions.Enabled = True
        Me.Comment02.Multiline = True
        Me.Comment02.Name = "Comment02"
        Me.Comment02.RowSpan = 2
        Me.Comment02.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment02.Tag = "String"
        Me.Comment02.Weight = 1.814373185476624R
        '
        'Chk02N
        '
        Me.Chk02N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk02N.Bookmark = "Checked"
        Me.Chk02N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk02N.Dpi = 254.0!
        Me.Chk02N.EditOptions.Enabled = True
        Me.Chk02N.EditOptions.GroupID = "Position 2"
        Me.Chk02N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk02N.Name = "Chk02N"
        Me.Chk02N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk02N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk02N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk02N.StylePriority.UseBorders = False
        Me.Chk02N.Tag = "Bit"
        '
        'Chk02B
        '
        Me.Chk02B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk02B.Bookmark = "Checked"
        Me.Chk02B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk02B.Dpi = 254.0!
        Me.Chk02B.EditOptions.Enabled = True
        Me.Chk02B.EditOptions.GroupID = "Position 2"
        Me.Chk02B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079956!)
        Me.Chk02B.Name = "Chk02B"
        Me.Chk02B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk02B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk02B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk02B.StylePriority.UseBorders = False
        Me.Chk02B.Tag = "Bit"
        '
        'Chk02G
        '
        Me.Chk02G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk02G.Bookmark = "Checked"
        Me.Chk02G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk02G.Dpi = 254.0!
        Me.Chk02G.EditOptions.Enabled = True
        Me.Chk02G.EditOptions.GroupID = "Position 2"
        Me.Chk02G.LocationFloat = New DevExpress.Utils.PointFloat(24.99994!, 5.080017!)
        Me.Chk02G.Name = "Chk02G"
        Me.Chk02G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk02G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk02G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk02G.StylePriority.UseBorders = False
        Me.Chk02G.Tag = "Bit"
        '
        'XrTableCell146
        '
        Me.XrTableCell146.Dpi = 254.0!
        Me.XrTableCell146.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell146.Multiline = True
        Me.XrTableCell146.Name = "XrTableCell146"
        Me.XrTableCell146.StylePriority.UseFont = False
        Me.XrTableCell146.Weight = 0.3753381462385237R
        '
        'XrTableCell35
        '
        Me.XrTableCell35.Dpi = 254.0!
        Me.XrTableCell35.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell35.Multiline = True
        Me.XrTableCell35.Name = "XrTableCell35"
        Me.XrTableCell35.StylePriority.UseFont = False
        Me.XrTableCell35.Text = "Czy trap jest w użyciu NIE dłużej niż 30 miesięcy? (Jeśli tak, czy został ponownie" &
    " certyfikowany?)"
        Me.XrTableCell35.Weight = 3.4176754738167965R
        '
        'XrTableCell36
        '
        Me.XrTableCell36.Dpi = 254.0!
        Me.XrTableCell36.Multiline = True
        Me.XrTableCell36.Name = "XrTableCell36"
        Me.XrTableCell36.Weight = 1.0916391776625076R
        '
        'XrTableCell39
        '
        Me.XrTableCell39.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell39.Dpi = 254.0!
        Me.XrTableCell39.Multiline = True
        Me.XrTableCell39.Name = "XrTableCell39"
        Me.XrTableCell39.Text = "XrTableCell39"
        Me.XrTableCell39.Weight = 1.814373185476624R
        '
        'XrTableCell147
        '
        Me.XrTableCell147.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrTableCell147.Dpi = 254.0!
        Me.XrTableCell147.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell147.KeepTogether = True
        Me.XrTableCell147.Multiline = True
        Me.XrTableCell147.Name = "XrTableCell147"
        Me.XrTableCell147.RowSpan = 2
        Me.XrTableCell147.StylePriority.UseBackColor = False
        Me.XrTableCell147.StylePriority.UseFont = False
        Me.XrTableCell147.StylePriority.UseTextAlignment = False
        Me.XrTableCell147.Text = "3"
        Me.XrTableCell147.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell147.Weight = 0.3753381462385237R
        '
        'XrTableCell40
        '
        Me.XrTableCell40.Dpi = 254.0!
        Me.XrTableCell40.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell40.Multiline = True
        Me.XrTableCell40.Name = "XrTableCell40"
        Me.XrTableCell40.StylePriority.UseFont = False
        Me.XrTableCell40.Text = "Are NOT the steps cracked, broken, bent or worn?"
        Me.XrTableCell40.Weight = 3.4176754738167965R
        '
        'XrTableCell41
        '
        Me.XrTableCell41.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell41.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk03N, Me.Chk03B, Me.Chk03G})
        Me.XrTableCell41.Dpi = 254.0!
        Me.XrTableCell41.Multiline = True
        Me.XrTableCell41.Name = "XrTableCell41"
        Me.XrTableCell41.StylePriority.UseBorders = False
        Me.XrTableCell41.Tag = "Container"
        Me.XrTableCell41.Weight = 1.0916391776625076R
        '
        'Comment03
        '
        Me.Comment03.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment03.Dpi = 254.0!
        Me.Comment03.EditOptions.Enabled = True
        Me.Comment03.Multiline = True
        Me.Comment03.Name = "Comment03"
        Me.Comment03.RowSpan = 2
        Me.Comment03.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment03.Tag = "String"
        Me.Comment03.Weight = 1.814373185476624R
        '
        'Chk03N
        '
        Me.Chk03N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk03N.Bookmark = "Checked"
        Me.Chk03N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk03N.Dpi = 254.0!
        Me.Chk03N.EditOptions.Enabled = True
        Me.Chk03N.EditOptions.GroupID = "Position 3"
        Me.Chk03N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk03N.Name = "Chk03N"
        Me.Chk03N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk03N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk03N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk03N.StylePriority.UseBorders = False
        Me.Chk03N.Tag = "Bit"
        '
        'Chk03B
        '
        Me.Chk03B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk03B.Bookmark = "Checked"
        Me.Chk03B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk03B.Dpi = 254.0!
        Me.Chk03B.EditOptions.Enabled = True
        Me.Chk03B.EditOptions.GroupID = "Position 3"
        Me.Chk03B.LocationFloat = New DevExpress.Utils.PointFloat(123.7167!, 5.079956!)
        Me.Chk03B.Name = "Chk03B"
        Me.Chk03B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk03B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk03B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk03B.StylePriority.UseBorders = False
        Me.Chk03B.Tag = "Bit"
        '
        'Chk03G
        '
        Me.Chk03G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk03G.Bookmark = "Checked"
        Me.Chk03G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk03G.Dpi = 254.0!
        Me.Chk03G.EditOptions.Enabled = True
        Me.Chk03G.EditOptions.GroupID = "Position 3"
        Me.Chk03G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079956!)
        Me.Chk03G.Name = "Chk03G"
        Me.Chk03G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk03G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk03G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk03G.StylePriority.UseBorders = False
        Me.Chk03G.Tag = "Bit"
        '
        'XrTableCell148
        '
        Me.XrTableCell148.Dpi = 254.0!
        Me.XrTableCell148.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell148.Multiline = True
        Me.XrTableCell148.Name = "XrTableCell148"
        Me.XrTableCell148.StylePriority.UseFont = False
        Me.XrTableCell148.Weight = 0.3753381462385237R
        '
        'XrTableCell45
        '
        Me.XrTableCell45.Dpi = 254.0!
        Me.XrTableCell45.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell45.Multiline = True
        Me.XrTableCell45.Name = "XrTableCell45"
        Me.XrTableCell45.StylePriority.UseFont = False
        Me.XrTableCell45.Text = "Czy stopnie NIE są popękane, złamane, wygięte lub zużyte?"
        Me.XrTableCell45.Weight = 3.4176754738167965R
        '
        'XrTableCell46
        '
        Me.XrTableCell46.Dpi = 254.0!
        Me.XrTableCell46.Multiline = True
        Me.XrTableCell46.Name = "XrTableCell46"
        Me.XrTableCell46.Weight = 1.0916391776625076R
        '
        'XrTableCell49
        '
        Me.XrTableCell49.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell49.Dpi = 254.0!
        Me.XrTableCell49.Multiline = True
        Me.XrTableCell49.Name = "XrTableCell49"
        Me.XrTableCell49.Text = "XrTableCell49"
        Me.XrTableCell49.Weight = 1.814373185476624R
        '
        'XrTableCell149
        '
        Me.XrTableCell149.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrTableCell149.Dpi = 254.0!
        Me.XrTableCell149.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell149.KeepTogether = True
        Me.XrTableCell149.Multiline = True
        Me.XrTableCell149.Name = "XrTableCell149"
        Me.XrTableCell149.RowSpan = 2
        Me.XrTableCell149.StylePriority.UseBackColor = False
        Me.XrTableCell149.StylePriority.UseFont = False
        Me.XrTableCell149.StylePriority.UseTextAlignment = False
        Me.XrTableCell149.Text = "4"
        Me.XrTableCell149.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell149.Weight = 0.3753381462385237R
        '
        'XrTableCell50
        '
        Me.XrTableCell50.Dpi = 254.0!
        Me.XrTableCell50.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell50.Multiline = True
        Me.XrTableCell50.Name = "XrTableCell50"
        Me.XrTableCell50.StylePriority.UseFont = False
        Me.XrTableCell50.Text = "Does the number of listed steps exceed 2 pieces? (If more than 2 steps are replac" &
    "ed during the service life, the ladder must be re-certified or replaced)"
        Me.XrTableCell50.Weight = 3.4176754738167965R
        '
        'XrTableCell51
        '
        Me.XrTableCell51.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell51.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk04N, Me.Chk04B, Me.Chk04G})
        Me.XrTableCell51.Dpi = 254.0!
        Me.XrTableCell51.Multiline = True
        Me.XrTableCell51.Name = "XrTableCell51"
        Me.XrTableCell51.StylePriority.UseBorders = False
        Me.XrTableCell51.Tag = "Container"
        Me.XrTableCell51.Weight = 1.0916391776625076R
        '
        'Comment04
        '
        Me.Comment04.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment04.Dpi = 254.0!
        Me.Comment04.EditOptions.Enabled = True
        Me.Comment04.Multiline = True
        Me.Comment04.Name = "Comment04"
        Me.Comment04.RowSpan = 2
        Me.Comment04.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment04.Tag = "String"
        Me.Comment04.Weight = 1.814373185476624R
        '
        'Chk04N
        '
        Me.Chk04N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk04N.Bookmark = "Checked"
        Me.Chk04N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk04N.Dpi = 254.0!
        Me.Chk04N.EditOptions.Enabled = True
        Me.Chk04N.EditOptions.GroupID = "Position 4"
        Me.Chk04N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk04N.Name = "Chk04N"
        Me.Chk04N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk04N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk04N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk04N.StylePriority.UseBorders = False
        Me.Chk04N.Tag = "Bit"
        '
        'Chk04B
        '
        Me.Chk04B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk04B.Bookmark = "Checked"
        Me.Chk04B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk04B.Dpi = 254.0!
        Me.Chk04B.EditOptions.Enabled = True
        Me.Chk04B.EditOptions.GroupID = "Position 4"
        Me.Chk04B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079956!)
        Me.Chk04B.Name = "Chk04B"
        Me.Chk04B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk04B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk04B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk04B.StylePriority.UseBorders = False
        Me.Chk04B.Tag = "Bit"
        '
        'Chk04G
        '
        Me.Chk04G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk04G.Bookmark = "Checked"
        Me.Chk04G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk04G.Dpi = 254.0!
        Me.Chk04G.EditOptions.Enabled = True
        Me.Chk04G.EditOptions.GroupID = "Position 4"
        Me.Chk04G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079956!)
        Me.Chk04G.Name = "Chk04G"
        Me.Chk04G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk04G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk04G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk04G.StylePriority.UseBorders = False
        Me.Chk04G.Tag = "Bit"
        '
        'XrTableCell150
        '
        Me.XrTableCell150.Dpi = 254.0!
        Me.XrTableCell150.Multiline = True
        Me.XrTableCell150.Name = "XrTableCell150"
        Me.XrTableCell150.StylePriority.UseFont = False
        Me.XrTableCell150.Weight = 0.3753381462385237R
        '
        'XrTableCell55
        '
        Me.XrTableCell55.Dpi = 254.0!
        Me.XrTableCell55.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell55.Multiline = True
        Me.XrTableCell55.Name = "XrTableCell55"
        Me.XrTableCell55.StylePriority.UseFont = False
        Me.XrTableCell55.Text = "Czy ilość wymienionych stopni przekracza 2 szt.? (W przypadku wymiany więcej niż 2" &
    " stopni w okresie użytkowania drabinkę należy ponownie certyfikować lub wymienić" &
    ")"
        Me.XrTableCell55.Weight = 3.4176754738167965R
        '
        'XrTableCell56
        '
        Me.XrTableCell56.Dpi = 254.0!
        Me.XrTableCell56.Multiline = True
        Me.XrTableCell56.Name = "XrTableCell56"
        Me.XrTableCell56.Weight = 1.0916391776625076R
        '
        'XrTableCell59
        '
        Me.XrTableCell59.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell59.Dpi = 254.0!
        Me.XrTableCell59.Multiline = True
        Me.XrTableCell59.Name = "XrTableCell59"
        Me.XrTableCell59.Weight = 1.814373185476624R
        '
        'XrTableCell151
        '
        Me.XrTableCell151.Dpi = 254.0!
        Me.XrTableCell151.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell151.KeepTogether = True
        Me.XrTableCell151.Multiline = True
        Me.XrTableCell151.Name = "XrTableCell151"
        Me.XrTableCell151.RowSpan = 2
        Me.XrTableCell151.StylePriority.UseFont = False
        Me.XrTableCell151.StylePriority.UseTextAlignment = False
        Me.XrTableCell151.Text = "5"
        Me.XrTableCell151.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell151.Weight = 0.3753381462385237R
        '
        'XrTableCell60
        '
        Me.XrTableCell60.Dpi = 254.0!
        Me.XrTableCell60.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell60.Multiline = True
        Me.XrTableCell60.Name = "XrTableCell60"
        Me.XrTableCell60.StylePriority.UseFont = False
        Me.XrTableCell60.Text = "Are the steps and safety steps horizontal, evenly spaced (330 mm ± 20 mm between " &
    "steps), free from paint, protective coatings or dirt that could prevent their pr" &
    "oper anti-slip performance?"
        Me.XrTableCell60.Weight = 3.4176754738167965R
        '
        'XrTableCell61
        '
        Me.XrTableCell61.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell61.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk05N, Me.Chk05B, Me.Chk05G})
        Me.XrTableCell61.Dpi = 254.0!
        Me.XrTableCell61.Multiline = True
        Me.XrTableCell61.Name = "XrTableCell61"
        Me.XrTableCell61.StylePriority.UseBorders = False
        Me.XrTableCell61.Tag = "Container"
        Me.XrTableCell61.Weight = 1.0916391776625076R
        '
        'Comment05
        '
        Me.Comment05.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment05.Dpi = 254.0!
        Me.Comment05.EditOptions.Enabled = True
        Me.Comment05.Multiline = True
        Me.Comment05.Name = "Comment05"
        Me.Comment05.RowSpan = 2
        Me.Comment05.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment05.Tag = "String"
        Me.Comment05.Weight = 1.814373185476624R
        '
        'Chk05N
        '
        Me.Chk05N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk05N.Bookmark = "Checked"
        Me.Chk05N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk05N.Dpi = 254.0!
        Me.Chk05N.EditOptions.Enabled = True
        Me.Chk05N.EditOptions.GroupID = "Position 5"
        Me.Chk05N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk05N.Name = "Chk05N"
        Me.Chk05N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk05N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk05N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk05N.StylePriority.UseBorders = False
        Me.Chk05N.Tag = "Bit"
        '
        'Chk05B
        '
        Me.Chk05B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk05B.Bookmark = "Checked"
        Me.Chk05B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk05B.Dpi = 254.0!
        Me.Chk05B.EditOptions.Enabled = True
        Me.Chk05B.EditOptions.GroupID = "Position 5"
        Me.Chk05B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079834!)
        Me.Chk05B.Name = "Chk05B"
        Me.Chk05B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk05B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk05B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk05B.StylePriority.UseBorders = False
        Me.Chk05B.Tag = "Bit"
        '
        'Chk05G
        '
        Me.Chk05G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk05G.Bookmark = "Checked"
        Me.Chk05G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk05G.Dpi = 254.0!
        Me.Chk05G.EditOptions.Enabled = True
        Me.Chk05G.EditOptions.GroupID = "Position 5"
        Me.Chk05G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079956!)
        Me.Chk05G.Name = "Chk05G"
        Me.Chk05G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk05G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk05G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk05G.StylePriority.UseBorders = False
        Me.Chk05G.Tag = "Bit"
        '
        'XrTableCell152
        '
        Me.XrTableCell152.Dpi = 254.0!
        Me.XrTableCell152.Multiline = True
        Me.XrTableCell152.Name = "XrTableCell152"
        Me.XrTableCell152.StylePriority.UseFont = False
        Me.XrTableCell152.Weight = 0.3753381462385237R
        '
        'XrTableCell65
        '
        Me.XrTableCell65.Dpi = 254.0!
        Me.XrTableCell65.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell65.Multiline = True
        Me.XrTableCell65.Name = "XrTableCell65"
        Me.XrTableCell65.StylePriority.UseFont = False
        Me.XrTableCell65.Text = resources.GetString("XrTableCell65.Text")
        Me.XrTableCell65.Weight = 3.4176754738167965R
        '
        'XrTableCell66
        '
        Me.XrTableCell66.Dpi = 254.0!
        Me.XrTableCell66.Multiline = True
        Me.XrTableCell66.Name = "XrTableCell66"
        Me.XrTableCell66.Weight = 1.0916391776625076R
        '
        'XrTableCell69
        '
        Me.XrTableCell69.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell69.Dpi = 254.0!
        Me.XrTableCell69.Multiline = True
        Me.XrTableCell69.Name = "XrTableCell69"
        Me.XrTableCell69.Weight = 1.814373185476624R
        '
        'XrTableCell153
        '
        Me.XrTableCell153.Dpi = 254.0!
        Me.XrTableCell153.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell153.KeepTogether = True
        Me.XrTableCell153.Multiline = True
        Me.XrTableCell153.Name = "XrTableCell153"
        Me.XrTableCell153.RowSpan = 2
        Me.XrTableCell153.StylePriority.UseFont = False
        Me.XrTableCell153.StylePriority.UseTextAlignment = False
        Me.XrTableCell153.Text = "6"
        Me.XrTableCell153.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell153.Weight = 0.3753381462385237R
        '
        'XrTableCell70
        '
        Me.XrTableCell70.Dpi = 254.0!
        Me.XrTableCell70.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell70.Multiline = True
        Me.XrTableCell70.Name = "XrTableCell70"
        Me.XrTableCell70.StylePriority.UseFont = False
        Me.XrTableCell70.Text = "Are the sidelines clean and in good condition? No knots, splices, broken strands " &
    "or joints beyond the top step. Replace any visible damage."
        Me.XrTableCell70.Weight = 3.4176754738167965R
        '
        'XrTableCell71
        '
        Me.XrTableCell71.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell71.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk06N, Me.Chk06B, Me.Chk06G})
        Me.XrTableCell71.Dpi = 254.0!
        Me.XrTableCell71.Multiline = True
        Me.XrTableCell71.Name = "XrTableCell71"
        Me.XrTableCell71.StylePriority.UseBorders = False
        Me.XrTableCell71.Tag = "Container"
        Me.XrTableCell71.Weight = 1.0916391776625076R
        '
        'Comment06
        '
        Me.Comment06.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment06.Dpi = 254.0!
        Me.Comment06.EditOptions.Enabled = True
        Me.Comment06.Multiline = True
        Me.Comment06.Name = "Comment06"
        Me.Comment06.RowSpan = 2
        Me.Comment06.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment06.Tag = "String"
        Me.Comment06.Weight = 1.814373185476624R
        '
        'Chk06N
        '
        Me.Chk06N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk06N.Bookmark = "Checked"
        Me.Chk06N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk06N.Dpi = 254.0!
        Me.Chk06N.EditOptions.Enabled = True
        Me.Chk06N.EditOptions.GroupID = "Position 6"
        Me.Chk06N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk06N.Name = "Chk06N"
        Me.Chk06N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk06N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk06N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk06N.StylePriority.UseBorders = False
        Me.Chk06N.Tag = "Bit"
        '
        'Chk06B
        '
        Me.Chk06B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk06B.Bookmark = "Checked"
        Me.Chk06B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk06B.Dpi = 254.0!
        Me.Chk06B.EditOptions.Enabled = True
        Me.Chk06B.EditOptions.GroupID = "Position 6"
        Me.Chk06B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079956!)
        Me.Chk06B.Name = "Chk06B"
        Me.Chk06B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk06B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk06B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk06B.StylePriority.UseBorders = False
        Me.Chk06B.Tag = "Bit"
        '
        'Chk06G
        '
        Me.Chk06G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk06G.Bookmark = "Checked"
        Me.Chk06G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk06G.Dpi = 254.0!
        Me.Chk06G.EditOptions.Enabled = True
        Me.Chk06G.EditOptions.GroupID = "Position 6"
        Me.Chk06G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079956!)
        Me.Chk06G.Name = "Chk06G"
        Me.Chk06G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk06G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk06G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk06G.StylePriority.UseBorders = False
        Me.Chk06G.Tag = "Bit"
        '
        'XrTableCell154
        '
        Me.XrTableCell154.Dpi = 254.0!
        Me.XrTableCell154.Multiline = True
        Me.XrTableCell154.Name = "XrTableCell154"
        Me.XrTableCell154.StylePriority.UseFont = False
        Me.XrTableCell154.Weight = 0.3753381462385237R
        '
        'XrTableCell75
        '
        Me.XrTableCell75.Dpi = 254.0!
        Me.XrTableCell75.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell75.Multiline = True
        Me.XrTableCell75.Name = "XrTableCell75"
        Me.XrTableCell75.StylePriority.UseFont = False
        Me.XrTableCell75.Text = "Czy liny boczne są czyste i w dobrym stanie? Brak węzłów, spleceń, pękniętych skrę" &
    "tek lub połączeń poza górnym stopniem. Wymień wszelkie widoczne uszkodzenia."
        Me.XrTableCell75.Weight = 3.4176754738167965R
        '
        'XrTableCell76
        '
        Me.XrTableCell76.Dpi = 254.0!
        Me.XrTableCell76.Multiline = True
        Me.XrTableCell76.Name = "XrTableCell76"
        Me.XrTableCell76.Weight = 1.0916391776625076R
        '
        'XrTableCell79
        '
        Me.XrTableCell79.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell79.Dpi = 254.0!
        Me.XrTableCell79.Multiline = True
        Me.XrTableCell79.Name = "XrTableCell79"
        Me.XrTableCell79.Weight = 1.814373185476624R
        '
        'XrTableCell155
        '
        Me.XrTableCell155.Dpi = 254.0!
        Me.XrTableCell155.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell155.KeepTogether = True
        Me.XrTableCell155.Multiline = True
        Me.XrTableCell155.Name = "XrTableCell155"
        Me.XrTableCell155.RowSpan = 2
        Me.XrTableCell155.StylePriority.UseFont = False
        Me.XrTableCell155.StylePriority.UseTextAlignment = False
        Me.XrTableCell155.Text = "7"
        Me.XrTableCell155.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell155.Weight = 0.3753381462385237R
        '
        'XrTableCell80
        '
        Me.XrTableCell80.Dpi = 254.0!
        Me.XrTableCell80.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell80.Multiline = True
        Me.XrTableCell80.Name = "XrTableCell80"
        Me.XrTableCell80.StylePriority.UseFont = False
        Me.XrTableCell80.Text = "Are the step attachments secure and tight? (Are the steps not turning)"
        Me.XrTableCell80.Weight = 3.4176754738167965R
        '
        'XrTableCell81
        '
        Me.XrTableCell81.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell81.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk07N, Me.Chk07B, Me.Chk07G})
        Me.XrTableCell81.Dpi = 254.0!
        Me.XrTableCell81.Multiline = True
        Me.XrTableCell81.Name = "XrTableCell81"
        Me.XrTableCell81.StylePriority.UseBorders = False
        Me.XrTableCell81.Tag = "Container"
        Me.XrTableCell81.Weight = 1.0916391776625076R
        '
        'Comment07
        '
        Me.Comment07.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment07.Dpi = 254.0!
        Me.Comment07.EditOptions.Enabled = True
        Me.Comment07.Multiline = True
        Me.Comment07.Name = "Comment07"
        Me.Comment07.RowSpan = 2
        Me.Comment07.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment07.Tag = "String"
        Me.Comment07.Weight = 1.814373185476624R
        '
        'Chk07N
        '
        Me.Chk07N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk07N.Bookmark = "Checked"
        Me.Chk07N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk07N.Dpi = 254.0!
        Me.Chk07N.EditOptions.Enabled = True
        Me.Chk07N.EditOptions.GroupID = "Position 7"
        Me.Chk07N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk07N.Name = "Chk07N"
        Me.Chk07N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk07N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk07N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk07N.StylePriority.UseBorders = False
        Me.Chk07N.Tag = "Bit"
        '
        'Chk07B
        '
        Me.Chk07B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk07B.Bookmark = "Checked"
        Me.Chk07B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk07B.Dpi = 254.0!
        Me.Chk07B.EditOptions.Enabled = True
        Me.Chk07B.EditOptions.GroupID = "Position 7"
        Me.Chk07B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079956!)
        Me.Chk07B.Name = "Chk07B"
        Me.Chk07B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk07B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk07B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk07B.StylePriority.UseBorders = False
        Me.Chk07B.Tag = "Bit"
        '
        'Chk07G
        '
        Me.Chk07G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk07G.Bookmark = "Checked"
        Me.Chk07G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk07G.Dpi = 254.0!
        Me.Chk07G.EditOptions.Enabled = True
        Me.Chk07G.EditOptions.GroupID = "Position 7"
        Me.Chk07G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079956!)
        Me.Chk07G.Name = "Chk07G"
        Me.Chk07G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk07G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk07G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk07G.StylePriority.UseBorders = False
        Me.Chk07G.Tag = "Bit"
        '
        'XrTableCell156
        '
        Me.XrTableCell156.Dpi = 254.0!
        Me.XrTableCell156.Multiline = True
        Me.XrTableCell156.Name = "XrTableCell156"
        Me.XrTableCell156.StylePriority.UseFont = False
        Me.XrTableCell156.Weight = 0.3753381462385237R
        '
        'XrTableCell85
        '
        Me.XrTableCell85.Dpi = 254.0!
        Me.XrTableCell85.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell85.Multiline = True
        Me.XrTableCell85.Name = "XrTableCell85"
        Me.XrTableCell85.StylePriority.UseFont = False
        Me.XrTableCell85.Text = "Czy mocowania stopni są pewne i ciasne? (Czy stopnie nie obracają się)"
        Me.XrTableCell85.Weight = 3.4176754738167965R
        '
        'XrTableCell86
        '
        Me.XrTableCell86.Dpi = 254.0!
        Me.XrTableCell86.Multiline = True
        Me.XrTableCell86.Name = "XrTableCell86"
        Me.XrTableCell86.Weight = 1.0916391776625076R
        '
        'XrTableCell89
        '
        Me.XrTableCell89.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell89.Dpi = 254.0!
        Me.XrTableCell89.Multiline = True
        Me.XrTableCell89.Name = "XrTableCell89"
        Me.XrTableCell89.Weight = 1.814373185476624R
        '
        'XrTableCell157
        '
        Me.XrTableCell157.Dpi = 254.0!
        Me.XrTableCell157.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell157.KeepTogether = True
        Me.XrTableCell157.Multiline = True
        Me.XrTableCell157.Name = "XrTableCell157"
        Me.XrTableCell157.RowSpan = 2
        Me.XrTableCell157.StylePriority.UseFont = False
        Me.XrTableCell157.StylePriority.UseTextAlignment = False
        Me.XrTableCell157.Text = "8"
        Me.XrTableCell157.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell157.Weight = 0.3753381462385237R
        '
        'XrTableCell90
        '
        Me.XrTableCell90.Dpi = 254.0!
        Me.XrTableCell90.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell90.Multiline = True
        Me.XrTableCell90.Name = "XrTableCell90"
        Me.XrTableCell90.StylePriority.UseFont = False
        Me.XrTableCell90.Text = "Are the step guards/attachments in good condition?"
        Me.XrTableCell90.Weight = 3.4176754738167965R
        '
        'XrTableCell91
        '
        Me.XrTableCell91.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell91.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk08N, Me.Chk08B, Me.Chk08G})
        Me.XrTableCell91.Dpi = 254.0!
        Me.XrTableCell91.Multiline = True
        Me.XrTableCell91.Name = "XrTableCell91"
        Me.XrTableCell91.StylePriority.UseBorders = False
        Me.XrTableCell91.Tag = "Container"
        Me.XrTableCell91.Weight = 1.0916391776625076R
        '
        'Comment08
        '
        Me.Comment08.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment08.Dpi = 254.0!
        Me.Comment08.EditOptions.Enabled = True
        Me.Comment08.Multiline = True
        Me.Comment08.Name = "Comment08"
        Me.Comment08.RowSpan = 2
        Me.Comment08.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment08.Tag = "String"
        Me.Comment08.Weight = 1.814373185476624R
        '
        'Chk08N
        '
        Me.Chk08N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk08N.Bookmark = "Checked"
        Me.Chk08N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk08N.Dpi = 254.0!
        Me.Chk08N.EditOptions.Enabled = True
        Me.Chk08N.EditOptions.GroupID = "Position 8"
        Me.Chk08N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079834!)
        Me.Chk08N.Name = "Chk08N"
        Me.Chk08N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk08N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk08N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk08N.StylePriority.UseBorders = False
        Me.Chk08N.Tag = "Bit"
        '
        'Chk08B
        '
        Me.Chk08B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk08B.Bookmark = "Checked"
        Me.Chk08B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk08B.Dpi = 254.0!
        Me.Chk08B.EditOptions.Enabled = True
        Me.Chk08B.EditOptions.GroupID = "Position 8"
        Me.Chk08B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079834!)
        Me.Chk08B.Name = "Chk08B"
        Me.Chk08B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk08B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk08B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk08B.StylePriority.UseBorders = False
        Me.Chk08B.Tag = "Bit"
        '
        'Chk08G
        '
        Me.Chk08G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk08G.Bookmark = "Checked"
        Me.Chk08G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk08G.Dpi = 254.0!
        Me.Chk08G.EditOptions.Enabled = True
        Me.Chk08G.EditOptions.GroupID = "Position 8"
        Me.Chk08G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079834!)
        Me.Chk08G.Name = "Chk08G"
        Me.Chk08G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk08G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk08G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk08G.StylePriority.UseBorders = False
        Me.Chk08G.Tag = "Bit"
        '
        'XrTableCell158
        '
        Me.XrTableCell158.Dpi = 254.0!
        Me.XrTableCell158.Multiline = True
        Me.XrTableCell158.Name = "XrTableCell158"
        Me.XrTableCell158.StylePriority.UseFont = False
        Me.XrTableCell158.Weight = 0.3753381462385237R
        '
        'XrTableCell95
        '
        Me.XrTableCell95.Dpi = 254.0!
        Me.XrTableCell95.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell95.Multiline = True
        Me.XrTableCell95.Name = "XrTableCell95"
        Me.XrTableCell95.StylePriority.UseFont = False
        Me.XrTableCell95.Text = "Czy zabezpieczenia/mocowania stopni są w dobrym stanie?"
        Me.XrTableCell95.Weight = 3.4176754738167965R
        '
        'XrTableCell96
        '
        Me.XrTableCell96.Dpi = 254.0!
        Me.XrTableCell96.Multiline = True
        Me.XrTableCell96.Name = "XrTableCell96"
        Me.XrTableCell96.Weight = 1.0916391776625076R
        '
        'XrTableCell99
        '
        Me.XrTableCell99.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell99.Dpi = 254.0!
        Me.XrTableCell99.Multiline = True
        Me.XrTableCell99.Name = "XrTableCell99"
        Me.XrTableCell99.Weight = 1.814373185476624R
        '
        'XrTableCell159
        '
        Me.XrTableCell159.Dpi = 254.0!
        Me.XrTableCell159.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell159.KeepTogether = True
        Me.XrTableCell159.Multiline = True
        Me.XrTableCell159.Name = "XrTableCell159"
        Me.XrTableCell159.RowSpan = 2
        Me.XrTableCell159.StylePriority.UseFont = False
        Me.XrTableCell159.StylePriority.UseTextAlignment = False
        Me.XrTableCell159.Text = "9"
        Me.XrTableCell159.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell159.Weight = 0.3753381462385237R
        '
        'XrTableCell100
        '
        Me.XrTableCell100.Dpi = 254.0!
        Me.XrTableCell100.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell100.Multiline = True
        Me.XrTableCell100.Name = "XrTableCell100"
        Me.XrTableCell100.StylePriority.UseFont = False
        Me.XrTableCell100.Text = "For pilot ladder: Are the guide ropes: (28 to 32 mm) free from knots, splices, bro" &
    "ken strands and in good condition (NOT slippery)."
        Me.XrTableCell100.Weight = 3.4176754738167965R
        '
        'XrTableCell101
        '
        Me.XrTableCell101.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell101.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk09N, Me.Chk09B, Me.Chk09G})
        Me.XrTableCell101.Dpi = 254.0!
        Me.XrTableCell101.Multiline = True
        Me.XrTableCell101.Name = "XrTableCell101"
        Me.XrTableCell101.StylePriority.UseBorders = False
        Me.XrTableCell101.Tag = "Container"
        Me.XrTableCell101.Weight = 1.0916391776625076R
        '
        'Comment09
        '
        Me.Comment09.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment09.Dpi = 254.0!
        Me.Comment09.EditOptions.Enabled = True
        Me.Comment09.Multiline = True
        Me.Comment09.Name = "Comment09"
        Me.Comment09.RowSpan = 2
        Me.Comment09.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment09.Tag = "String"
        Me.Comment09.Weight = 1.814373185476624R
        '
        'Chk09N
        '
        Me.Chk09N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk09N.Bookmark = "Checked"
        Me.Chk09N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk09N.Dpi = 254.0!
        Me.Chk09N.EditOptions.Enabled = True
        Me.Chk09N.EditOptions.GroupID = "Position 9"
        Me.Chk09N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk09N.Name = "Chk09N"
        Me.Chk09N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk09N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk09N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk09N.StylePriority.UseBorders = False
        Me.Chk09N.Tag = "Bit"
        '
        'Chk09B
        '
        Me.Chk09B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk09B.Bookmark = "Checked"
        Me.Chk09B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk09B.Dpi = 254.0!
        Me.Chk09B.EditOptions.Enabled = True
        Me.Chk09B.EditOptions.GroupID = "Position 9"
        Me.Chk09B.LocationFloat = New DevExpress.Utils.PointFloat(123.7166!, 5.079712!)
        Me.Chk09B.Name = "Chk09B"
        Me.Chk09B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk09B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk09B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk09B.StylePriority.UseBorders = False
        Me.Chk09B.Tag = "Bit"
        '
        'Chk09G
        '
        Me.Chk09G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk09G.Bookmark = "Checked"
        Me.Chk09G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk09G.Dpi = 254.0!
        Me.Chk09G.EditOptions.Enabled = True
        Me.Chk09G.EditOptions.GroupID = "Position 9"
        Me.Chk09G.LocationFloat = New DevExpress.Utils.PointFloat(23.7168!, 5.079834!)
        Me.Chk09G.Name = "Chk09G"
        Me.Chk09G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk09G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk09G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk09G.StylePriority.UseBorders = False
        Me.Chk09G.Tag = "Bit"
        '
        'XrTableCell160
        '
        Me.XrTableCell160.Dpi = 254.0!
        Me.XrTableCell160.Multiline = True
        Me.XrTableCell160.Name = "XrTableCell160"
        Me.XrTableCell160.StylePriority.UseFont = False
        Me.XrTableCell160.Weight = 0.3753381462385237R
        '
        'XrTableCell105
        '
        Me.XrTableCell105.Dpi = 254.0!
        Me.XrTableCell105.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell105.Multiline = True
        Me.XrTableCell105.Name = "XrTableCell105"
        Me.XrTableCell105.StylePriority.UseFont = False
        Me.XrTableCell105.Text = "Dla drabinki ratunkowej: Czy liny pomocnicze: (28 do 32 mm) są wolne od węzłów, po" &
    "łączeń i spleceń, pękniętych skrętek oraz są w dobrym stanie (NIE są śliskie)."
        Me.XrTableCell105.Weight = 3.4176754738167965R
        '
        'XrTableCell106
        '
        Me.XrTableCell106.Dpi = 254.0!
        Me.XrTableCell106.Multiline = True
        Me.XrTableCell106.Name = "XrTableCell106"
        Me.XrTableCell106.Weight = 1.0916391776625076R
        '
        'XrTableCell109
        '
        Me.XrTableCell109.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell109.Dpi = 254.0!
        Me.XrTableCell109.Multiline = True
        Me.XrTableCell109.Name = "XrTableCell109"
        Me.XrTableCell109.Weight = 1.814373185476624R
        '
        'XrTableCell161
        '
        Me.XrTableCell161.Dpi = 254.0!
        Me.XrTableCell161.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell161.KeepTogether = True
        Me.XrTableCell161.Multiline = True
        Me.XrTableCell161.Name = "XrTableCell161"
        Me.XrTableCell161.RowSpan = 2
        Me.XrTableCell161.StylePriority.UseFont = False
        Me.XrTableCell161.StylePriority.UseTextAlignment = False
        Me.XrTableCell161.Text = "10"
        Me.XrTableCell161.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.XrTableCell161.Weight = 0.3753381462385237R
        '
        'XrTableCell110
        '
        Me.XrTableCell110.Dpi = 254.0!
        Me.XrTableCell110.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold)
        Me.XrTableCell110.Multiline = True
        Me.XrTableCell110.Name = "XrTableCell110"
        Me.XrTableCell110.StylePriority.UseFont = False
        Me.XrTableCell110.Text = "For lifesaving ladder: Is the mounting on the thimbles correct and is the thimble" &
    " fastening to the deck correct?"
        Me.XrTableCell110.Weight = 3.4176754738167965R
        '
        'XrTableCell111
        '
        Me.XrTableCell111.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right
        Me.XrTableCell111.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Chk10N, Me.Chk10B, Me.Chk10G})
        Me.XrTableCell111.Dpi = 254.0!
        Me.XrTableCell111.Multiline = True
        Me.XrTableCell111.Name = "XrTableCell111"
        Me.XrTableCell111.StylePriority.UseBorders = False
        Me.XrTableCell111.Tag = "Container"
        Me.XrTableCell111.Weight = 1.0916391776625076R
        '
        'Comment10
        '
        Me.Comment10.BackColor = System.Drawing.Color.GhostWhite
        Me.Comment10.Dpi = 254.0!
        Me.Comment10.EditOptions.Enabled = True
        Me.Comment10.Multiline = True
        Me.Comment10.Name = "Comment10"
        Me.Comment10.RowSpan = 2
        Me.Comment10.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.Comment10.Tag = "String"
        Me.Comment10.Weight = 1.814373185476624R
        '
        'Chk10N
        '
        Me.Chk10N.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk10N.Bookmark = "Checked"
        Me.Chk10N.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk10N.Dpi = 254.0!
        Me.Chk10N.EditOptions.Enabled = True
        Me.Chk10N.EditOptions.GroupID = "Position 10"
        Me.Chk10N.LocationFloat = New DevExpress.Utils.PointFloat(223.7167!, 5.079956!)
        Me.Chk10N.Name = "Chk10N"
        Me.Chk10N.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk10N.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk10N.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk10N.StylePriority.UseBorders = False
        Me.Chk10N.Tag = "Bit"
        '
        'Chk10B
        '
        Me.Chk10B.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk10B.Bookmark = "Checked"
        Me.Chk10B.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk10B.Dpi = 254.0!
        Me.Chk10B.EditOptions.Enabled = True
        Me.Chk10B.EditOptions.GroupID = "Position 10"
        Me.Chk10B.LocationFloat = New DevExpress.Utils.PointFloat(123.7164!, 5.079956!)
        Me.Chk10B.Name = "Chk10B"
        Me.Chk10B.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk10B.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk10B.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk10B.StylePriority.UseBorders = False
        Me.Chk10B.Tag = "Bit"
        '
        'Chk10G
        '
        Me.Chk10G.BackColor = System.Drawing.Color.GhostWhite
        Me.Chk10G.Bookmark = "Checked"
        Me.Chk10G.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.Chk10G.Dpi = 254.0!
        Me.Chk10G.EditOptions.Enabled = True
        Me.Chk10G.EditOptions.GroupID = "Position 10"
        Me.Chk10G.LocationFloat = New DevExpress.Utils.PointFloat(25.0!, 5.079834!)
        Me.Chk10G.Name = "Chk10G"
        Me.Chk10G.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.Chk10G.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.Chk10G.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.Chk10G.StylePriority.UseBorders = False
        Me.Chk10G.Tag = "Bit"
        '
        'XrTableCell162
        '
        Me.XrTableCell162.Dpi = 254.0!
        Me.XrTableCell162.Multiline = True
        Me.XrTableCell162.Name = "XrTableCell162"
        Me.XrTableCell162.StylePriority.UseFont = False
        Me.XrTableCell162.Weight = 0.3753381462385237R
        '
        'XrTableCell115
        '
        Me.XrTableCell115.Dpi = 254.0!
        Me.XrTableCell115.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrTableCell115.Multiline = True
        Me.XrTableCell115.Name = "XrTableCell115"
        Me.XrTableCell115.StylePriority.UseFont = False
        Me.XrTableCell115.Text = "Dla drabinki ratunkowej: Czy mocowanie na kauszach jest prawidłowe i czy mocowanie" &
    " kausz do pokładu jest prawidłowe?"
        Me.XrTableCell115.Weight = 3.4176754738167965R
        '
        'XrTableCell116
        '
        Me.XrTableCell116.Dpi = 254.0!
        Me.XrTableCell116.Multiline = True
        Me.XrTableCell116.Name = "XrTableCell116"
        Me.XrTableCell116.Weight = 1.0916391776625076R
        '
        'XrTableCell119
        '
        Me.XrTableCell119.BackColor = System.Drawing.Color.GhostWhite
        Me.XrTableCell119.Dpi = 254.0!
        Me.XrTableCell119.Multiline = True
        Me.XrTableCell119.Name = "XrTableCell119"
        Me.XrTableCell119.Weight = 1.814373185476624R
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell5, Me.XrTableCell6, Me.IdentificationNumberField})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.LineLocationField})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.RowSpan = 4
        Me.XrTableCell5.Text = "Pilot ladder/ Lifesaving ladder"
        Me.XrTableCell5.Weight = 1.1366103987047085R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 254.0!
        Me.XrTableCell6.Multiline = True
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.Text = "Identification"
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell6.Weight = 0.5620010111520386R
        '
        'IdentificationNumberField
        '
        Me.IdentificationNumberField.BackColor = System.Drawing.Color.GhostWhite
        Me.IdentificationNumberField.Bookmark = "NoEmpty"
        Me.IdentificationNumberField.Dpi = 254.0!
        Me.IdentificationNumberField.EditOptions.Enabled = True
        Me.IdentificationNumberField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.IdentificationNumberField.Multiline = True
        Me.IdentificationNumberField.Name = "IdentificationNumberField"
        Me.IdentificationNumberField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.IdentificationNumberField.StylePriority.UseBackColor = False
        Me.IdentificationNumberField.StylePriority.UseFont = False
        Me.IdentificationNumberField.StylePriority.UseTextAlignment = False
        Me.IdentificationNumberField.Tag = "String"
        Me.IdentificationNumberField.Target = "LastReportData"
        Me.IdentificationNumberField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.IdentificationNumberField.Weight = 1.3013885901432527R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Multiline = True
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Weight = 1.1366103987047085R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Multiline = True
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StylePriority.UseTextAlignment = False
        Me.XrTableCell2.Text = "Location"
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell2.Weight = 0.5620004143933137R
        '
        'LineLocationField
        '
        Me.LineLocationField.BackColor = System.Drawing.Color.GhostWhite
        Me.LineLocationField.Bookmark = "NoEmpty"
        Me.LineLocationField.Dpi = 254.0!
        Me.LineLocationField.EditOptions.Enabled = True
        Me.LineLocationField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.LineLocationField.Name = "LineLocationField"
        Me.LineLocationField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.LineLocationField.StylePriority.UseBackColor = False
        Me.LineLocationField.StylePriority.UseFont = False
        Me.LineLocationField.StylePriority.UseTextAlignment = False
        Me.LineLocationField.Tag = "String"
        Me.LineLocationField.Target = "LastReportData"
        Me.LineLocationField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.LineLocationField.Weight = 1.3013891869019776R
        '
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.White
        Me.XrControlStyle1.Name = "XrControlStyle1"
        Me.XrControlStyle1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'XrLabel8
        '
        Me.XrLabel8.Dpi = 254.0!
        Me.XrLabel8.Font = New DevExpress.Drawing.DXFont("Arial", 8.0!)
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(0.0007751465!, 153.3667!)
        Me.XrLabel8.Multiline = True
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(1841.0!, 58.42!)
        Me.XrLabel8.StylePriority.UseFont = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "In accordance with: ISO-799-2-2021"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'repARChild_Bufor
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.DesignerOptions.ShowExportWarnings = False
        Me.DisplayName = "Advanced report content"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.HorizontalContentSplitting = DevExpress.XtraPrinting.HorizontalContentSplitting.Smart
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 104.0!, 150.0!, 155.7874!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ScriptsSource = resources.GetString("$this.ScriptsSource")
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 25.0!
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.XrControlStyle1})
        Me.Version = "23.2"
        watermark1.Id = "Watermark1"
        Me.Watermarks.AddRange(New DevExpress.XtraPrinting.Drawing.Watermark() {watermark1})
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
