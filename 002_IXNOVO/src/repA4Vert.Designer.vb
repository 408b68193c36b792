<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Class repA4Vert
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repA4Vert))
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.headlblVesselName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.fotlblCreatedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.fotlblLayoutName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrCheckBox1 = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtcellString1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtcellString2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.txtDate1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtDouble1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtString1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtInteger1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.txtSingle1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.chkBit1 = New DevExpress.XtraReports.UI.XRCheckBox()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand()
        Me.XrTable2 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineManufacturerField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineTypeField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineYearProductionField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTable3 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell18 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell19 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell22 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell23 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell24 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell25 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell26 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell27 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell28 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow8 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell29 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure01Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure02Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure03Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure04Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure05Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure06Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure07Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure08Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressure09Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGPressureAVG = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow9 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell40 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature01Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature02Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature03Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature04Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature05Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature06Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature07Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature08Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperature09Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGTemperatureAVG = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow10 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell51 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ExchaustTempBeforeTurboF = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow11 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TurbochargerRevolutionsField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow12 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ChargAirPressureField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow13 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ChargeAirTemperatureField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow14 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineChargeField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTable4 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow15 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow16 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell53 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.MaximeterSerialNoField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow17 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell55 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.MaximeterLegalistionDateField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow18 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell57 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.MaximeterScaleField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportComments = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.headlblVesselName, Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        '
        'headlblVesselName
        '
        Me.headlblVesselName.Dpi = 254.0!
        Me.headlblVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.headlblVesselName.LocationFloat = New DevExpress.Utils.PointFloat(1144.15!, 76.2!)
        Me.headlblVesselName.Name = "headlblVesselName"
        Me.headlblVesselName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.headlblVesselName.SizeF = New System.Drawing.SizeF(695.8542!, 47.625!)
        Me.headlblVesselName.StylePriority.UseFont = False
        Me.headlblVesselName.StylePriority.UseTextAlignment = False
        Me.headlblVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 76.2!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.00001!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel3, Me.fotlblCreatedBy, Me.fotlblLayoutName, Me.XrLabel2, Me.XrLabel4})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 136.71!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(1750.0!, 14.81499!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(90.00439!, 47.625!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "1.0"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'fotlblCreatedBy
        '
        Me.fotlblCreatedBy.Dpi = 254.0!
        Me.fotlblCreatedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblCreatedBy.LocationFloat = New DevExpress.Utils.PointFloat(210.6068!, 14.81499!)
        Me.fotlblCreatedBy.Name = "fotlblCreatedBy"
        Me.fotlblCreatedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblCreatedBy.SizeF = New System.Drawing.SizeF(873.6539!, 47.625!)
        Me.fotlblCreatedBy.StylePriority.UseFont = False
        Me.fotlblCreatedBy.StylePriority.UseTextAlignment = False
        Me.fotlblCreatedBy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'fotlblLayoutName
        '
        Me.fotlblLayoutName.Dpi = 254.0!
        Me.fotlblLayoutName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.fotlblLayoutName.LocationFloat = New DevExpress.Utils.PointFloat(1101.817!, 14.81499!)
        Me.fotlblLayoutName.Name = "fotlblLayoutName"
        Me.fotlblLayoutName.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.fotlblLayoutName.SizeF = New System.Drawing.SizeF(458.7874!, 47.625!)
        Me.fotlblLayoutName.StylePriority.UseFont = False
        Me.fotlblLayoutName.StylePriority.UseTextAlignment = False
        Me.fotlblLayoutName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel2
        '
        Me.XrLabel2.Dpi = 254.0!
        Me.XrLabel2.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(1577.537!, 14.81499!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(172.4625!, 47.625!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "Form ver."
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 14.81499!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(200.0249!, 47.625!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "Generated by:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrCheckBox1, Me.XrTable1, Me.txtDate1, Me.txtDouble1, Me.txtString1, Me.txtInteger1, Me.txtSingle1, Me.chkBit1})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 524.9234!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'XrCheckBox1
        '
        Me.XrCheckBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.XrCheckBox1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrCheckBox1.Dpi = 254.0!
        Me.XrCheckBox1.EditOptions.Enabled = True
        Me.XrCheckBox1.EditOptions.GroupID = "1"
        Me.XrCheckBox1.LocationFloat = New DevExpress.Utils.PointFloat(210.6068!, 25.00002!)
        Me.XrCheckBox1.Name = "XrCheckBox1"
        Me.XrCheckBox1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrCheckBox1.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.XrCheckBox1.SizeF = New System.Drawing.SizeF(51.28333!, 58.42!)
        Me.XrCheckBox1.StylePriority.UseBorders = False
        Me.XrCheckBox1.Tag = "Bit"
        '
        'XrTable1
        '
        Me.XrTable1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable1.Dpi = 254.0!
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(25.00002!, 366.1816!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(762.0!, 127.0!)
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.Tag = "Table"
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.txtcellString1})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Multiline = True
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Text = "XrTableCell1"
        Me.XrTableCell1.Weight = 1.1750000480591782R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Multiline = True
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Text = "XrTableCell2"
        Me.XrTableCell2.Weight = 0.82499995194082185R
        '
        'txtcellString1
        '
        Me.txtcellString1.BackColor = System.Drawing.Color.GhostWhite
        Me.txtcellString1.Dpi = 254.0!
        Me.txtcellString1.EditOptions.EditorName = "Integer"
        Me.txtcellString1.EditOptions.Enabled = True
        Me.txtcellString1.Name = "txtcellString1"
        Me.txtcellString1.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.txtcellString1.Tag = "Integer"
        Me.txtcellString1.Text = "0"
        Me.txtcellString1.Weight = 1.0R
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell3, Me.XrTableCell4, Me.txtcellString2})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Multiline = True
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "XrTableCell3"
        Me.XrTableCell3.Weight = 1.1750000480591782R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Multiline = True
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Text = "XrTableCell4"
        Me.XrTableCell4.Weight = 0.82499995194082185R
        '
        'txtcellString2
        '
        Me.txtcellString2.BackColor = System.Drawing.Color.GhostWhite
        Me.txtcellString2.Dpi = 254.0!
        Me.txtcellString2.EditOptions.Enabled = True
        Me.txtcellString2.Name = "txtcellString2"
        Me.txtcellString2.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.txtcellString2.Tag = "String"
        Me.txtcellString2.Weight = 1.0R
        '
        'txtDate1
        '
        Me.txtDate1.BackColor = System.Drawing.Color.GhostWhite
        Me.txtDate1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.txtDate1.Dpi = 254.0!
        Me.txtDate1.EditOptions.EditorName = "Date"
        Me.txtDate1.EditOptions.Enabled = True
        Me.txtDate1.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "Today()")})
        Me.txtDate1.LocationFloat = New DevExpress.Utils.PointFloat(357.2334!, 198.965!)
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.txtDate1.Scripts.OnDraw = "txtLabelText_Draw"
        Me.txtDate1.SizeF = New System.Drawing.SizeF(298.45!, 58.0!)
        Me.txtDate1.StylePriority.UseTextAlignment = False
        Me.txtDate1.Tag = "Date"
        Me.txtDate1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.txtDate1.TextFormatString = "{0:yyyy-MM-dd}"
        '
        'txtDouble1
        '
        Me.txtDouble1.BackColor = System.Drawing.Color.GhostWhite
        Me.txtDouble1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.txtDouble1.Dpi = 254.0!
        Me.txtDouble1.EditOptions.EditorName = "FixedPoint"
        Me.txtDouble1.EditOptions.Enabled = True
        Me.txtDouble1.LocationFloat = New DevExpress.Utils.PointFloat(25.00002!, 283.6317!)
        Me.txtDouble1.Name = "txtDouble1"
        Me.txtDouble1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.txtDouble1.Scripts.OnDraw = "txtLabelText_Draw"
        Me.txtDouble1.SizeF = New System.Drawing.SizeF(298.45!, 58.0!)
        Me.txtDouble1.StylePriority.UseTextAlignment = False
        Me.txtDouble1.Tag = "Double"
        Me.txtDouble1.Text = "0.0"
        Me.txtDouble1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtString1
        '
        Me.txtString1.BackColor = System.Drawing.Color.GhostWhite
        Me.txtString1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.txtString1.Dpi = 254.0!
        Me.txtString1.EditOptions.Enabled = True
        Me.txtString1.LocationFloat = New DevExpress.Utils.PointFloat(357.2334!, 114.2983!)
        Me.txtString1.Name = "txtString1"
        Me.txtString1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.txtString1.Scripts.OnDraw = "txtLabelText_Draw"
        Me.txtString1.SizeF = New System.Drawing.SizeF(298.45!, 58.0!)
        Me.txtString1.StylePriority.UseTextAlignment = False
        Me.txtString1.Tag = "String"
        Me.txtString1.Text = "String"
        Me.txtString1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtInteger1
        '
        Me.txtInteger1.BackColor = System.Drawing.Color.GhostWhite
        Me.txtInteger1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.txtInteger1.Dpi = 254.0!
        Me.txtInteger1.EditOptions.EditorName = "Integer"
        Me.txtInteger1.EditOptions.Enabled = True
        Me.txtInteger1.LocationFloat = New DevExpress.Utils.PointFloat(25.00002!, 114.2983!)
        Me.txtInteger1.Name = "txtInteger1"
        Me.txtInteger1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.txtInteger1.Scripts.OnDraw = "txtLabelText_Draw"
        Me.txtInteger1.SizeF = New System.Drawing.SizeF(298.45!, 58.0!)
        Me.txtInteger1.StylePriority.UseTextAlignment = False
        Me.txtInteger1.Tag = "Integer"
        Me.txtInteger1.Text = "0"
        Me.txtInteger1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'txtSingle1
        '
        Me.txtSingle1.BackColor = System.Drawing.Color.GhostWhite
        Me.txtSingle1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.txtSingle1.Dpi = 254.0!
        Me.txtSingle1.EditOptions.EditorName = "FixedPoint"
        Me.txtSingle1.EditOptions.Enabled = True
        Me.txtSingle1.LocationFloat = New DevExpress.Utils.PointFloat(25.00002!, 198.965!)
        Me.txtSingle1.Name = "txtSingle1"
        Me.txtSingle1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.txtSingle1.Scripts.OnDraw = "txtLabelText_Draw"
        Me.txtSingle1.SizeF = New System.Drawing.SizeF(298.45!, 58.0!)
        Me.txtSingle1.StylePriority.UseTextAlignment = False
        Me.txtSingle1.Tag = "Single"
        Me.txtSingle1.Text = "0.0"
        Me.txtSingle1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.txtSingle1.TextFormatString = "{0:N1}"
        '
        'chkBit1
        '
        Me.chkBit1.BackColor = System.Drawing.Color.GhostWhite
        Me.chkBit1.CheckBoxState = DevExpress.XtraPrinting.CheckBoxState.Checked
        Me.chkBit1.Checked = True
        Me.chkBit1.Dpi = 254.0!
        Me.chkBit1.EditOptions.Enabled = True
        Me.chkBit1.LocationFloat = New DevExpress.Utils.PointFloat(25.00002!, 25.00002!)
        Me.chkBit1.Name = "chkBit1"
        Me.chkBit1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.chkBit1.Scripts.OnDraw = "chkCheckBox_Draw"
        Me.chkBit1.SizeF = New System.Drawing.SizeF(152.8833!, 58.42!)
        Me.chkBit1.Tag = "Bit"
        Me.chkBit1.Text = "chkBit1"
        '
        'ReportHeader
        '
        Me.ReportHeader.Dpi = 254.0!
        Me.ReportHeader.HeightF = 69.28665!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable2, Me.XrTable3, Me.XrTable4, Me.XrLabel1, Me.ReportComments})
        Me.ReportFooter.Dpi = 254.0!
        Me.ReportFooter.HeightF = 1252.234!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'XrTable2
        '
        Me.XrTable2.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable2.Dpi = 254.0!
        Me.XrTable2.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 25.00002!)
        Me.XrTable2.Name = "XrTable2"
        Me.XrTable2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow3, Me.XrTableRow4, Me.XrTableRow5})
        Me.XrTable2.SizeF = New System.Drawing.SizeF(1841.0!, 190.5!)
        Me.XrTable2.StylePriority.UseBorders = False
        Me.XrTable2.StylePriority.UseTextAlignment = False
        Me.XrTable2.Tag = "Table"
        Me.XrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell5, Me.XrTableCell6, Me.EngineManufacturerField})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.RowSpan = 3
        Me.XrTableCell5.Text = "Engine technical data"
        Me.XrTableCell5.Weight = 1.2400867702419165R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 254.0!
        Me.XrTableCell6.Multiline = True
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.Text = "Manufacturer"
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell6.Weight = 0.58663759834989302R
        '
        'EngineManufacturerField
        '
        Me.EngineManufacturerField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineManufacturerField.Dpi = 254.0!
        Me.EngineManufacturerField.EditOptions.Enabled = True
        Me.EngineManufacturerField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineManufacturerField.Name = "EngineManufacturerField"
        Me.EngineManufacturerField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineManufacturerField.StylePriority.UseBackColor = False
        Me.EngineManufacturerField.StylePriority.UseFont = False
        Me.EngineManufacturerField.StylePriority.UseTextAlignment = False
        Me.EngineManufacturerField.Tag = "String"
        Me.EngineManufacturerField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.EngineManufacturerField.Weight = 1.1732756314081902R
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7, Me.XrTableCell8, Me.EngineTypeField})
        Me.XrTableRow4.Dpi = 254.0!
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.0R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Dpi = 254.0!
        Me.XrTableCell7.Multiline = True
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Text = "XrTableCell3"
        Me.XrTableCell7.Weight = 1.2400867702419165R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Dpi = 254.0!
        Me.XrTableCell8.Multiline = True
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.StylePriority.UseTextAlignment = False
        Me.XrTableCell8.Text = "Type"
        Me.XrTableCell8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell8.Weight = 0.5866373994303181R
        '
        'EngineTypeField
        '
        Me.EngineTypeField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineTypeField.Dpi = 254.0!
        Me.EngineTypeField.EditOptions.Enabled = True
        Me.EngineTypeField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineTypeField.Name = "EngineTypeField"
        Me.EngineTypeField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineTypeField.StylePriority.UseBackColor = False
        Me.EngineTypeField.StylePriority.UseFont = False
        Me.EngineTypeField.StylePriority.UseTextAlignment = False
        Me.EngineTypeField.Tag = "String"
        Me.EngineTypeField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.EngineTypeField.Weight = 1.1732758303277653R
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell9, Me.XrTableCell10, Me.EngineYearProductionField})
        Me.XrTableRow5.Dpi = 254.0!
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 1.0R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Dpi = 254.0!
        Me.XrTableCell9.Multiline = True
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Text = "XrTableCell6"
        Me.XrTableCell9.Weight = 1.2400867702419165R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Dpi = 254.0!
        Me.XrTableCell10.Multiline = True
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.StylePriority.UseTextAlignment = False
        Me.XrTableCell10.Text = "Production year"
        Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell10.Weight = 0.58663720051074311R
        '
        'EngineYearProductionField
        '
        Me.EngineYearProductionField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineYearProductionField.Dpi = 254.0!
        Me.EngineYearProductionField.EditOptions.Enabled = True
        Me.EngineYearProductionField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineYearProductionField.Name = "EngineYearProductionField"
        Me.EngineYearProductionField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineYearProductionField.StylePriority.UseBackColor = False
        Me.EngineYearProductionField.StylePriority.UseFont = False
        Me.EngineYearProductionField.StylePriority.UseTextAlignment = False
        Me.EngineYearProductionField.Tag = "String"
        Me.EngineYearProductionField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.EngineYearProductionField.Weight = 1.17327602924734R
        '
        'XrTable3
        '
        Me.XrTable3.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable3.Dpi = 254.0!
        Me.XrTable3.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 259.95!)
        Me.XrTable3.Name = "XrTable3"
        Me.XrTable3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow6, Me.XrTableRow7, Me.XrTableRow8, Me.XrTableRow9, Me.XrTableRow10, Me.XrTableRow11, Me.XrTableRow12, Me.XrTableRow13, Me.XrTableRow14})
        Me.XrTable3.SizeF = New System.Drawing.SizeF(1841.0!, 571.5!)
        Me.XrTable3.StylePriority.UseBorders = False
        Me.XrTable3.StylePriority.UseTextAlignment = False
        Me.XrTable3.Tag = "Table"
        Me.XrTable3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableRow6
        '
        Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell11})
        Me.XrTableRow6.Dpi = 254.0!
        Me.XrTableRow6.Name = "XrTableRow6"
        Me.XrTableRow6.Weight = 1.0R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Dpi = 254.0!
        Me.XrTableCell11.Multiline = True
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Text = "Pressure and temperature measurements"
        Me.XrTableCell11.Weight = 8.17001636179807R
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell18, Me.XrTableCell19, Me.XrTableCell20, Me.XrTableCell21, Me.XrTableCell22, Me.XrTableCell23, Me.XrTableCell24, Me.XrTableCell25, Me.XrTableCell26, Me.XrTableCell27, Me.XrTableCell28})
        Me.XrTableRow7.Dpi = 254.0!
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Weight = 1.0R
        '
        'XrTableCell18
        '
        Me.XrTableCell18.Dpi = 254.0!
        Me.XrTableCell18.Multiline = True
        Me.XrTableCell18.Name = "XrTableCell18"
        Me.XrTableCell18.StylePriority.UseTextAlignment = False
        Me.XrTableCell18.Text = "Block number"
        Me.XrTableCell18.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell18.Weight = 2.844638645655797R
        '
        'XrTableCell19
        '
        Me.XrTableCell19.Dpi = 254.0!
        Me.XrTableCell19.Multiline = True
        Me.XrTableCell19.Name = "XrTableCell19"
        Me.XrTableCell19.Text = "1"
        Me.XrTableCell19.Weight = 0.53253765988337956R
        '
        'XrTableCell20
        '
        Me.XrTableCell20.Dpi = 254.0!
        Me.XrTableCell20.Multiline = True
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.Text = "2"
        Me.XrTableCell20.Weight = 0.53253765988337945R
        '
        'XrTableCell21
        '
        Me.XrTableCell21.Dpi = 254.0!
        Me.XrTableCell21.Multiline = True
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.Text = "3"
        Me.XrTableCell21.Weight = 0.53253767681229536R
        '
        'XrTableCell22
        '
        Me.XrTableCell22.Dpi = 254.0!
        Me.XrTableCell22.Multiline = True
        Me.XrTableCell22.Name = "XrTableCell22"
        Me.XrTableCell22.Text = "4"
        Me.XrTableCell22.Weight = 0.532537676812296R
        '
        'XrTableCell23
        '
        Me.XrTableCell23.Dpi = 254.0!
        Me.XrTableCell23.Multiline = True
        Me.XrTableCell23.Name = "XrTableCell23"
        Me.XrTableCell23.Text = "5"
        Me.XrTableCell23.Weight = 0.53253767681229581R
        '
        'XrTableCell24
        '
        Me.XrTableCell24.Dpi = 254.0!
        Me.XrTableCell24.Multiline = True
        Me.XrTableCell24.Name = "XrTableCell24"
        Me.XrTableCell24.Text = "6"
        Me.XrTableCell24.Weight = 0.53253767681229581R
        '
        'XrTableCell25
        '
        Me.XrTableCell25.Dpi = 254.0!
        Me.XrTableCell25.Multiline = True
        Me.XrTableCell25.Name = "XrTableCell25"
        Me.XrTableCell25.Text = "7"
        Me.XrTableCell25.Weight = 0.53253767681229592R
        '
        'XrTableCell26
        '
        Me.XrTableCell26.Dpi = 254.0!
        Me.XrTableCell26.Multiline = True
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.Text = "8"
        Me.XrTableCell26.Weight = 0.53253767681229559R
        '
        'XrTableCell27
        '
        Me.XrTableCell27.Dpi = 254.0!
        Me.XrTableCell27.Multiline = True
        Me.XrTableCell27.Name = "XrTableCell27"
        Me.XrTableCell27.Text = "9"
        Me.XrTableCell27.Weight = 0.53253764295446323R
        '
        'XrTableCell28
        '
        Me.XrTableCell28.Dpi = 254.0!
        Me.XrTableCell28.Multiline = True
        Me.XrTableCell28.Name = "XrTableCell28"
        Me.XrTableCell28.Text = "Mean"
        Me.XrTableCell28.Weight = 0.53253869254727512R
        '
        'XrTableRow8
        '
        Me.XrTableRow8.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell29, Me.ENGPressure01Field, Me.ENGPressure02Field, Me.ENGPressure03Field, Me.ENGPressure04Field, Me.ENGPressure05Field, Me.ENGPressure06Field, Me.ENGPressure07Field, Me.ENGPressure08Field, Me.ENGPressure09Field, Me.ENGPressureAVG})
        Me.XrTableRow8.Dpi = 254.0!
        Me.XrTableRow8.Name = "XrTableRow8"
        Me.XrTableRow8.Weight = 1.0R
        '
        'XrTableCell29
        '
        Me.XrTableCell29.Dpi = 254.0!
        Me.XrTableCell29.Multiline = True
        Me.XrTableCell29.Name = "XrTableCell29"
        Me.XrTableCell29.StylePriority.UseTextAlignment = False
        Me.XrTableCell29.Text = "Pressure [Bar]"
        Me.XrTableCell29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell29.Weight = 2.844638645655797R
        '
        'ENGPressure01Field
        '
        Me.ENGPressure01Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure01Field.Dpi = 254.0!
        Me.ENGPressure01Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure01Field.EditOptions.Enabled = True
        Me.ENGPressure01Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure01Field.Name = "ENGPressure01Field"
        Me.ENGPressure01Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure01Field.StylePriority.UseBackColor = False
        Me.ENGPressure01Field.StylePriority.UseFont = False
        Me.ENGPressure01Field.Tag = "Single"
        Me.ENGPressure01Field.Text = "1"
        Me.ENGPressure01Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure01Field.Weight = 0.53253765988337956R
        '
        'ENGPressure02Field
        '
        Me.ENGPressure02Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure02Field.Dpi = 254.0!
        Me.ENGPressure02Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure02Field.EditOptions.Enabled = True
        Me.ENGPressure02Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure02Field.Name = "ENGPressure02Field"
        Me.ENGPressure02Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure02Field.StylePriority.UseBackColor = False
        Me.ENGPressure02Field.StylePriority.UseFont = False
        Me.ENGPressure02Field.Tag = "Single"
        Me.ENGPressure02Field.Text = "2"
        Me.ENGPressure02Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure02Field.Weight = 0.53253765988337945R
        '
        'ENGPressure03Field
        '
        Me.ENGPressure03Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure03Field.Dpi = 254.0!
        Me.ENGPressure03Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure03Field.EditOptions.Enabled = True
        Me.ENGPressure03Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure03Field.Name = "ENGPressure03Field"
        Me.ENGPressure03Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure03Field.StylePriority.UseBackColor = False
        Me.ENGPressure03Field.StylePriority.UseFont = False
        Me.ENGPressure03Field.Tag = "Single"
        Me.ENGPressure03Field.Text = "0"
        Me.ENGPressure03Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure03Field.Weight = 0.53253767681229536R
        '
        'ENGPressure04Field
        '
        Me.ENGPressure04Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure04Field.Dpi = 254.0!
        Me.ENGPressure04Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure04Field.EditOptions.Enabled = True
        Me.ENGPressure04Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure04Field.Name = "ENGPressure04Field"
        Me.ENGPressure04Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure04Field.StylePriority.UseBackColor = False
        Me.ENGPressure04Field.StylePriority.UseFont = False
        Me.ENGPressure04Field.Tag = "Single"
        Me.ENGPressure04Field.Text = "0"
        Me.ENGPressure04Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure04Field.Weight = 0.532537676812296R
        '
        'ENGPressure05Field
        '
        Me.ENGPressure05Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure05Field.Dpi = 254.0!
        Me.ENGPressure05Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure05Field.EditOptions.Enabled = True
        Me.ENGPressure05Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure05Field.Name = "ENGPressure05Field"
        Me.ENGPressure05Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure05Field.StylePriority.UseBackColor = False
        Me.ENGPressure05Field.StylePriority.UseFont = False
        Me.ENGPressure05Field.Tag = "Single"
        Me.ENGPressure05Field.Text = "0"
        Me.ENGPressure05Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure05Field.Weight = 0.53253767681229581R
        '
        'ENGPressure06Field
        '
        Me.ENGPressure06Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure06Field.Dpi = 254.0!
        Me.ENGPressure06Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure06Field.EditOptions.Enabled = True
        Me.ENGPressure06Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure06Field.Name = "ENGPressure06Field"
        Me.ENGPressure06Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure06Field.StylePriority.UseBackColor = False
        Me.ENGPressure06Field.StylePriority.UseFont = False
        Me.ENGPressure06Field.Tag = "Single"
        Me.ENGPressure06Field.Text = "0"
        Me.ENGPressure06Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure06Field.Weight = 0.53253767681229581R
        '
        'ENGPressure07Field
        '
        Me.ENGPressure07Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure07Field.Dpi = 254.0!
        Me.ENGPressure07Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure07Field.EditOptions.Enabled = True
        Me.ENGPressure07Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure07Field.Name = "ENGPressure07Field"
        Me.ENGPressure07Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure07Field.StylePriority.UseBackColor = False
        Me.ENGPressure07Field.StylePriority.UseFont = False
        Me.ENGPressure07Field.Tag = "Single"
        Me.ENGPressure07Field.Text = "0"
        Me.ENGPressure07Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure07Field.Weight = 0.53253767681229592R
        '
        'ENGPressure08Field
        '
        Me.ENGPressure08Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure08Field.Dpi = 254.0!
        Me.ENGPressure08Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure08Field.EditOptions.Enabled = True
        Me.ENGPressure08Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure08Field.Name = "ENGPressure08Field"
        Me.ENGPressure08Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure08Field.StylePriority.UseBackColor = False
        Me.ENGPressure08Field.StylePriority.UseFont = False
        Me.ENGPressure08Field.Tag = "Single"
        Me.ENGPressure08Field.Text = "0"
        Me.ENGPressure08Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure08Field.Weight = 0.53253767681229559R
        '
        'ENGPressure09Field
        '
        Me.ENGPressure09Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure09Field.Dpi = 254.0!
        Me.ENGPressure09Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure09Field.EditOptions.Enabled = True
        Me.ENGPressure09Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure09Field.Name = "ENGPressure09Field"
        Me.ENGPressure09Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure09Field.StylePriority.UseBackColor = False
        Me.ENGPressure09Field.StylePriority.UseFont = False
        Me.ENGPressure09Field.Tag = "Single"
        Me.ENGPressure09Field.Text = "0"
        Me.ENGPressure09Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure09Field.Weight = 0.53253764295446323R
        '
        'ENGPressureAVG
        '
        Me.ENGPressureAVG.Dpi = 254.0!
        Me.ENGPressureAVG.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressureAVG.Name = "ENGPressureAVG"
        Me.ENGPressureAVG.StylePriority.UseFont = False
        Me.ENGPressureAVG.Text = "0"
        Me.ENGPressureAVG.Weight = 0.53253869254727512R
        '
        'XrTableRow9
        '
        Me.XrTableRow9.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell40, Me.ENGTemperature01Field, Me.ENGTemperature02Field, Me.ENGTemperature03Field, Me.ENGTemperature04Field, Me.ENGTemperature05Field, Me.ENGTemperature06Field, Me.ENGTemperature07Field, Me.ENGTemperature08Field, Me.ENGTemperature09Field, Me.ENGTemperatureAVG})
        Me.XrTableRow9.Dpi = 254.0!
        Me.XrTableRow9.Name = "XrTableRow9"
        Me.XrTableRow9.Weight = 1.0R
        '
        'XrTableCell40
        '
        Me.XrTableCell40.Dpi = 254.0!
        Me.XrTableCell40.Multiline = True
        Me.XrTableCell40.Name = "XrTableCell40"
        Me.XrTableCell40.StylePriority.UseTextAlignment = False
        Me.XrTableCell40.Text = "Exhaust temperature [C deg]"
        Me.XrTableCell40.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell40.Weight = 2.844638645655797R
        '
        'ENGTemperature01Field
        '
        Me.ENGTemperature01Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature01Field.Dpi = 254.0!
        Me.ENGTemperature01Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature01Field.EditOptions.Enabled = True
        Me.ENGTemperature01Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature01Field.Name = "ENGTemperature01Field"
        Me.ENGTemperature01Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature01Field.StylePriority.UseBackColor = False
        Me.ENGTemperature01Field.StylePriority.UseFont = False
        Me.ENGTemperature01Field.Tag = "Integer"
        Me.ENGTemperature01Field.Text = "0"
        Me.ENGTemperature01Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature01Field.Weight = 0.53253765988337956R
        '
        'ENGTemperature02Field
        '
        Me.ENGTemperature02Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature02Field.Dpi = 254.0!
        Me.ENGTemperature02Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature02Field.EditOptions.Enabled = True
        Me.ENGTemperature02Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature02Field.Name = "ENGTemperature02Field"
        Me.ENGTemperature02Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature02Field.StylePriority.UseBackColor = False
        Me.ENGTemperature02Field.StylePriority.UseFont = False
        Me.ENGTemperature02Field.Tag = "Integer"
        Me.ENGTemperature02Field.Text = "0"
        Me.ENGTemperature02Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature02Field.Weight = 0.53253765988337945R
        '
        'ENGTemperature03Field
        '
        Me.ENGTemperature03Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature03Field.Dpi = 254.0!
        Me.ENGTemperature03Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature03Field.EditOptions.Enabled = True
        Me.ENGTemperature03Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature03Field.Name = "ENGTemperature03Field"
        Me.ENGTemperature03Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature03Field.StylePriority.UseBackColor = False
        Me.ENGTemperature03Field.StylePriority.UseFont = False
        Me.ENGTemperature03Field.Tag = "Integer"
        Me.ENGTemperature03Field.Text = "0"
        Me.ENGTemperature03Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature03Field.Weight = 0.53253767681229536R
        '
        'ENGTemperature04Field
        '
        Me.ENGTemperature04Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature04Field.Dpi = 254.0!
        Me.ENGTemperature04Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature04Field.EditOptions.Enabled = True
        Me.ENGTemperature04Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature04Field.Name = "ENGTemperature04Field"
        Me.ENGTemperature04Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature04Field.StylePriority.UseBackColor = False
        Me.ENGTemperature04Field.StylePriority.UseFont = False
        Me.ENGTemperature04Field.Tag = "Integer"
        Me.ENGTemperature04Field.Text = "0"
        Me.ENGTemperature04Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature04Field.Weight = 0.532537676812296R
        '
        'ENGTemperature05Field
        '
        Me.ENGTemperature05Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature05Field.Dpi = 254.0!
        Me.ENGTemperature05Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature05Field.EditOptions.Enabled = True
        Me.ENGTemperature05Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature05Field.Name = "ENGTemperature05Field"
        Me.ENGTemperature05Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature05Field.StylePriority.UseBackColor = False
        Me.ENGTemperature05Field.StylePriority.UseFont = False
        Me.ENGTemperature05Field.Tag = "Integer"
        Me.ENGTemperature05Field.Text = "0"
        Me.ENGTemperature05Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature05Field.Weight = 0.53253767681229581R
        '
        'ENGTemperature06Field
        '
        Me.ENGTemperature06Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature06Field.Dpi = 254.0!
        Me.ENGTemperature06Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature06Field.EditOptions.Enabled = True
        Me.ENGTemperature06Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature06Field.Name = "ENGTemperature06Field"
        Me.ENGTemperature06Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature06Field.StylePriority.UseBackColor = False
        Me.ENGTemperature06Field.StylePriority.UseFont = False
        Me.ENGTemperature06Field.Tag = "Integer"
        Me.ENGTemperature06Field.Text = "0"
        Me.ENGTemperature06Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature06Field.Weight = 0.53253767681229581R
        '
        'ENGTemperature07Field
        '
        Me.ENGTemperature07Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature07Field.Dpi = 254.0!
        Me.ENGTemperature07Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature07Field.EditOptions.Enabled = True
        Me.ENGTemperature07Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature07Field.Name = "ENGTemperature07Field"
        Me.ENGTemperature07Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature07Field.StylePriority.UseBackColor = False
        Me.ENGTemperature07Field.StylePriority.UseFont = False
        Me.ENGTemperature07Field.Tag = "Integer"
        Me.ENGTemperature07Field.Text = "0"
        Me.ENGTemperature07Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature07Field.Weight = 0.53253767681229592R
        '
        'ENGTemperature08Field
        '
        Me.ENGTemperature08Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature08Field.Dpi = 254.0!
        Me.ENGTemperature08Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature08Field.EditOptions.Enabled = True
        Me.ENGTemperature08Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature08Field.Name = "ENGTemperature08Field"
        Me.ENGTemperature08Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature08Field.StylePriority.UseBackColor = False
        Me.ENGTemperature08Field.StylePriority.UseFont = False
        Me.ENGTemperature08Field.Tag = "Integer"
        Me.ENGTemperature08Field.Text = "0"
        Me.ENGTemperature08Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature08Field.Weight = 0.53253767681229559R
        '
        'ENGTemperature09Field
        '
        Me.ENGTemperature09Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature09Field.Dpi = 254.0!
        Me.ENGTemperature09Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature09Field.EditOptions.Enabled = True
        Me.ENGTemperature09Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature09Field.Name = "ENGTemperature09Field"
        Me.ENGTemperature09Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature09Field.StylePriority.UseBackColor = False
        Me.ENGTemperature09Field.StylePriority.UseFont = False
        Me.ENGTemperature09Field.Tag = "Integer"
        Me.ENGTemperature09Field.Text = "0"
        Me.ENGTemperature09Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature09Field.Weight = 0.53253764295446323R
        '
        'ENGTemperatureAVG
        '
        Me.ENGTemperatureAVG.Dpi = 254.0!
        Me.ENGTemperatureAVG.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperatureAVG.Name = "ENGTemperatureAVG"
        Me.ENGTemperatureAVG.StylePriority.UseFont = False
        Me.ENGTemperatureAVG.Text = "0"
        Me.ENGTemperatureAVG.Weight = 0.53253869254727512R
        '
        'XrTableRow10
        '
        Me.XrTableRow10.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell51, Me.ExchaustTempBeforeTurboF})
        Me.XrTableRow10.Dpi = 254.0!
        Me.XrTableRow10.Name = "XrTableRow10"
        Me.XrTableRow10.Weight = 1.0R
        '
        'XrTableCell51
        '
        Me.XrTableCell51.Dpi = 254.0!
        Me.XrTableCell51.Multiline = True
        Me.XrTableCell51.Name = "XrTableCell51"
        Me.XrTableCell51.StylePriority.UseTextAlignment = False
        Me.XrTableCell51.Text = "Exhaust temp. behind turbocharger [C deg]"
        Me.XrTableCell51.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell51.Weight = 2.844638645655797R
        '
        'ExchaustTempBeforeTurboF
        '
        Me.ExchaustTempBeforeTurboF.BackColor = System.Drawing.Color.GhostWhite
        Me.ExchaustTempBeforeTurboF.Dpi = 254.0!
        Me.ExchaustTempBeforeTurboF.EditOptions.EditorName = "Integer"
        Me.ExchaustTempBeforeTurboF.EditOptions.Enabled = True
        Me.ExchaustTempBeforeTurboF.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ExchaustTempBeforeTurboF.Name = "ExchaustTempBeforeTurboF"
        Me.ExchaustTempBeforeTurboF.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ExchaustTempBeforeTurboF.StylePriority.UseBackColor = False
        Me.ExchaustTempBeforeTurboF.StylePriority.UseFont = False
        Me.ExchaustTempBeforeTurboF.Tag = "Integer"
        Me.ExchaustTempBeforeTurboF.Text = "0"
        Me.ExchaustTempBeforeTurboF.TextFormatString = "{0:F0}"
        Me.ExchaustTempBeforeTurboF.Weight = 5.3253777161422711R
        '
        'XrTableRow11
        '
        Me.XrTableRow11.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell12, Me.TurbochargerRevolutionsField})
        Me.XrTableRow11.Dpi = 254.0!
        Me.XrTableRow11.Name = "XrTableRow11"
        Me.XrTableRow11.Weight = 1.0R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Dpi = 254.0!
        Me.XrTableCell12.Multiline = True
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.StylePriority.UseTextAlignment = False
        Me.XrTableCell12.Text = "Turbocharger revolutions [rpm/min]"
        Me.XrTableCell12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell12.Weight = 2.844638645655797R
        '
        'TurbochargerRevolutionsField
        '
        Me.TurbochargerRevolutionsField.BackColor = System.Drawing.Color.GhostWhite
        Me.TurbochargerRevolutionsField.Dpi = 254.0!
        Me.TurbochargerRevolutionsField.EditOptions.EditorName = "Integer"
        Me.TurbochargerRevolutionsField.EditOptions.Enabled = True
        Me.TurbochargerRevolutionsField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.TurbochargerRevolutionsField.Name = "TurbochargerRevolutionsField"
        Me.TurbochargerRevolutionsField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.TurbochargerRevolutionsField.StylePriority.UseBackColor = False
        Me.TurbochargerRevolutionsField.StylePriority.UseFont = False
        Me.TurbochargerRevolutionsField.Tag = "Integer"
        Me.TurbochargerRevolutionsField.Text = "0"
        Me.TurbochargerRevolutionsField.TextFormatString = "{0:F0}"
        Me.TurbochargerRevolutionsField.Weight = 5.3253777161422711R
        '
        'XrTableRow12
        '
        Me.XrTableRow12.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell13, Me.ChargAirPressureField})
        Me.XrTableRow12.Dpi = 254.0!
        Me.XrTableRow12.Name = "XrTableRow12"
        Me.XrTableRow12.Weight = 1.0R
        '
        'XrTableCell13
        '
        Me.XrTableCell13.Dpi = 254.0!
        Me.XrTableCell13.Multiline = True
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.StylePriority.UseTextAlignment = False
        Me.XrTableCell13.Text = "Charge air pressure [Bar]"
        Me.XrTableCell13.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell13.Weight = 2.844638645655797R
        '
        'ChargAirPressureField
        '
        Me.ChargAirPressureField.BackColor = System.Drawing.Color.GhostWhite
        Me.ChargAirPressureField.Dpi = 254.0!
        Me.ChargAirPressureField.EditOptions.EditorName = "FixedPoint"
        Me.ChargAirPressureField.EditOptions.Enabled = True
        Me.ChargAirPressureField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ChargAirPressureField.Name = "ChargAirPressureField"
        Me.ChargAirPressureField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ChargAirPressureField.StylePriority.UseBackColor = False
        Me.ChargAirPressureField.StylePriority.UseFont = False
        Me.ChargAirPressureField.Tag = "Single"
        Me.ChargAirPressureField.Text = "0"
        Me.ChargAirPressureField.TextFormatString = "{0:F1}"
        Me.ChargAirPressureField.Weight = 5.3253777161422711R
        '
        'XrTableRow13
        '
        Me.XrTableRow13.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell14, Me.ChargeAirTemperatureField})
        Me.XrTableRow13.Dpi = 254.0!
        Me.XrTableRow13.Name = "XrTableRow13"
        Me.XrTableRow13.Weight = 1.0R
        '
        'XrTableCell14
        '
        Me.XrTableCell14.Dpi = 254.0!
        Me.XrTableCell14.Multiline = True
        Me.XrTableCell14.Name = "XrTableCell14"
        Me.XrTableCell14.StylePriority.UseTextAlignment = False
        Me.XrTableCell14.Text = "Charge air temperature [C deg]"
        Me.XrTableCell14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell14.Weight = 2.844638645655797R
        '
        'ChargeAirTemperatureField
        '
        Me.ChargeAirTemperatureField.BackColor = System.Drawing.Color.GhostWhite
        Me.ChargeAirTemperatureField.Dpi = 254.0!
        Me.ChargeAirTemperatureField.EditOptions.EditorName = "Integer"
        Me.ChargeAirTemperatureField.EditOptions.Enabled = True
        Me.ChargeAirTemperatureField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ChargeAirTemperatureField.Name = "ChargeAirTemperatureField"
        Me.ChargeAirTemperatureField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ChargeAirTemperatureField.StylePriority.UseBackColor = False
        Me.ChargeAirTemperatureField.StylePriority.UseFont = False
        Me.ChargeAirTemperatureField.Tag = "Integer"
        Me.ChargeAirTemperatureField.Text = "0"
        Me.ChargeAirTemperatureField.TextFormatString = "{0:F0}"
        Me.ChargeAirTemperatureField.Weight = 5.3253777161422711R
        '
        'XrTableRow14
        '
        Me.XrTableRow14.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell15, Me.EngineChargeField})
        Me.XrTableRow14.Dpi = 254.0!
        Me.XrTableRow14.Name = "XrTableRow14"
        Me.XrTableRow14.Weight = 1.0R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Dpi = 254.0!
        Me.XrTableCell15.Multiline = True
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.StylePriority.UseTextAlignment = False
        Me.XrTableCell15.Text = "Engine charge (fuel index) [%]"
        Me.XrTableCell15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell15.Weight = 2.844638645655797R
        '
        'EngineChargeField
        '
        Me.EngineChargeField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineChargeField.Dpi = 254.0!
        Me.EngineChargeField.EditOptions.EditorName = "Integer"
        Me.EngineChargeField.EditOptions.Enabled = True
        Me.EngineChargeField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineChargeField.Name = "EngineChargeField"
        Me.EngineChargeField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineChargeField.StylePriority.UseBackColor = False
        Me.EngineChargeField.StylePriority.UseFont = False
        Me.EngineChargeField.Tag = "Integer"
        Me.EngineChargeField.Text = "0"
        Me.EngineChargeField.TextFormatString = "{0:F0}"
        Me.EngineChargeField.Weight = 5.3253777161422711R
        '
        'XrTable4
        '
        Me.XrTable4.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable4.Dpi = 254.0!
        Me.XrTable4.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 865.3162!)
        Me.XrTable4.Name = "XrTable4"
        Me.XrTable4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable4.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow15, Me.XrTableRow16, Me.XrTableRow17, Me.XrTableRow18})
        Me.XrTable4.SizeF = New System.Drawing.SizeF(641.0!, 253.9995!)
        Me.XrTable4.StylePriority.UseBorders = False
        Me.XrTable4.StylePriority.UseTextAlignment = False
        Me.XrTable4.Tag = "Table"
        Me.XrTable4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow15
        '
        Me.XrTableRow15.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell16})
        Me.XrTableRow15.Dpi = 254.0!
        Me.XrTableRow15.Name = "XrTableRow15"
        Me.XrTableRow15.Weight = 1.0R
        '
        'XrTableCell16
        '
        Me.XrTableCell16.Dpi = 254.0!
        Me.XrTableCell16.Multiline = True
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.Text = "Measure instrument"
        Me.XrTableCell16.Weight = 2.9999998571720248R
        '
        'XrTableRow16
        '
        Me.XrTableRow16.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell53, Me.MaximeterSerialNoField})
        Me.XrTableRow16.Dpi = 254.0!
        Me.XrTableRow16.Name = "XrTableRow16"
        Me.XrTableRow16.Weight = 1.0R
        '
        'XrTableCell53
        '
        Me.XrTableCell53.Dpi = 254.0!
        Me.XrTableCell53.Multiline = True
        Me.XrTableCell53.Name = "XrTableCell53"
        Me.XrTableCell53.Text = "Maximeter ser. no"
        Me.XrTableCell53.Weight = 1.8717628813810352R
        '
        'MaximeterSerialNoField
        '
        Me.MaximeterSerialNoField.BackColor = System.Drawing.Color.GhostWhite
        Me.MaximeterSerialNoField.Dpi = 254.0!
        Me.MaximeterSerialNoField.EditOptions.Enabled = True
        Me.MaximeterSerialNoField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MaximeterSerialNoField.Name = "MaximeterSerialNoField"
        Me.MaximeterSerialNoField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.MaximeterSerialNoField.StylePriority.UseBackColor = False
        Me.MaximeterSerialNoField.StylePriority.UseFont = False
        Me.MaximeterSerialNoField.StylePriority.UseTextAlignment = False
        Me.MaximeterSerialNoField.Tag = "String"
        Me.MaximeterSerialNoField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.MaximeterSerialNoField.Weight = 1.1282369757909896R
        '
        'XrTableRow17
        '
        Me.XrTableRow17.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell55, Me.MaximeterLegalistionDateField})
        Me.XrTableRow17.Dpi = 254.0!
        Me.XrTableRow17.Name = "XrTableRow17"
        Me.XrTableRow17.Weight = 1.0R
        '
        'XrTableCell55
        '
        Me.XrTableCell55.Dpi = 254.0!
        Me.XrTableCell55.Multiline = True
        Me.XrTableCell55.Name = "XrTableCell55"
        Me.XrTableCell55.Text = "Date of legalization"
        Me.XrTableCell55.Weight = 1.8717628813810352R
        '
        'MaximeterLegalistionDateField
        '
        Me.MaximeterLegalistionDateField.BackColor = System.Drawing.Color.GhostWhite
        Me.MaximeterLegalistionDateField.Dpi = 254.0!
        Me.MaximeterLegalistionDateField.EditOptions.EditorName = "Date"
        Me.MaximeterLegalistionDateField.EditOptions.Enabled = True
        Me.MaximeterLegalistionDateField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MaximeterLegalistionDateField.Name = "MaximeterLegalistionDateField"
        Me.MaximeterLegalistionDateField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.MaximeterLegalistionDateField.StylePriority.UseBackColor = False
        Me.MaximeterLegalistionDateField.StylePriority.UseFont = False
        Me.MaximeterLegalistionDateField.StylePriority.UseTextAlignment = False
        Me.MaximeterLegalistionDateField.Tag = "Date"
        Me.MaximeterLegalistionDateField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.MaximeterLegalistionDateField.TextFormatString = "{0:yyyy-MM-dd}"
        Me.MaximeterLegalistionDateField.Weight = 1.1282369757909896R
        '
        'XrTableRow18
        '
        Me.XrTableRow18.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell57, Me.MaximeterScaleField})
        Me.XrTableRow18.Dpi = 254.0!
        Me.XrTableRow18.Name = "XrTableRow18"
        Me.XrTableRow18.Weight = 1.0R
        '
        'XrTableCell57
        '
        Me.XrTableCell57.Dpi = 254.0!
        Me.XrTableCell57.Multiline = True
        Me.XrTableCell57.Name = "XrTableCell57"
        Me.XrTableCell57.Text = "Scale [MPa]"
        Me.XrTableCell57.Weight = 1.8717628813810352R
        '
        'MaximeterScaleField
        '
        Me.MaximeterScaleField.BackColor = System.Drawing.Color.GhostWhite
        Me.MaximeterScaleField.Dpi = 254.0!
        Me.MaximeterScaleField.EditOptions.EditorName = "FixedPoint"
        Me.MaximeterScaleField.EditOptions.Enabled = True
        Me.MaximeterScaleField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MaximeterScaleField.Name = "MaximeterScaleField"
        Me.MaximeterScaleField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.MaximeterScaleField.StylePriority.UseBackColor = False
        Me.MaximeterScaleField.StylePriority.UseFont = False
        Me.MaximeterScaleField.StylePriority.UseTextAlignment = False
        Me.MaximeterScaleField.Tag = "Single"
        Me.MaximeterScaleField.Text = "0"
        Me.MaximeterScaleField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.MaximeterScaleField.TextFormatString = "{0:F1}"
        Me.MaximeterScaleField.Weight = 1.1282369757909896R
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 1148.95!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(184.15!, 58.42!)
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Comments:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportComments
        '
        Me.ReportComments.BackColor = System.Drawing.Color.GhostWhite
        Me.ReportComments.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.ReportComments.Dpi = 254.0!
        Me.ReportComments.EditOptions.Enabled = True
        Me.ReportComments.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ReportComments.LocationFloat = New DevExpress.Utils.PointFloat(185.1459!, 1148.95!)
        Me.ReportComments.Multiline = True
        Me.ReportComments.Name = "ReportComments"
        Me.ReportComments.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.ReportComments.Scripts.OnDraw = "txtLabelText_Draw"
        Me.ReportComments.SizeF = New System.Drawing.SizeF(1656.85!, 58.42017!)
        Me.ReportComments.StylePriority.UseBorders = False
        Me.ReportComments.StylePriority.UseFont = False
        Me.ReportComments.StylePriority.UseTextAlignment = False
        Me.ReportComments.Tag = "String"
        Me.ReportComments.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine1})
        Me.PageHeader.Dpi = 254.0!
        Me.PageHeader.HeightF = 91.86505!
        Me.PageHeader.Name = "PageHeader"
        '
        'XrLine1
        '
        Me.XrLine1.Dpi = 254.0!
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(0.9959341!, 66.46507!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(1840.004!, 25.39999!)
        '
        'repA4Vert
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail, Me.ReportHeader, Me.ReportFooter, Me.PageHeader})
        Me.DisplayName = "Advanced report"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.Margins = New DevExpress.Drawing.DXMargins(155.0!, 89.0!, 150.0!, 136.71!)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ScriptsSource = resources.GetString("$this.ScriptsSource")
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 25.0!
        Me.Version = "23.2"
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents headlblVesselName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents fotlblCreatedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents fotlblLayoutName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents chkBit1 As DevExpress.XtraReports.UI.XRCheckBox
    Friend WithEvents txtSingle1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtInteger1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtString1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtDouble1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents txtDate1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtcellString1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents txtcellString2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents EngineManufacturerField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents EngineTypeField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents EngineYearProductionField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow6 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell18 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell20 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell21 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell22 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell23 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell24 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell25 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell26 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell27 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell28 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow8 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell29 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure01Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure02Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure03Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure04Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure05Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure06Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure07Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure08Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressure09Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGPressureAVG As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow9 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell40 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature01Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature02Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature03Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature04Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature05Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature06Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature07Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature08Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperature09Field As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ENGTemperatureAVG As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow10 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell51 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ExchaustTempBeforeTurboF As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow11 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TurbochargerRevolutionsField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow12 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ChargAirPressureField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow13 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ChargeAirTemperatureField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow14 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents EngineChargeField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTable4 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow15 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell16 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow16 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell53 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents MaximeterSerialNoField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow17 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell55 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents MaximeterLegalistionDateField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow18 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell57 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents MaximeterScaleField As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportComments As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrCheckBox1 As DevExpress.XtraReports.UI.XRCheckBox
End Class
