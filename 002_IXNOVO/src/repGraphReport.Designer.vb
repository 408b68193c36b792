<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repGraphReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Requerido por el Diseñador de informes
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de informes requiere el siguiente método
    'Se puede modificar usando el Diseñador de informes. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de informes requiere el siguiente método
    'Se puede modificar usando el Diseñador de informes.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(repGraphReport))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.detlblComments = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.detlblHeader = New DevExpress.XtraReports.UI.XRLabel()
        Me.subreportGraph = New DevExpress.XtraReports.UI.XRSubreport()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell18 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelVesselName = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelVesselPrefix = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcellDateFrom = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelDataKind = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelSubrangeFromTo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell28 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelNormalize = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow5 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelDateTo = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelOperations = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelGrouping = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell29 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelValueCompare = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcelPorts = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.detcellSRSCaption1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcellSRSSettings = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow4 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.detcellSRSCaption2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.detcellSRSData = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrPictureBox1 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.bmarglblGeneratedBy = New DevExpress.XtraReports.UI.XRLabel()
        Me.bmargPageInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.bmarDateTimeStamp = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.TopMarginBand1 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.TopMarginBand2 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.TopMarginBand3 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.TopMarginBand4 = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.TopMarginBand5 = New DevExpress.XtraReports.UI.TopMarginBand()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.detlblComments, Me.XrLabel1, Me.detlblHeader, Me.subreportGraph, Me.XrTable1})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 1830.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'detlblComments
        '
        Me.detlblComments.Dpi = 254.0!
        Me.detlblComments.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblComments.LocationFloat = New DevExpress.Utils.PointFloat(218.375!, 1752.083!)
        Me.detlblComments.Name = "detlblComments"
        Me.detlblComments.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblComments.SizeF = New System.Drawing.SizeF(2508.25!, 52.91663!)
        Me.detlblComments.StylePriority.UseFont = False
        '
        'XrLabel1
        '
        Me.XrLabel1.Dpi = 254.0!
        Me.XrLabel1.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(13.22917!, 1752.083!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(194.5625!, 52.91663!)
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.Text = "Comments:"
        '
        'detlblHeader
        '
        Me.detlblHeader.Dpi = 254.0!
        Me.detlblHeader.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detlblHeader.LocationFloat = New DevExpress.Utils.PointFloat(25.00001!, 329.4792!)
        Me.detlblHeader.Name = "detlblHeader"
        Me.detlblHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.detlblHeader.SizeF = New System.Drawing.SizeF(2665.375!, 47.625!)
        Me.detlblHeader.StylePriority.UseFont = False
        Me.detlblHeader.StylePriority.UseTextAlignment = False
        Me.detlblHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'subreportGraph
        '
        Me.subreportGraph.Dpi = 254.0!
        Me.subreportGraph.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 403.5625!)
        Me.subreportGraph.Name = "subreportGraph"
        Me.subreportGraph.SizeF = New System.Drawing.SizeF(2741.0!, 1330.0!)
        '
        'XrTable1
        '
        Me.XrTable1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
            Or DevExpress.XtraPrinting.BorderSide.Right) _
            Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTable1.Dpi = 254.0!
        Me.XrTable1.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 13.22917!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow7, Me.XrTableRow1, Me.XrTableRow5, Me.XrTableRow2, Me.XrTableRow3, Me.XrTableRow4})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(2741.0!, 292.8126!)
        Me.XrTable1.StylePriority.UseBorders = False
        Me.XrTable1.StylePriority.UseFont = False
        Me.XrTable1.StylePriority.UsePadding = False
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell18, Me.XrTableCell6, Me.detcelVesselName, Me.XrTableCell8, Me.detcelVesselPrefix})
        Me.XrTableRow7.Dpi = 254.0!
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Weight = 1.0R
        '
        'XrTableCell18
        '
        Me.XrTableCell18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.XrTableCell18.Dpi = 254.0!
        Me.XrTableCell18.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrTableCell18.Name = "XrTableCell18"
        Me.XrTableCell18.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.XrTableCell18.StylePriority.UseBackColor = False
        Me.XrTableCell18.StylePriority.UseFont = False
        Me.XrTableCell18.StylePriority.UsePadding = False
        Me.XrTableCell18.Text = "Settings for Graph"
        Me.XrTableCell18.Weight = 0.86521996633369881R
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Dpi = 254.0!
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.StylePriority.UseTextAlignment = False
        Me.XrTableCell6.Text = "Vessel name:"
        Me.XrTableCell6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell6.Weight = 0.098393077745752462R
        '
        'detcelVesselName
        '
        Me.detcelVesselName.Dpi = 254.0!
        Me.detcelVesselName.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelVesselName.Name = "detcelVesselName"
        Me.detcelVesselName.StylePriority.UseFont = False
        Me.detcelVesselName.StylePriority.UseTextAlignment = False
        Me.detcelVesselName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelVesselName.Weight = 0.21689982240239797R
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Dpi = 254.0!
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.StylePriority.UseTextAlignment = False
        Me.XrTableCell8.Text = "Prefix:"
        Me.XrTableCell8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell8.Weight = 0.047334563558799223R
        '
        'detcelVesselPrefix
        '
        Me.detcelVesselPrefix.Dpi = 254.0!
        Me.detcelVesselPrefix.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelVesselPrefix.Name = "detcelVesselPrefix"
        Me.detcelVesselPrefix.StylePriority.UseFont = False
        Me.detcelVesselPrefix.StylePriority.UseTextAlignment = False
        Me.detcelVesselPrefix.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelVesselPrefix.Weight = 0.063539580494156732R
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.detcellDateFrom, Me.XrTableCell10, Me.detcelDataKind, Me.XrTableCell3, Me.detcelSubrangeFromTo, Me.XrTableCell28, Me.detcelNormalize})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.XrTableCell1.StylePriority.UsePadding = False
        Me.XrTableCell1.StylePriority.UseTextAlignment = False
        Me.XrTableCell1.Text = "From:"
        Me.XrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell1.Weight = 0.054471598966511305R
        '
        'detcellDateFrom
        '
        Me.detcellDateFrom.Dpi = 254.0!
        Me.detcellDateFrom.Font = New DevExpress.Drawing.DXFont("Microsoft Sans Serif", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcellDateFrom.Multiline = True
        Me.detcellDateFrom.Name = "detcellDateFrom"
        Me.detcellDateFrom.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.detcellDateFrom.StylePriority.UseFont = False
        Me.detcellDateFrom.StylePriority.UsePadding = False
        Me.detcellDateFrom.StylePriority.UseTextAlignment = False
        Me.detcellDateFrom.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcellDateFrom.Weight = 0.090620212894248927R
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Dpi = 254.0!
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.StylePriority.UseTextAlignment = False
        Me.XrTableCell10.Text = "Data kind:"
        Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell10.Weight = 0.078910646661270872R
        '
        'detcelDataKind
        '
        Me.detcelDataKind.Dpi = 254.0!
        Me.detcelDataKind.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelDataKind.Name = "detcelDataKind"
        Me.detcelDataKind.StylePriority.UseFont = False
        Me.detcelDataKind.StylePriority.UseTextAlignment = False
        Me.detcelDataKind.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelDataKind.Weight = 0.41808501714385327R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.XrTableCell3.StylePriority.UsePadding = False
        Me.XrTableCell3.StylePriority.UseTextAlignment = False
        Me.XrTableCell3.Text = "Subrange from - to:"
        Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell3.Weight = 0.12588587856307532R
        '
        'detcelSubrangeFromTo
        '
        Me.detcelSubrangeFromTo.Dpi = 254.0!
        Me.detcelSubrangeFromTo.Font = New DevExpress.Drawing.DXFont("Microsoft Sans Serif", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelSubrangeFromTo.Name = "detcelSubrangeFromTo"
        Me.detcelSubrangeFromTo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.detcelSubrangeFromTo.StylePriority.UseFont = False
        Me.detcelSubrangeFromTo.StylePriority.UsePadding = False
        Me.detcelSubrangeFromTo.StylePriority.UseTextAlignment = False
        Me.detcelSubrangeFromTo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelSubrangeFromTo.Weight = 0.19563970193447194R
        '
        'XrTableCell28
        '
        Me.XrTableCell28.Dpi = 254.0!
        Me.XrTableCell28.Name = "XrTableCell28"
        Me.XrTableCell28.StylePriority.UseTextAlignment = False
        Me.XrTableCell28.Text = "Normalize consumption by distance gone:"
        Me.XrTableCell28.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell28.Weight = 0.26423439429717269R
        '
        'detcelNormalize
        '
        Me.detcelNormalize.Dpi = 254.0!
        Me.detcelNormalize.Font = New DevExpress.Drawing.DXFont("Microsoft Sans Serif", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelNormalize.Name = "detcelNormalize"
        Me.detcelNormalize.StylePriority.UseFont = False
        Me.detcelNormalize.StylePriority.UseTextAlignment = False
        Me.detcelNormalize.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelNormalize.Weight = 0.063539560074200811R
        '
        'XrTableRow5
        '
        Me.XrTableRow5.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell9, Me.detcelDateTo, Me.XrTableCell15, Me.detcelOperations, Me.XrTableCell11, Me.detcelGrouping, Me.XrTableCell29, Me.detcelValueCompare})
        Me.XrTableRow5.Dpi = 254.0!
        Me.XrTableRow5.Name = "XrTableRow5"
        Me.XrTableRow5.Weight = 1.0R
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Dpi = 254.0!
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.XrTableCell9.StylePriority.UsePadding = False
        Me.XrTableCell9.StylePriority.UseTextAlignment = False
        Me.XrTableCell9.Text = "To:"
        Me.XrTableCell9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell9.Weight = 0.054471603970505114R
        '
        'detcelDateTo
        '
        Me.detcelDateTo.Dpi = 254.0!
        Me.detcelDateTo.Font = New DevExpress.Drawing.DXFont("Microsoft Sans Serif", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelDateTo.Name = "detcelDateTo"
        Me.detcelDateTo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.detcelDateTo.StylePriority.UseFont = False
        Me.detcelDateTo.StylePriority.UsePadding = False
        Me.detcelDateTo.StylePriority.UseTextAlignment = False
        Me.detcelDateTo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelDateTo.Weight = 0.090620222196739681R
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Dpi = 254.0!
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.StylePriority.UseTextAlignment = False
        Me.XrTableCell15.Text = "Operations:"
        Me.XrTableCell15.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell15.Weight = 0.078910658501499139R
        '
        'detcelOperations
        '
        Me.detcelOperations.Dpi = 254.0!
        Me.detcelOperations.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelOperations.Name = "detcelOperations"
        Me.detcelOperations.StylePriority.UseFont = False
        Me.detcelOperations.StylePriority.UseTextAlignment = False
        Me.detcelOperations.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelOperations.Weight = 0.41808500022815015R
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Dpi = 254.0!
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.XrTableCell11.StylePriority.UsePadding = False
        Me.XrTableCell11.StylePriority.UseTextAlignment = False
        Me.XrTableCell11.Text = "Grouping:"
        Me.XrTableCell11.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell11.Weight = 0.12588587394757048R
        '
        'detcelGrouping
        '
        Me.detcelGrouping.Dpi = 254.0!
        Me.detcelGrouping.Font = New DevExpress.Drawing.DXFont("Microsoft Sans Serif", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelGrouping.Name = "detcelGrouping"
        Me.detcelGrouping.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 0, 0, 0, 254.0!)
        Me.detcelGrouping.StylePriority.UseFont = False
        Me.detcelGrouping.StylePriority.UsePadding = False
        Me.detcelGrouping.StylePriority.UseTextAlignment = False
        Me.detcelGrouping.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelGrouping.Weight = 0.19563969962671954R
        '
        'XrTableCell29
        '
        Me.XrTableCell29.Dpi = 254.0!
        Me.XrTableCell29.Name = "XrTableCell29"
        Me.XrTableCell29.StylePriority.UseTextAlignment = False
        Me.XrTableCell29.Text = "Value compare:"
        Me.XrTableCell29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.XrTableCell29.Weight = 0.12059634472781801R
        '
        'detcelValueCompare
        '
        Me.detcelValueCompare.Dpi = 254.0!
        Me.detcelValueCompare.Font = New DevExpress.Drawing.DXFont("Microsoft Sans Serif", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelValueCompare.Name = "detcelValueCompare"
        Me.detcelValueCompare.StylePriority.UseFont = False
        Me.detcelValueCompare.StylePriority.UseTextAlignment = False
        Me.detcelValueCompare.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        Me.detcelValueCompare.Weight = 0.20717760733580315R
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell5, Me.detcelPorts})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Text = "Ports:"
        Me.XrTableCell5.Weight = 0.054471603541133807R
        '
        'detcelPorts
        '
        Me.detcelPorts.Dpi = 254.0!
        Me.detcelPorts.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcelPorts.Name = "detcelPorts"
        Me.detcelPorts.StylePriority.UseFont = False
        Me.detcelPorts.Weight = 1.2369154069936714R
        '
        'XrTableRow3
        '
        Me.XrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.detcellSRSCaption1, Me.detcellSRSSettings})
        Me.XrTableRow3.Dpi = 254.0!
        Me.XrTableRow3.Name = "XrTableRow3"
        Me.XrTableRow3.Weight = 1.0R
        '
        'detcellSRSCaption1
        '
        Me.detcellSRSCaption1.Dpi = 254.0!
        Me.detcellSRSCaption1.Name = "detcellSRSCaption1"
        Me.detcellSRSCaption1.Text = "Standard roundtrip settings:"
        Me.detcellSRSCaption1.Weight = 0.22400254218060675R
        '
        'detcellSRSSettings
        '
        Me.detcellSRSSettings.Dpi = 254.0!
        Me.detcellSRSSettings.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcellSRSSettings.Name = "detcellSRSSettings"
        Me.detcellSRSSettings.StylePriority.UseFont = False
        Me.detcellSRSSettings.Weight = 1.0673844683541984R
        '
        'XrTableRow4
        '
        Me.XrTableRow4.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.detcellSRSCaption2, Me.detcellSRSData})
        Me.XrTableRow4.Dpi = 254.0!
        Me.XrTableRow4.Name = "XrTableRow4"
        Me.XrTableRow4.Weight = 1.0R
        '
        'detcellSRSCaption2
        '
        Me.detcellSRSCaption2.Dpi = 254.0!
        Me.detcellSRSCaption2.Name = "detcellSRSCaption2"
        Me.detcellSRSCaption2.Text = "Roundtrip standarized data:"
        Me.detcellSRSCaption2.Weight = 0.22400254218060675R
        '
        'detcellSRSData
        '
        Me.detcellSRSData.Dpi = 254.0!
        Me.detcellSRSData.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.detcellSRSData.Name = "detcellSRSData"
        Me.detcellSRSData.StylePriority.UseFont = False
        Me.detcellSRSData.Weight = 1.0673844683541984R
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel4, Me.XrPictureBox1})
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 150.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel4
        '
        Me.XrLabel4.Dpi = 254.0!
        Me.XrLabel4.Font = New DevExpress.Drawing.DXFont("Arial", 9.75!, DevExpress.Drawing.DXFontStyle.Bold, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(1111.25!, 82.66666!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(518.7917!, 42.33334!)
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "GRAPH REPORT"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrPictureBox1
        '
        Me.XrPictureBox1.Dpi = 254.0!
        Me.XrPictureBox1.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource("img", resources.GetString("XrPictureBox1.ImageSource"))
        Me.XrPictureBox1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 88.0!)
        Me.XrPictureBox1.Name = "XrPictureBox1"
        Me.XrPictureBox1.SizeF = New System.Drawing.SizeF(185.0!, 37.0!)
        Me.XrPictureBox1.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel3, Me.bmarglblGeneratedBy, Me.bmargPageInfo, Me.bmarDateTimeStamp})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 119.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Dpi = 254.0!
        Me.XrLabel3.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 24.99993!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(215.7292!, 42.33333!)
        Me.XrLabel3.StylePriority.UseFont = False
        Me.XrLabel3.Text = "Generated by:"
        '
        'bmarglblGeneratedBy
        '
        Me.bmarglblGeneratedBy.Dpi = 254.0!
        Me.bmarglblGeneratedBy.Font = New DevExpress.Drawing.DXFont("Arial", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.bmarglblGeneratedBy.LocationFloat = New DevExpress.Utils.PointFloat(220.0!, 25.0!)
        Me.bmarglblGeneratedBy.Name = "bmarglblGeneratedBy"
        Me.bmarglblGeneratedBy.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.bmarglblGeneratedBy.SizeF = New System.Drawing.SizeF(735.75!, 42.33334!)
        Me.bmarglblGeneratedBy.StylePriority.UseFont = False
        Me.bmarglblGeneratedBy.Text = "Name, position"
        '
        'bmargPageInfo
        '
        Me.bmargPageInfo.Dpi = 254.0!
        Me.bmargPageInfo.Font = New DevExpress.Drawing.DXFont("Arial Narrow", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.bmargPageInfo.LocationFloat = New DevExpress.Utils.PointFloat(2617.667!, 24.99993!)
        Me.bmargPageInfo.Name = "bmargPageInfo"
        Me.bmargPageInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.bmargPageInfo.SizeF = New System.Drawing.SizeF(95.25!, 39.6875!)
        Me.bmargPageInfo.StylePriority.UseFont = False
        Me.bmargPageInfo.StylePriority.UseTextAlignment = False
        Me.bmargPageInfo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'bmarDateTimeStamp
        '
        Me.bmarDateTimeStamp.Dpi = 254.0!
        Me.bmarDateTimeStamp.Font = New DevExpress.Drawing.DXFont("Arial Narrow", 8.25!, DevExpress.Drawing.DXFontStyle.Regular, DevExpress.Drawing.DXGraphicsUnit.Point, New DevExpress.Drawing.DXFontAdditionalProperty() {New DevExpress.Drawing.DXFontAdditionalProperty("GdiCharSet", CType(238, Byte))})
        Me.bmarDateTimeStamp.LocationFloat = New DevExpress.Utils.PointFloat(2351.708!, 24.99993!)
        Me.bmarDateTimeStamp.Name = "bmarDateTimeStamp"
        Me.bmarDateTimeStamp.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.bmarDateTimeStamp.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.bmarDateTimeStamp.SizeF = New System.Drawing.SizeF(265.9592!, 39.6875!)
        Me.bmarDateTimeStamp.StylePriority.UseFont = False
        Me.bmarDateTimeStamp.StylePriority.UseTextAlignment = False
        Me.bmarDateTimeStamp.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        Me.bmarDateTimeStamp.TextFormatString = "{0:yyyy-MM-dd HH:mm}"
        '
        'TopMarginBand1
        '
        Me.TopMarginBand1.Dpi = 254.0!
        Me.TopMarginBand1.HeightF = 173.0!
        Me.TopMarginBand1.Name = "TopMarginBand1"
        Me.TopMarginBand1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMarginBand1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMarginBand2
        '
        Me.TopMarginBand2.Dpi = 254.0!
        Me.TopMarginBand2.HeightF = 173.0!
        Me.TopMarginBand2.Name = "TopMarginBand2"
        Me.TopMarginBand2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMarginBand2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMarginBand3
        '
        Me.TopMarginBand3.Dpi = 254.0!
        Me.TopMarginBand3.HeightF = 173.0!
        Me.TopMarginBand3.Name = "TopMarginBand3"
        Me.TopMarginBand3.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMarginBand3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMarginBand4
        '
        Me.TopMarginBand4.Dpi = 254.0!
        Me.TopMarginBand4.HeightF = 173.0!
        Me.TopMarginBand4.Name = "TopMarginBand4"
        Me.TopMarginBand4.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMarginBand4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMarginBand5
        '
        Me.TopMarginBand5.Dpi = 254.0!
        Me.TopMarginBand5.HeightF = 173.0!
        Me.TopMarginBand5.Name = "TopMarginBand5"
        Me.TopMarginBand5.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMarginBand5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repGraphReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(124.0!, 104.0!, 150.0!, 119.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.ShowPreviewMarginLines = False
        Me.SnapGridSize = 31.75!
        Me.Version = "20.1"
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents TopMarginBand1 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents TopMarginBand2 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents TopMarginBand3 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents TopMarginBand4 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents TopMarginBand5 As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents XrPictureBox1 As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents bmarglblGeneratedBy As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents bmargPageInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents bmarDateTimeStamp As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell18 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcellDateFrom As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelSubrangeFromTo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow5 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelDateTo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelGrouping As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelDataKind As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelOperations As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell28 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelNormalize As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell29 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelValueCompare As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelVesselPrefix As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelVesselName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents subreportGraph As DevExpress.XtraReports.UI.XRSubreport
    Friend WithEvents detlblHeader As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents detlblComments As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcelPorts As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents detcellSRSCaption1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcellSRSSettings As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow4 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents detcellSRSCaption2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents detcellSRSData As DevExpress.XtraReports.UI.XRTableCell
End Class
