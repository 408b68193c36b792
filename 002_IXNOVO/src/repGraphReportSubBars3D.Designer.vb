<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repGraphReportSubBars3D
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

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim XyDiagram3D1 As DevExpress.XtraCharts.XYDiagram3D = New DevExpress.XtraCharts.XYDiagram3D()
        Dim Series23 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel44 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView45 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series24 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel45 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView46 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series25 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel46 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView47 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series26 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel47 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView48 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series27 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel48 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView49 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series28 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel49 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView50 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series29 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel50 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView51 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series30 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel51 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView52 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series31 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel52 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView53 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series32 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel53 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView54 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series33 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel54 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView55 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series34 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel55 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView56 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series35 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel56 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView57 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series36 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel57 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView58 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series37 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel58 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView59 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series38 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel59 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView60 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series39 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel60 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView61 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series40 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel61 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView62 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series41 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel62 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView63 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series42 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel63 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView64 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series43 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel64 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView65 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series44 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel65 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView66 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series45 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel66 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView67 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series46 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel67 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView68 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series47 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel68 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView69 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series48 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel69 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView70 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series49 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel70 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView71 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series50 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel71 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView72 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Series51 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Bar3DSeriesLabel72 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView73 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Dim Bar3DSeriesLabel73 As DevExpress.XtraCharts.Bar3DSeriesLabel = New DevExpress.XtraCharts.Bar3DSeriesLabel()
        Dim SideBySideBar3DSeriesView74 As DevExpress.XtraCharts.SideBySideBar3DSeriesView = New DevExpress.XtraCharts.SideBySideBar3DSeriesView()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.chartGraph = New DevExpress.XtraReports.UI.XRChart()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.chartGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Bar3DSeriesLabel73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBar3DSeriesView74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.chartGraph})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 1330.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'chartGraph
        '
        Me.chartGraph.BorderColor = System.Drawing.Color.Black
        Me.chartGraph.Borders = DevExpress.XtraPrinting.BorderSide.None
        XyDiagram3D1.AxisX.Label.Angle = 270
        XyDiagram3D1.RotationAngleY = 5
        XyDiagram3D1.RotationType = DevExpress.XtraCharts.RotationType.UseAngles
        XyDiagram3D1.ZoomPercent = 150
        Me.chartGraph.Diagram = XyDiagram3D1
        Me.chartGraph.Dpi = 254.0!
        Me.chartGraph.Legend.MarkerSize = New System.Drawing.Size(20, 14)
        Me.chartGraph.Legend.Name = "Default Legend"
        Me.chartGraph.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.chartGraph.Name = "chartGraph"
        Me.chartGraph.PaletteName = "Median"
        Bar3DSeriesLabel44.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series23.Label = Bar3DSeriesLabel44
        Series23.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series23.Name = "Series 1"
        Series23.View = SideBySideBar3DSeriesView45
        Bar3DSeriesLabel45.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series24.Label = Bar3DSeriesLabel45
        Series24.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series24.Name = "Series 2"
        Series24.View = SideBySideBar3DSeriesView46
        Bar3DSeriesLabel46.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series25.Label = Bar3DSeriesLabel46
        Series25.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series25.Name = "Series 3"
        Series25.View = SideBySideBar3DSeriesView47
        Bar3DSeriesLabel47.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series26.Label = Bar3DSeriesLabel47
        Series26.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series26.Name = "Series 4"
        Series26.View = SideBySideBar3DSeriesView48
        Bar3DSeriesLabel48.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series27.Label = Bar3DSeriesLabel48
        Series27.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series27.Name = "Series 5"
        Series27.View = SideBySideBar3DSeriesView49
        Bar3DSeriesLabel49.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series28.Label = Bar3DSeriesLabel49
        Series28.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series28.Name = "Series 6"
        Series28.View = SideBySideBar3DSeriesView50
        Bar3DSeriesLabel50.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series29.Label = Bar3DSeriesLabel50
        Series29.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series29.Name = "Series 7"
        Series29.View = SideBySideBar3DSeriesView51
        Bar3DSeriesLabel51.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series30.Label = Bar3DSeriesLabel51
        Series30.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series30.Name = "Series 8"
        Series30.View = SideBySideBar3DSeriesView52
        Bar3DSeriesLabel52.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series31.Label = Bar3DSeriesLabel52
        Series31.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series31.Name = "Series 9"
        Series31.View = SideBySideBar3DSeriesView53
        Bar3DSeriesLabel53.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series32.Label = Bar3DSeriesLabel53
        Series32.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series32.Name = "Series 10"
        Series32.View = SideBySideBar3DSeriesView54
        Bar3DSeriesLabel54.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series33.Label = Bar3DSeriesLabel54
        Series33.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series33.Name = "Series 11"
        Series33.View = SideBySideBar3DSeriesView55
        Bar3DSeriesLabel55.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series34.Label = Bar3DSeriesLabel55
        Series34.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series34.Name = "Series 12"
        Series34.View = SideBySideBar3DSeriesView56
        Bar3DSeriesLabel56.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series35.Label = Bar3DSeriesLabel56
        Series35.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series35.Name = "Series 13"
        Series35.View = SideBySideBar3DSeriesView57
        Bar3DSeriesLabel57.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series36.Label = Bar3DSeriesLabel57
        Series36.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series36.Name = "Series 14"
        Series36.View = SideBySideBar3DSeriesView58
        Bar3DSeriesLabel58.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series37.Label = Bar3DSeriesLabel58
        Series37.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series37.Name = "Series 15"
        Series37.View = SideBySideBar3DSeriesView59
        Bar3DSeriesLabel59.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series38.Label = Bar3DSeriesLabel59
        Series38.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series38.Name = "Series 16"
        Series38.View = SideBySideBar3DSeriesView60
        Bar3DSeriesLabel60.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series39.Label = Bar3DSeriesLabel60
        Series39.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series39.Name = "Series 17"
        Series39.View = SideBySideBar3DSeriesView61
        Bar3DSeriesLabel61.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series40.Label = Bar3DSeriesLabel61
        Series40.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series40.Name = "Series 18"
        Series40.View = SideBySideBar3DSeriesView62
        Bar3DSeriesLabel62.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series41.Label = Bar3DSeriesLabel62
        Series41.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series41.Name = "Series 19"
        Series41.View = SideBySideBar3DSeriesView63
        Bar3DSeriesLabel63.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series42.Label = Bar3DSeriesLabel63
        Series42.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series42.Name = "Series 20"
        Series42.View = SideBySideBar3DSeriesView64
        Bar3DSeriesLabel64.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series43.Label = Bar3DSeriesLabel64
        Series43.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series43.Name = "Series 21"
        Series43.View = SideBySideBar3DSeriesView65
        Bar3DSeriesLabel65.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series44.Label = Bar3DSeriesLabel65
        Series44.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series44.Name = "Series 22"
        Series44.View = SideBySideBar3DSeriesView66
        Bar3DSeriesLabel66.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series45.Label = Bar3DSeriesLabel66
        Series45.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series45.Name = "Series 23"
        Series45.View = SideBySideBar3DSeriesView67
        Bar3DSeriesLabel67.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series46.Label = Bar3DSeriesLabel67
        Series46.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series46.Name = "Series 24"
        Series46.View = SideBySideBar3DSeriesView68
        Bar3DSeriesLabel68.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series47.Label = Bar3DSeriesLabel68
        Series47.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series47.Name = "Series 25"
        Series47.View = SideBySideBar3DSeriesView69
        Bar3DSeriesLabel69.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series48.Label = Bar3DSeriesLabel69
        Series48.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series48.Name = "Series 26"
        Series48.View = SideBySideBar3DSeriesView70
        Bar3DSeriesLabel70.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series49.Label = Bar3DSeriesLabel70
        Series49.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series49.Name = "Series 27"
        Series49.View = SideBySideBar3DSeriesView71
        Bar3DSeriesLabel71.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series50.Label = Bar3DSeriesLabel71
        Series50.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series50.Name = "Series 28"
        Series50.View = SideBySideBar3DSeriesView72
        Bar3DSeriesLabel72.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series51.Label = Bar3DSeriesLabel72
        Series51.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series51.Name = "Series 29"
        Series51.View = SideBySideBar3DSeriesView73
        Me.chartGraph.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series23, Series24, Series25, Series26, Series27, Series28, Series29, Series30, Series31, Series32, Series33, Series34, Series35, Series36, Series37, Series38, Series39, Series40, Series41, Series42, Series43, Series44, Series45, Series46, Series47, Series48, Series49, Series50, Series51}
        Bar3DSeriesLabel73.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.chartGraph.SeriesTemplate.Label = Bar3DSeriesLabel73
        Me.chartGraph.SeriesTemplate.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.chartGraph.SeriesTemplate.View = SideBySideBar3DSeriesView74
        Me.chartGraph.SizeF = New System.Drawing.SizeF(2699.0!, 1330.0!)
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 66.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 66.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repGraphReportSubBars3D
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Landscape = True
        Me.Margins = New DevExpress.Drawing.DXMargins(122.0!, 148.0!, 66.0!, 66.0!)
        Me.PageHeight = 2100
        Me.PageWidth = 2970
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "20.1"
        CType(XyDiagram3D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Bar3DSeriesLabel73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBar3DSeriesView74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents chartGraph As DevExpress.XtraReports.UI.XRChart
End Class
