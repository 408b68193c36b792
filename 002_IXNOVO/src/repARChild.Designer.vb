Partial Class repARChild
    Inherits DevExpress.XtraReports.UI.XtraReport

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repARChild))
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.FormVersion = New DevExpress.XtraReports.UI.XRLabel()
        Me.ReportComments = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTable3 = New DevExpress.XtraReports.UI.XRTable()
        Me.tabMeasure = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.MeasureDateField = New DevExpress.XtraReports.UI.XRLabel()
        Me.MeasurePlaceField = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrTableRow13 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow14 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow15 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow16 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell53 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.MaximeterSerialNoField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell55 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.MaximeterLegalistionDateField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell57 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.MaximeterScaleField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow6 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow17 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow8 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow9 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow10 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow11 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow12 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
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
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression01Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression02Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression03Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression04Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression05Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression06Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression07Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression08Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompression09Field = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ENGCompressionAVG = New DevExpress.XtraReports.UI.XRTableCell()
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
        Me.XrTableCell51 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ExchaustTempBeforeTurboF = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TurbochargerRevolutionsField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ChargAirPressureField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ChargeAirTemperatureField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineChargeField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineManufacturerField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineTypeField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.EngineYearProductionField = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrControlStyle1 = New DevExpress.XtraReports.UI.XRControlStyle()
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.FormVersion, Me.ReportComments, Me.XrLabel3, Me.XrLabel2, Me.XrTable3, Me.tabMeasure, Me.XrTable1, Me.XrLabel1, Me.MeasureDateField, Me.MeasurePlaceField})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 1445.804!
        Me.Detail.HierarchyPrintOptions.Indent = 50.8!
        Me.Detail.Name = "Detail"
        '
        'FormVersion
        '
        Me.FormVersion.Dpi = 254.0!
        Me.FormVersion.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.4200002!)
        Me.FormVersion.Multiline = True
        Me.FormVersion.Name = "FormVersion"
        Me.FormVersion.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.FormVersion.SizeF = New System.Drawing.SizeF(184.15!, 58.42!)
        Me.FormVersion.StylePriority.UseTextAlignment = False
        Me.FormVersion.Text = "2.1"
        Me.FormVersion.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.FormVersion.Visible = False
        '
        'ReportComments
        '
        Me.ReportComments.BackColor = System.Drawing.Color.GhostWhite
        Me.ReportComments.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.ReportComments.Dpi = 254.0!
        Me.ReportComments.EditOptions.Enabled = True
        Me.ReportComments.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ReportComments.LocationFloat = New DevExpress.Utils.PointFloat(184.15!, 1387.384!)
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
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 1387.384!)
        Me.XrLabel3.Multiline = True
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(184.15!, 58.42!)
        Me.XrLabel3.StylePriority.UseTextAlignment = False
        Me.XrLabel3.Text = "Comments:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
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
        'XrTable3
        '
        Me.XrTable3.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable3.Dpi = 254.0!
        Me.XrTable3.LocationFloat = New DevExpress.Utils.PointFloat(0.0001291911!, 1097.001!)
        Me.XrTable3.Name = "XrTable3"
        Me.XrTable3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow13, Me.XrTableRow14, Me.XrTableRow15, Me.XrTableRow16})
        Me.XrTable3.SizeF = New System.Drawing.SizeF(641.0!, 253.9995!)
        Me.XrTable3.StylePriority.UseBorders = False
        Me.XrTable3.StylePriority.UseTextAlignment = False
        Me.XrTable3.Tag = "Table"
        Me.XrTable3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'tabMeasure
        '
        Me.tabMeasure.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.tabMeasure.Dpi = 254.0!
        Me.tabMeasure.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 436.3167!)
        Me.tabMeasure.Name = "tabMeasure"
        Me.tabMeasure.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.tabMeasure.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow4, Me.XrTableRow5, Me.XrTableRow6, Me.XrTableRow17, Me.XrTableRow7, Me.XrTableRow8, Me.XrTableRow9, Me.XrTableRow10, Me.XrTableRow11, Me.XrTableRow12})
        Me.tabMeasure.SizeF = New System.Drawing.SizeF(1841.0!, 635.0!)
        Me.tabMeasure.StylePriority.UseBorders = False
        Me.tabMeasure.StylePriority.UseTextAlignment = False
        Me.tabMeasure.Tag = "Table"
        Me.tabMeasure.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTable1
        '
        Me.XrTable1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable1.Dpi = 254.0!
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 201.3667!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0!)
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2, Me.XrTableRow3})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(1841.0!, 190.5!)
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.StylePriority.UseTextAlignment = False
        Me.XrTable1.Tag = "Table"
        Me.XrTable1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(936.8497!, 0.0!)
        Me.XrLabel1.Multiline = True
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(184.15!, 58.42!)
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "Place:"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'MeasureDateField
        '
        Me.MeasureDateField.BackColor = System.Drawing.Color.GhostWhite
        Me.MeasureDateField.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.MeasureDateField.Dpi = 254.0!
        Me.MeasureDateField.EditOptions.EditorName = "Date"
        Me.MeasureDateField.EditOptions.Enabled = True
        Me.MeasureDateField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MeasureDateField.LocationFloat = New DevExpress.Utils.PointFloat(1616.634!, 0.4200002!)
        Me.MeasureDateField.Name = "MeasureDateField"
        Me.MeasureDateField.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.MeasureDateField.Scripts.OnDraw = "txtLabelText_Draw"
        Me.MeasureDateField.SizeF = New System.Drawing.SizeF(224.3667!, 58.0!)
        Me.MeasureDateField.StylePriority.UseBorders = False
        Me.MeasureDateField.StylePriority.UseFont = False
        Me.MeasureDateField.StylePriority.UseTextAlignment = False
        Me.MeasureDateField.Tag = "Date"
        Me.MeasureDateField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.MeasureDateField.TextFormatString = "{0:yyyy-MM-dd}"
        '
        'MeasurePlaceField
        '
        Me.MeasurePlaceField.BackColor = System.Drawing.Color.GhostWhite
        Me.MeasurePlaceField.Borders = CType(0, DevExpress.XtraPrinting.BorderSide)
        Me.MeasurePlaceField.Dpi = 254.0!
        Me.MeasurePlaceField.EditOptions.Enabled = True
        Me.MeasurePlaceField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MeasurePlaceField.LocationFloat = New DevExpress.Utils.PointFloat(1121.0!, 0.4200002!)
        Me.MeasurePlaceField.Name = "MeasurePlaceField"
        Me.MeasurePlaceField.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.MeasurePlaceField.Scripts.OnDraw = "txtLabelText_Draw"
        Me.MeasurePlaceField.SizeF = New System.Drawing.SizeF(383.1002!, 58.0!)
        Me.MeasurePlaceField.StylePriority.UseBorders = False
        Me.MeasurePlaceField.StylePriority.UseFont = False
        Me.MeasurePlaceField.StylePriority.UseTextAlignment = False
        Me.MeasurePlaceField.Tag = "String"
        Me.MeasurePlaceField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableRow13
        '
        Me.XrTableRow13.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell16})
        Me.XrTableRow13.Dpi = 254.0!
        Me.XrTableRow13.Name = "XrTableRow13"
        Me.XrTableRow13.Weight = 1.0R
        '
        'XrTableRow14
        '
        Me.XrTableRow14.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell53, Me.MaximeterSerialNoField})
        Me.XrTableRow14.Dpi = 254.0!
        Me.XrTableRow14.Name = "XrTableRow14"
        Me.XrTableRow14.Weight = 1.0R
        '
        'XrTableRow15
        '
        Me.XrTableRow15.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell55, Me.MaximeterLegalistionDateField})
        Me.XrTableRow15.Dpi = 254.0!
        Me.XrTableRow15.Name = "XrTableRow15"
        Me.XrTableRow15.Weight = 1.0R
        '
        'XrTableRow16
        '
        Me.XrTableRow16.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell57, Me.MaximeterScaleField})
        Me.XrTableRow16.Dpi = 254.0!
        Me.XrTableRow16.Name = "XrTableRow16"
        Me.XrTableRow16.Weight = 1.0R
        '
        'XrTableCell16
        '
        Me.XrTableCell16.Dpi = 254.0!
        Me.XrTableCell16.Multiline = True
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.Text = "Measure instrument"
        Me.XrTableCell16.Weight = 2.9999998571720248R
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
        Me.MaximeterSerialNoField.Bookmark = "NoEmpty"
        Me.MaximeterSerialNoField.Dpi = 254.0!
        Me.MaximeterSerialNoField.EditOptions.Enabled = True
        Me.MaximeterSerialNoField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MaximeterSerialNoField.Name = "MaximeterSerialNoField"
        Me.MaximeterSerialNoField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.MaximeterSerialNoField.StylePriority.UseBackColor = False
        Me.MaximeterSerialNoField.StylePriority.UseFont = False
        Me.MaximeterSerialNoField.StylePriority.UseTextAlignment = False
        Me.MaximeterSerialNoField.Tag = "String"
        Me.MaximeterSerialNoField.Target = "LastReportData"
        Me.MaximeterSerialNoField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.MaximeterSerialNoField.Weight = 1.1282369757909896R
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
        Me.MaximeterLegalistionDateField.Bookmark = "NoEmpty"
        Me.MaximeterLegalistionDateField.Dpi = 254.0!
        Me.MaximeterLegalistionDateField.EditOptions.EditorName = "Date"
        Me.MaximeterLegalistionDateField.EditOptions.Enabled = True
        Me.MaximeterLegalistionDateField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MaximeterLegalistionDateField.Name = "MaximeterLegalistionDateField"
        Me.MaximeterLegalistionDateField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.MaximeterLegalistionDateField.StylePriority.UseBackColor = False
        Me.MaximeterLegalistionDateField.StylePriority.UseFont = False
        Me.MaximeterLegalistionDateField.StylePriority.UseTextAlignment = False
        Me.MaximeterLegalistionDateField.Tag = "Date"
        Me.MaximeterLegalistionDateField.Target = "LastReportData"
        Me.MaximeterLegalistionDateField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.MaximeterLegalistionDateField.TextFormatString = "{0:yyyy-MM-dd}"
        Me.MaximeterLegalistionDateField.Weight = 1.1282369757909896R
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
        Me.MaximeterScaleField.Bookmark = "NoEmpty"
        Me.MaximeterScaleField.Dpi = 254.0!
        Me.MaximeterScaleField.EditOptions.EditorName = "FixedPoint"
        Me.MaximeterScaleField.EditOptions.Enabled = True
        Me.MaximeterScaleField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.MaximeterScaleField.Name = "MaximeterScaleField"
        Me.MaximeterScaleField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.MaximeterScaleField.StylePriority.UseBackColor = False
        Me.MaximeterScaleField.StylePriority.UseFont = False
        Me.MaximeterScaleField.StylePriority.UseTextAlignment = False
        Me.MaximeterScaleField.Tag = "Single"
        Me.MaximeterScaleField.Target = "LastReportData"
        Me.MaximeterScaleField.Text = "0"
        Me.MaximeterScaleField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.MaximeterScaleField.TextFormatString = "{0:F1}"
        Me.MaximeterScaleField.Weight = 1.1282369757909896R
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell5})
        Me.XrTableRow4.Dpi = 254.0!
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.0R
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell18, Me.XrTableCell19, Me.XrTableCell20, Me.XrTableCell21, Me.XrTableCell22, Me.XrTableCell23, Me.XrTableCell24, Me.XrTableCell25, Me.XrTableCell26, Me.XrTableCell27, Me.XrTableCell28})
        Me.XrTableRow5.Dpi = 254.0!
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 1.0R
        '
        'XrTableRow6
        '
        Me.XrTableRow6.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell29, Me.ENGPressure01Field, Me.ENGPressure02Field, Me.ENGPressure03Field, Me.ENGPressure04Field, Me.ENGPressure05Field, Me.ENGPressure06Field, Me.ENGPressure07Field, Me.ENGPressure08Field, Me.ENGPressure09Field, Me.ENGPressureAVG})
        Me.XrTableRow6.Dpi = 254.0!
        Me.XrTableRow6.Name = "XrTableRow6"
        Me.XrTableRow6.Weight = 1.0R
        '
        'XrTableRow17
        '
        Me.XrTableRow17.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell9, Me.ENGCompression01Field, Me.ENGCompression02Field, Me.ENGCompression03Field, Me.ENGCompression04Field, Me.ENGCompression05Field, Me.ENGCompression06Field, Me.ENGCompression07Field, Me.ENGCompression08Field, Me.ENGCompression09Field, Me.ENGCompressionAVG})
        Me.XrTableRow17.Dpi = 254.0!
        Me.XrTableRow17.Name = "XrTableRow17"
        Me.XrTableRow17.Weight = 1.0R
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell40, Me.ENGTemperature01Field, Me.ENGTemperature02Field, Me.ENGTemperature03Field, Me.ENGTemperature04Field, Me.ENGTemperature05Field, Me.ENGTemperature06Field, Me.ENGTemperature07Field, Me.ENGTemperature08Field, Me.ENGTemperature09Field, Me.ENGTemperatureAVG})
        Me.XrTableRow7.Dpi = 254.0!
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Weight = 1.0R
        '
        'XrTableRow8
        '
        Me.XrTableRow8.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell51, Me.ExchaustTempBeforeTurboF})
        Me.XrTableRow8.Dpi = 254.0!
        Me.XrTableRow8.Name = "XrTableRow8"
        Me.XrTableRow8.Weight = 1.0R
        '
        'XrTableRow9
        '
        Me.XrTableRow9.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell8, Me.TurbochargerRevolutionsField})
        Me.XrTableRow9.Dpi = 254.0!
        Me.XrTableRow9.Name = "XrTableRow9"
        Me.XrTableRow9.Weight = 1.0R
        '
        'XrTableRow10
        '
        Me.XrTableRow10.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell10, Me.ChargAirPressureField})
        Me.XrTableRow10.Dpi = 254.0!
        Me.XrTableRow10.Name = "XrTableRow10"
        Me.XrTableRow10.Weight = 1.0R
        '
        'XrTableRow11
        '
        Me.XrTableRow11.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell12, Me.ChargeAirTemperatureField})
        Me.XrTableRow11.Dpi = 254.0!
        Me.XrTableRow11.Name = "XrTableRow11"
        Me.XrTableRow11.Weight = 1.0R
        '
        'XrTableRow12
        '
        Me.XrTableRow12.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell14, Me.EngineChargeField})
        Me.XrTableRow12.Dpi = 254.0!
        Me.XrTableRow12.Name = "XrTableRow12"
        Me.XrTableRow12.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Multiline = True
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Pressure and temperature measurements"
        Me.XrTableCell5.Weight = 8.17001636179807R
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
        Me.XrTableCell19.Weight = 0.5325376598833796R
        '
        'XrTableCell20
        '
        Me.XrTableCell20.Dpi = 254.0!
        Me.XrTableCell20.Multiline = True
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.Text = "2"
        Me.XrTableCell20.Weight = 0.5325376598833795R
        '
        'XrTableCell21
        '
        Me.XrTableCell21.Dpi = 254.0!
        Me.XrTableCell21.Multiline = True
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.Text = "3"
        Me.XrTableCell21.Weight = 0.5325376768122954R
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
        Me.XrTableCell23.Weight = 0.5325376768122958R
        '
        'XrTableCell24
        '
        Me.XrTableCell24.Dpi = 254.0!
        Me.XrTableCell24.Multiline = True
        Me.XrTableCell24.Name = "XrTableCell24"
        Me.XrTableCell24.Text = "6"
        Me.XrTableCell24.Weight = 0.5325376768122958R
        '
        'XrTableCell25
        '
        Me.XrTableCell25.Dpi = 254.0!
        Me.XrTableCell25.Multiline = True
        Me.XrTableCell25.Name = "XrTableCell25"
        Me.XrTableCell25.Text = "/"
        Me.XrTableCell25.Weight = 0.5325376768122959R
        '
        'XrTableCell26
        '
        Me.XrTableCell26.Dpi = 254.0!
        Me.XrTableCell26.Multiline = True
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.Text = "/"
        Me.XrTableCell26.Weight = 0.5325376768122956R
        '
        'XrTableCell27
        '
        Me.XrTableCell27.Dpi = 254.0!
        Me.XrTableCell27.Multiline = True
        Me.XrTableCell27.Name = "XrTableCell27"
        Me.XrTableCell27.Text = "/"
        Me.XrTableCell27.Weight = 0.5325376429544632R
        '
        'XrTableCell28
        '
        Me.XrTableCell28.Dpi = 254.0!
        Me.XrTableCell28.Multiline = True
        Me.XrTableCell28.Name = "XrTableCell28"
        Me.XrTableCell28.Text = "Mean"
        Me.XrTableCell28.Weight = 0.5325386925472751R
        '
        'XrTableCell29
        '
        Me.XrTableCell29.Dpi = 254.0!
        Me.XrTableCell29.Multiline = True
        Me.XrTableCell29.Name = "XrTableCell29"
        Me.XrTableCell29.StylePriority.UseTextAlignment = False
        Me.XrTableCell29.Text = "Pressure - burning [Bar]"
        Me.XrTableCell29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell29.Weight = 2.844638645655797R
        '
        'ENGPressure01Field
        '
        Me.ENGPressure01Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure01Field.Bookmark = "No0"
        Me.ENGPressure01Field.Dpi = 254.0!
        Me.ENGPressure01Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure01Field.EditOptions.Enabled = True
        Me.ENGPressure01Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure01Field.Name = "ENGPressure01Field"
        Me.ENGPressure01Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure01Field.StylePriority.UseBackColor = False
        Me.ENGPressure01Field.StylePriority.UseFont = False
        Me.ENGPressure01Field.Tag = "Single"
        Me.ENGPressure01Field.Text = "0"
        Me.ENGPressure01Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure01Field.Weight = 0.5325376598833796R
        '
        'ENGPressure02Field
        '
        Me.ENGPressure02Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure02Field.Bookmark = "No0"
        Me.ENGPressure02Field.Dpi = 254.0!
        Me.ENGPressure02Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure02Field.EditOptions.Enabled = True
        Me.ENGPressure02Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure02Field.Name = "ENGPressure02Field"
        Me.ENGPressure02Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure02Field.StylePriority.UseBackColor = False
        Me.ENGPressure02Field.StylePriority.UseFont = False
        Me.ENGPressure02Field.Tag = "Single"
        Me.ENGPressure02Field.Text = "0"
        Me.ENGPressure02Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure02Field.Weight = 0.5325376598833795R
        '
        'ENGPressure03Field
        '
        Me.ENGPressure03Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure03Field.Bookmark = "No0"
        Me.ENGPressure03Field.Dpi = 254.0!
        Me.ENGPressure03Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure03Field.EditOptions.Enabled = True
        Me.ENGPressure03Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure03Field.Name = "ENGPressure03Field"
        Me.ENGPressure03Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure03Field.StylePriority.UseBackColor = False
        Me.ENGPressure03Field.StylePriority.UseFont = False
        Me.ENGPressure03Field.Tag = "Single"
        Me.ENGPressure03Field.Text = "0"
        Me.ENGPressure03Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure03Field.Weight = 0.5325376768122954R
        '
        'ENGPressure04Field
        '
        Me.ENGPressure04Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure04Field.Bookmark = "No0"
        Me.ENGPressure04Field.Dpi = 254.0!
        Me.ENGPressure04Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure04Field.EditOptions.Enabled = True
        Me.ENGPressure04Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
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
        Me.ENGPressure05Field.Bookmark = "No0"
        Me.ENGPressure05Field.Dpi = 254.0!
        Me.ENGPressure05Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure05Field.EditOptions.Enabled = True
        Me.ENGPressure05Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure05Field.Name = "ENGPressure05Field"
        Me.ENGPressure05Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure05Field.StylePriority.UseBackColor = False
        Me.ENGPressure05Field.StylePriority.UseFont = False
        Me.ENGPressure05Field.Tag = "Single"
        Me.ENGPressure05Field.Text = "0"
        Me.ENGPressure05Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure05Field.Weight = 0.5325376768122958R
        '
        'ENGPressure06Field
        '
        Me.ENGPressure06Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGPressure06Field.Bookmark = "No0"
        Me.ENGPressure06Field.Dpi = 254.0!
        Me.ENGPressure06Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGPressure06Field.EditOptions.Enabled = True
        Me.ENGPressure06Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure06Field.Name = "ENGPressure06Field"
        Me.ENGPressure06Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGPressure06Field.StylePriority.UseBackColor = False
        Me.ENGPressure06Field.StylePriority.UseFont = False
        Me.ENGPressure06Field.Tag = "Single"
        Me.ENGPressure06Field.Text = "0"
        Me.ENGPressure06Field.TextFormatString = "{0:#.0}"
        Me.ENGPressure06Field.Weight = 0.5325376768122958R
        '
        'ENGPressure07Field
        '
        Me.ENGPressure07Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGPressure07Field.Bookmark = "No0"
        Me.ENGPressure07Field.Dpi = 254.0!
        Me.ENGPressure07Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure07Field.Name = "ENGPressure07Field"
        Me.ENGPressure07Field.StylePriority.UseBackColor = False
        Me.ENGPressure07Field.StylePriority.UseFont = False
        Me.ENGPressure07Field.Text = "/"
        Me.ENGPressure07Field.Weight = 0.5325376768122959R
        '
        'ENGPressure08Field
        '
        Me.ENGPressure08Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGPressure08Field.Bookmark = "No0"
        Me.ENGPressure08Field.Dpi = 254.0!
        Me.ENGPressure08Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure08Field.Name = "ENGPressure08Field"
        Me.ENGPressure08Field.StylePriority.UseBackColor = False
        Me.ENGPressure08Field.StylePriority.UseFont = False
        Me.ENGPressure08Field.Text = "/"
        Me.ENGPressure08Field.Weight = 0.5325376768122956R
        '
        'ENGPressure09Field
        '
        Me.ENGPressure09Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGPressure09Field.Bookmark = "No0"
        Me.ENGPressure09Field.Dpi = 254.0!
        Me.ENGPressure09Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressure09Field.Name = "ENGPressure09Field"
        Me.ENGPressure09Field.StylePriority.UseBackColor = False
        Me.ENGPressure09Field.StylePriority.UseFont = False
        Me.ENGPressure09Field.Text = "/"
        Me.ENGPressure09Field.Weight = 0.5325376429544632R
        '
        'ENGPressureAVG
        '
        Me.ENGPressureAVG.Dpi = 254.0!
        Me.ENGPressureAVG.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", resources.GetString("ENGPressureAVG.ExpressionBindings"))})
        Me.ENGPressureAVG.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGPressureAVG.Name = "ENGPressureAVG"
        Me.ENGPressureAVG.StylePriority.UseFont = False
        Me.ENGPressureAVG.Text = "0"
        Me.ENGPressureAVG.TextFormatString = "{0:F1}"
        Me.ENGPressureAVG.Weight = 0.5325386925472751R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Dpi = 254.0!
        Me.XrTableCell9.Multiline = True
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.StylePriority.UseTextAlignment = False
        Me.XrTableCell9.Text = "Pressure - compression [Bar]"
        Me.XrTableCell9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell9.Weight = 2.844638645655797R
        '
        'ENGCompression01Field
        '
        Me.ENGCompression01Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGCompression01Field.Dpi = 254.0!
        Me.ENGCompression01Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGCompression01Field.EditOptions.Enabled = True
        Me.ENGCompression01Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression01Field.Name = "ENGCompression01Field"
        Me.ENGCompression01Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGCompression01Field.StylePriority.UseBackColor = False
        Me.ENGCompression01Field.StylePriority.UseFont = False
        Me.ENGCompression01Field.Tag = "Single"
        Me.ENGCompression01Field.Text = "0"
        Me.ENGCompression01Field.TextFormatString = "{0:#.0}"
        Me.ENGCompression01Field.Weight = 0.5325376598833796R
        '
        'ENGCompression02Field
        '
        Me.ENGCompression02Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGCompression02Field.Dpi = 254.0!
        Me.ENGCompression02Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGCompression02Field.EditOptions.Enabled = True
        Me.ENGCompression02Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression02Field.Name = "ENGCompression02Field"
        Me.ENGCompression02Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGCompression02Field.StylePriority.UseBackColor = False
        Me.ENGCompression02Field.StylePriority.UseFont = False
        Me.ENGCompression02Field.Tag = "Single"
        Me.ENGCompression02Field.Text = "0"
        Me.ENGCompression02Field.TextFormatString = "{0:#.0}"
        Me.ENGCompression02Field.Weight = 0.5325376598833795R
        '
        'ENGCompression03Field
        '
        Me.ENGCompression03Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGCompression03Field.Dpi = 254.0!
        Me.ENGCompression03Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGCompression03Field.EditOptions.Enabled = True
        Me.ENGCompression03Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression03Field.Name = "ENGCompression03Field"
        Me.ENGCompression03Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGCompression03Field.StylePriority.UseBackColor = False
        Me.ENGCompression03Field.StylePriority.UseFont = False
        Me.ENGCompression03Field.Tag = "Single"
        Me.ENGCompression03Field.Text = "0"
        Me.ENGCompression03Field.TextFormatString = "{0:#.0}"
        Me.ENGCompression03Field.Weight = 0.5325376768122954R
        '
        'ENGCompression04Field
        '
        Me.ENGCompression04Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGCompression04Field.Dpi = 254.0!
        Me.ENGCompression04Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGCompression04Field.EditOptions.Enabled = True
        Me.ENGCompression04Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression04Field.Name = "ENGCompression04Field"
        Me.ENGCompression04Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGCompression04Field.StylePriority.UseBackColor = False
        Me.ENGCompression04Field.StylePriority.UseFont = False
        Me.ENGCompression04Field.Tag = "Single"
        Me.ENGCompression04Field.Text = "0"
        Me.ENGCompression04Field.TextFormatString = "{0:#.0}"
        Me.ENGCompression04Field.Weight = 0.532537676812296R
        '
        'ENGCompression05Field
        '
        Me.ENGCompression05Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGCompression05Field.Dpi = 254.0!
        Me.ENGCompression05Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGCompression05Field.EditOptions.Enabled = True
        Me.ENGCompression05Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression05Field.Name = "ENGCompression05Field"
        Me.ENGCompression05Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGCompression05Field.StylePriority.UseBackColor = False
        Me.ENGCompression05Field.StylePriority.UseFont = False
        Me.ENGCompression05Field.Tag = "Single"
        Me.ENGCompression05Field.Text = "0"
        Me.ENGCompression05Field.TextFormatString = "{0:#.0}"
        Me.ENGCompression05Field.Weight = 0.5325376768122958R
        '
        'ENGCompression06Field
        '
        Me.ENGCompression06Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGCompression06Field.Dpi = 254.0!
        Me.ENGCompression06Field.EditOptions.EditorName = "FixedPoint"
        Me.ENGCompression06Field.EditOptions.Enabled = True
        Me.ENGCompression06Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression06Field.Name = "ENGCompression06Field"
        Me.ENGCompression06Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGCompression06Field.StylePriority.UseBackColor = False
        Me.ENGCompression06Field.StylePriority.UseFont = False
        Me.ENGCompression06Field.Tag = "Single"
        Me.ENGCompression06Field.Text = "0"
        Me.ENGCompression06Field.TextFormatString = "{0:#.0}"
        Me.ENGCompression06Field.Weight = 0.5325376768122958R
        '
        'ENGCompression07Field
        '
        Me.ENGCompression07Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGCompression07Field.Dpi = 254.0!
        Me.ENGCompression07Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression07Field.Name = "ENGCompression07Field"
        Me.ENGCompression07Field.StylePriority.UseBackColor = False
        Me.ENGCompression07Field.StylePriority.UseFont = False
        Me.ENGCompression07Field.Text = "/"
        Me.ENGCompression07Field.Weight = 0.5325376768122959R
        '
        'ENGCompression08Field
        '
        Me.ENGCompression08Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGCompression08Field.Dpi = 254.0!
        Me.ENGCompression08Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression08Field.Name = "ENGCompression08Field"
        Me.ENGCompression08Field.StylePriority.UseBackColor = False
        Me.ENGCompression08Field.StylePriority.UseFont = False
        Me.ENGCompression08Field.Text = "/"
        Me.ENGCompression08Field.Weight = 0.5325376768122956R
        '
        'ENGCompression09Field
        '
        Me.ENGCompression09Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGCompression09Field.Dpi = 254.0!
        Me.ENGCompression09Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompression09Field.Name = "ENGCompression09Field"
        Me.ENGCompression09Field.StylePriority.UseBackColor = False
        Me.ENGCompression09Field.StylePriority.UseFont = False
        Me.ENGCompression09Field.Text = "/"
        Me.ENGCompression09Field.Weight = 0.5325376429544632R
        '
        'ENGCompressionAVG
        '
        Me.ENGCompressionAVG.Dpi = 254.0!
        Me.ENGCompressionAVG.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", resources.GetString("ENGCompressionAVG.ExpressionBindings"))})
        Me.ENGCompressionAVG.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGCompressionAVG.Multiline = True
        Me.ENGCompressionAVG.Name = "ENGCompressionAVG"
        Me.ENGCompressionAVG.StylePriority.UseFont = False
        Me.ENGCompressionAVG.Text = "0"
        Me.ENGCompressionAVG.TextFormatString = "{0:F1}"
        Me.ENGCompressionAVG.Weight = 0.5325386925472751R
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
        Me.ENGTemperature01Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature01Field.Name = "ENGTemperature01Field"
        Me.ENGTemperature01Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature01Field.StylePriority.UseBackColor = False
        Me.ENGTemperature01Field.StylePriority.UseFont = False
        Me.ENGTemperature01Field.Tag = "Integer"
        Me.ENGTemperature01Field.Text = "0"
        Me.ENGTemperature01Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature01Field.Weight = 0.5325376598833796R
        '
        'ENGTemperature02Field
        '
        Me.ENGTemperature02Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature02Field.Dpi = 254.0!
        Me.ENGTemperature02Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature02Field.EditOptions.Enabled = True
        Me.ENGTemperature02Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature02Field.Name = "ENGTemperature02Field"
        Me.ENGTemperature02Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature02Field.StylePriority.UseBackColor = False
        Me.ENGTemperature02Field.StylePriority.UseFont = False
        Me.ENGTemperature02Field.Tag = "Integer"
        Me.ENGTemperature02Field.Text = "0"
        Me.ENGTemperature02Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature02Field.Weight = 0.5325376598833795R
        '
        'ENGTemperature03Field
        '
        Me.ENGTemperature03Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature03Field.Dpi = 254.0!
        Me.ENGTemperature03Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature03Field.EditOptions.Enabled = True
        Me.ENGTemperature03Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature03Field.Name = "ENGTemperature03Field"
        Me.ENGTemperature03Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature03Field.StylePriority.UseBackColor = False
        Me.ENGTemperature03Field.StylePriority.UseFont = False
        Me.ENGTemperature03Field.Tag = "Integer"
        Me.ENGTemperature03Field.Text = "0"
        Me.ENGTemperature03Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature03Field.Weight = 0.5325376768122954R
        '
        'ENGTemperature04Field
        '
        Me.ENGTemperature04Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature04Field.Dpi = 254.0!
        Me.ENGTemperature04Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature04Field.EditOptions.Enabled = True
        Me.ENGTemperature04Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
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
        Me.ENGTemperature05Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature05Field.Name = "ENGTemperature05Field"
        Me.ENGTemperature05Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature05Field.StylePriority.UseBackColor = False
        Me.ENGTemperature05Field.StylePriority.UseFont = False
        Me.ENGTemperature05Field.Tag = "Integer"
        Me.ENGTemperature05Field.Text = "0"
        Me.ENGTemperature05Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature05Field.Weight = 0.5325376768122958R
        '
        'ENGTemperature06Field
        '
        Me.ENGTemperature06Field.BackColor = System.Drawing.Color.GhostWhite
        Me.ENGTemperature06Field.Dpi = 254.0!
        Me.ENGTemperature06Field.EditOptions.EditorName = "Integer"
        Me.ENGTemperature06Field.EditOptions.Enabled = True
        Me.ENGTemperature06Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature06Field.Name = "ENGTemperature06Field"
        Me.ENGTemperature06Field.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ENGTemperature06Field.StylePriority.UseBackColor = False
        Me.ENGTemperature06Field.StylePriority.UseFont = False
        Me.ENGTemperature06Field.Tag = "Integer"
        Me.ENGTemperature06Field.Text = "0"
        Me.ENGTemperature06Field.TextFormatString = "{0:F0}"
        Me.ENGTemperature06Field.Weight = 0.5325376768122958R
        '
        'ENGTemperature07Field
        '
        Me.ENGTemperature07Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGTemperature07Field.Dpi = 254.0!
        Me.ENGTemperature07Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature07Field.Name = "ENGTemperature07Field"
        Me.ENGTemperature07Field.StylePriority.UseBackColor = False
        Me.ENGTemperature07Field.StylePriority.UseFont = False
        Me.ENGTemperature07Field.Text = "/"
        Me.ENGTemperature07Field.Weight = 0.5325376768122959R
        '
        'ENGTemperature08Field
        '
        Me.ENGTemperature08Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGTemperature08Field.Dpi = 254.0!
        Me.ENGTemperature08Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature08Field.Name = "ENGTemperature08Field"
        Me.ENGTemperature08Field.StylePriority.UseBackColor = False
        Me.ENGTemperature08Field.StylePriority.UseFont = False
        Me.ENGTemperature08Field.Text = "/"
        Me.ENGTemperature08Field.Weight = 0.5325376768122956R
        '
        'ENGTemperature09Field
        '
        Me.ENGTemperature09Field.BackColor = System.Drawing.Color.Transparent
        Me.ENGTemperature09Field.Dpi = 254.0!
        Me.ENGTemperature09Field.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperature09Field.Name = "ENGTemperature09Field"
        Me.ENGTemperature09Field.StylePriority.UseBackColor = False
        Me.ENGTemperature09Field.StylePriority.UseFont = False
        Me.ENGTemperature09Field.Text = "/"
        Me.ENGTemperature09Field.Weight = 0.5325376429544632R
        '
        'ENGTemperatureAVG
        '
        Me.ENGTemperatureAVG.Dpi = 254.0!
        Me.ENGTemperatureAVG.ExpressionBindings.AddRange(New DevExpress.XtraReports.UI.ExpressionBinding() {New DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", resources.GetString("ENGTemperatureAVG.ExpressionBindings"))})
        Me.ENGTemperatureAVG.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ENGTemperatureAVG.Name = "ENGTemperatureAVG"
        Me.ENGTemperatureAVG.StylePriority.UseFont = False
        Me.ENGTemperatureAVG.Text = "0"
        Me.ENGTemperatureAVG.TextFormatString = "{0:F1}"
        Me.ENGTemperatureAVG.Weight = 0.5325386925472751R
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
        Me.ExchaustTempBeforeTurboF.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ExchaustTempBeforeTurboF.Name = "ExchaustTempBeforeTurboF"
        Me.ExchaustTempBeforeTurboF.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ExchaustTempBeforeTurboF.StylePriority.UseBackColor = False
        Me.ExchaustTempBeforeTurboF.StylePriority.UseFont = False
        Me.ExchaustTempBeforeTurboF.Tag = "Integer"
        Me.ExchaustTempBeforeTurboF.Text = "0"
        Me.ExchaustTempBeforeTurboF.TextFormatString = "{0:F0}"
        Me.ExchaustTempBeforeTurboF.Weight = 5.325377716142271R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Dpi = 254.0!
        Me.XrTableCell8.Multiline = True
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.StylePriority.UseTextAlignment = False
        Me.XrTableCell8.Text = "Turbocharger revolutions [rpm/min]"
        Me.XrTableCell8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell8.Weight = 2.844638645655797R
        '
        'TurbochargerRevolutionsField
        '
        Me.TurbochargerRevolutionsField.BackColor = System.Drawing.Color.GhostWhite
        Me.TurbochargerRevolutionsField.Dpi = 254.0!
        Me.TurbochargerRevolutionsField.EditOptions.EditorName = "Integer"
        Me.TurbochargerRevolutionsField.EditOptions.Enabled = True
        Me.TurbochargerRevolutionsField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.TurbochargerRevolutionsField.Name = "TurbochargerRevolutionsField"
        Me.TurbochargerRevolutionsField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.TurbochargerRevolutionsField.StylePriority.UseBackColor = False
        Me.TurbochargerRevolutionsField.StylePriority.UseFont = False
        Me.TurbochargerRevolutionsField.Tag = "Integer"
        Me.TurbochargerRevolutionsField.Text = "0"
        Me.TurbochargerRevolutionsField.TextFormatString = "{0:F0}"
        Me.TurbochargerRevolutionsField.Weight = 5.325377716142271R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Dpi = 254.0!
        Me.XrTableCell10.Multiline = True
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.StylePriority.UseTextAlignment = False
        Me.XrTableCell10.Text = "Charge air pressure [Bar]"
        Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell10.Weight = 2.844638645655797R
        '
        'ChargAirPressureField
        '
        Me.ChargAirPressureField.BackColor = System.Drawing.Color.GhostWhite
        Me.ChargAirPressureField.Dpi = 254.0!
        Me.ChargAirPressureField.EditOptions.EditorName = "FixedPoint"
        Me.ChargAirPressureField.EditOptions.Enabled = True
        Me.ChargAirPressureField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ChargAirPressureField.Name = "ChargAirPressureField"
        Me.ChargAirPressureField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ChargAirPressureField.StylePriority.UseBackColor = False
        Me.ChargAirPressureField.StylePriority.UseFont = False
        Me.ChargAirPressureField.Tag = "Single"
        Me.ChargAirPressureField.Text = "0"
        Me.ChargAirPressureField.TextFormatString = "{0:F1}"
        Me.ChargAirPressureField.Weight = 5.325377716142271R
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Dpi = 254.0!
        Me.XrTableCell12.Multiline = True
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.StylePriority.UseTextAlignment = False
        Me.XrTableCell12.Text = "Charge air temperature [C deg]"
        Me.XrTableCell12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell12.Weight = 2.844638645655797R
        '
        'ChargeAirTemperatureField
        '
        Me.ChargeAirTemperatureField.BackColor = System.Drawing.Color.GhostWhite
        Me.ChargeAirTemperatureField.Dpi = 254.0!
        Me.ChargeAirTemperatureField.EditOptions.EditorName = "Integer"
        Me.ChargeAirTemperatureField.EditOptions.Enabled = True
        Me.ChargeAirTemperatureField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.ChargeAirTemperatureField.Name = "ChargeAirTemperatureField"
        Me.ChargeAirTemperatureField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.ChargeAirTemperatureField.StylePriority.UseBackColor = False
        Me.ChargeAirTemperatureField.StylePriority.UseFont = False
        Me.ChargeAirTemperatureField.Tag = "Integer"
        Me.ChargeAirTemperatureField.Text = "0"
        Me.ChargeAirTemperatureField.TextFormatString = "{0:F0}"
        Me.ChargeAirTemperatureField.Weight = 5.325377716142271R
        '
        'XrTableCell14
        '
        Me.XrTableCell14.Dpi = 254.0!
        Me.XrTableCell14.Multiline = True
        Me.XrTableCell14.Name = "XrTableCell14"
        Me.XrTableCell14.StylePriority.UseTextAlignment = False
        Me.XrTableCell14.Text = "Engine charge (fuel index) [%]"
        Me.XrTableCell14.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell14.Weight = 2.844638645655797R
        '
        'EngineChargeField
        '
        Me.EngineChargeField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineChargeField.Dpi = 254.0!
        Me.EngineChargeField.EditOptions.EditorName = "Integer"
        Me.EngineChargeField.EditOptions.Enabled = True
        Me.EngineChargeField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineChargeField.Name = "EngineChargeField"
        Me.EngineChargeField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineChargeField.StylePriority.UseBackColor = False
        Me.EngineChargeField.StylePriority.UseFont = False
        Me.EngineChargeField.Tag = "Integer"
        Me.EngineChargeField.Text = "0"
        Me.EngineChargeField.TextFormatString = "{0:F0}"
        Me.EngineChargeField.Weight = 5.325377716142271R
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.EngineManufacturerField})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell3, Me.XrTableCell4, Me.EngineTypeField})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell6, Me.XrTableCell7, Me.EngineYearProductionField})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.RowSpan = 3
        Me.XrTableCell1.Text = "Engine technical data"
        Me.XrTableCell1.Weight = 1.2400867702419165R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Multiline = True
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StylePriority.UseTextAlignment = False
        Me.XrTableCell2.Text = "Manufacturer"
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell2.Weight = 0.586637598349893R
        '
        'EngineManufacturerField
        '
        Me.EngineManufacturerField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineManufacturerField.Bookmark = "NoEmpty"
        Me.EngineManufacturerField.Dpi = 254.0!
        Me.EngineManufacturerField.EditOptions.Enabled = True
        Me.EngineManufacturerField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineManufacturerField.Name = "EngineManufacturerField"
        Me.EngineManufacturerField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineManufacturerField.StylePriority.UseBackColor = False
        Me.EngineManufacturerField.StylePriority.UseFont = False
        Me.EngineManufacturerField.StylePriority.UseTextAlignment = False
        Me.EngineManufacturerField.Tag = "String"
        Me.EngineManufacturerField.Target = "LastReportData"
        Me.EngineManufacturerField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.EngineManufacturerField.Weight = 1.1732756314081902R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Multiline = True
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Text = "XrTableCell3"
        Me.XrTableCell3.Weight = 1.2400867702419165R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Multiline = True
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StylePriority.UseTextAlignment = False
        Me.XrTableCell4.Text = "Type"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell4.Weight = 0.586637399430318R
        '
        'EngineTypeField
        '
        Me.EngineTypeField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineTypeField.Bookmark = "NoEmpty"
        Me.EngineTypeField.Dpi = 254.0!
        Me.EngineTypeField.EditOptions.Enabled = True
        Me.EngineTypeField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineTypeField.Name = "EngineTypeField"
        Me.EngineTypeField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineTypeField.StylePriority.UseBackColor = False
        Me.EngineTypeField.StylePriority.UseFont = False
        Me.EngineTypeField.StylePriority.UseTextAlignment = False
        Me.EngineTypeField.Tag = "String"
        Me.EngineTypeField.Target = "LastReportData"
        Me.EngineTypeField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.EngineTypeField.Weight = 1.1732758303277653R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 254.0!
        Me.XrTableCell6.Multiline = True
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Text = "XrTableCell6"
        Me.XrTableCell6.Weight = 1.2400867702419165R
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Dpi = 254.0!
        Me.XrTableCell7.Multiline = True
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.StylePriority.UseTextAlignment = False
        Me.XrTableCell7.Text = "Production year"
        Me.XrTableCell7.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.XrTableCell7.Weight = 0.5866372005107431R
        '
        'EngineYearProductionField
        '
        Me.EngineYearProductionField.BackColor = System.Drawing.Color.GhostWhite
        Me.EngineYearProductionField.Bookmark = "NoEmpty"
        Me.EngineYearProductionField.Dpi = 254.0!
        Me.EngineYearProductionField.EditOptions.Enabled = True
        Me.EngineYearProductionField.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, CType((DevExpress.Drawing.DXFontStyle.Regular Or DevExpress.Drawing.DXFontStyle.Bold), DevExpress.Drawing.DXFontStyle), DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.EngineYearProductionField.Name = "EngineYearProductionField"
        Me.EngineYearProductionField.Scripts.OnDraw = "txtTableLabelText_Draw"
        Me.EngineYearProductionField.StylePriority.UseBackColor = False
        Me.EngineYearProductionField.StylePriority.UseFont = False
        Me.EngineYearProductionField.StylePriority.UseTextAlignment = False
        Me.EngineYearProductionField.Tag = "String"
        Me.EngineYearProductionField.Target = "LastReportData"
        Me.EngineYearProductionField.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        Me.EngineYearProductionField.Weight = 1.17327602924734R
        '
        'XrControlStyle1
        '
        Me.XrControlStyle1.BackColor = System.Drawing.Color.White
        Me.XrControlStyle1.Name = "XrControlStyle1"
        Me.XrControlStyle1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        '
        'repARChild
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.TopMargin, Me.BottomMargin, Me.Detail})
        Me.DisplayName = "Advanced report base"
        Me.Dpi = 254.0!
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9.0!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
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
        CType(Me.XrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
