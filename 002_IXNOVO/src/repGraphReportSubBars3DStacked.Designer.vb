<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repGraphReportSubBars3DStacked
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim XyDiagram3D1 As DevExpress.XtraCharts.XYDiagram3D = New DevExpress.XtraCharts.XYDiagram3D()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel1 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView1 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel2 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView2 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel3 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView3 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel4 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView4 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel5 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView5 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel6 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView6 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel7 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView7 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel8 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView8 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel9 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView9 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel10 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView10 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel11 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView11 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel12 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView12 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel13 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView13 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series14 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel14 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView14 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series15 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel15 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView15 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series16 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel16 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView16 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series17 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel17 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView17 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series18 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel18 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView18 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series19 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel19 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView19 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series20 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel20 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView20 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series21 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel21 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView21 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series22 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel22 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView22 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series23 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel23 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView23 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series24 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel24 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView24 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series25 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel25 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView25 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series26 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel26 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView26 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series27 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel27 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView27 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series28 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel28 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView28 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim Series29 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim StackedBar3DSeriesLabel29 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView29 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Dim StackedBar3DSeriesLabel30 As DevExpress.XtraCharts.StackedBar3DSeriesLabel = New DevExpress.XtraCharts.StackedBar3DSeriesLabel()
        Dim StackedBar3DSeriesView30 As DevExpress.XtraCharts.StackedBar3DSeriesView = New DevExpress.XtraCharts.StackedBar3DSeriesView()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.chartGraph = New DevExpress.XtraReports.UI.XRChart()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.chartGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StackedBar3DSeriesView30, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(XyDiagram3D1.AxisX, DevExpress.XtraCharts.AxisBase).Range.SideMarginsEnabled = True
        CType(XyDiagram3D1.AxisY, DevExpress.XtraCharts.AxisBase).Range.SideMarginsEnabled = True
        XyDiagram3D1.RotationAngleY = 5
        XyDiagram3D1.RotationOrder = DevExpress.XtraCharts.RotationOrder.XYZ
        XyDiagram3D1.RotationType = DevExpress.XtraCharts.RotationType.UseAngles
        XyDiagram3D1.ZoomPercent = 150
        Me.chartGraph.Diagram = XyDiagram3D1
        Me.chartGraph.Dpi = 254.0!
        Me.chartGraph.Legend.MarkerSize = New System.Drawing.Size(20, 14)
        Me.chartGraph.LocationFloat = New DevExpress.Utils.PointFloat(4.037221E-05!, 0.0!)
        Me.chartGraph.Name = "chartGraph"
        StackedBar3DSeriesLabel1.Visible = True
        Series1.Label = StackedBar3DSeriesLabel1
        Series1.Name = "Series 1"
        Series1.View = StackedBar3DSeriesView1
        StackedBar3DSeriesLabel2.Visible = True
        Series2.Label = StackedBar3DSeriesLabel2
        Series2.Name = "Series 2"
        Series2.View = StackedBar3DSeriesView2
        StackedBar3DSeriesLabel3.Visible = True
        Series3.Label = StackedBar3DSeriesLabel3
        Series3.Name = "Series 3"
        Series3.View = StackedBar3DSeriesView3
        StackedBar3DSeriesLabel4.Visible = True
        Series4.Label = StackedBar3DSeriesLabel4
        Series4.Name = "Series 4"
        Series4.View = StackedBar3DSeriesView4
        StackedBar3DSeriesLabel5.Visible = True
        Series5.Label = StackedBar3DSeriesLabel5
        Series5.Name = "Series 5"
        Series5.View = StackedBar3DSeriesView5
        StackedBar3DSeriesLabel6.Visible = True
        Series6.Label = StackedBar3DSeriesLabel6
        Series6.Name = "Series 6"
        Series6.View = StackedBar3DSeriesView6
        StackedBar3DSeriesLabel7.Visible = True
        Series7.Label = StackedBar3DSeriesLabel7
        Series7.Name = "Series 7"
        Series7.View = StackedBar3DSeriesView7
        StackedBar3DSeriesLabel8.Visible = True
        Series8.Label = StackedBar3DSeriesLabel8
        Series8.Name = "Series 8"
        Series8.View = StackedBar3DSeriesView8
        StackedBar3DSeriesLabel9.Visible = True
        Series9.Label = StackedBar3DSeriesLabel9
        Series9.Name = "Series 9"
        Series9.View = StackedBar3DSeriesView9
        StackedBar3DSeriesLabel10.Visible = True
        Series10.Label = StackedBar3DSeriesLabel10
        Series10.Name = "Series 10"
        Series10.View = StackedBar3DSeriesView10
        StackedBar3DSeriesLabel11.Visible = True
        Series11.Label = StackedBar3DSeriesLabel11
        Series11.Name = "Series 11"
        Series11.View = StackedBar3DSeriesView11
        StackedBar3DSeriesLabel12.Visible = True
        Series12.Label = StackedBar3DSeriesLabel12
        Series12.Name = "Series 12"
        Series12.View = StackedBar3DSeriesView12
        StackedBar3DSeriesLabel13.Visible = True
        Series13.Label = StackedBar3DSeriesLabel13
        Series13.Name = "Series 13"
        Series13.View = StackedBar3DSeriesView13
        StackedBar3DSeriesLabel14.Visible = True
        Series14.Label = StackedBar3DSeriesLabel14
        Series14.Name = "Series 14"
        Series14.View = StackedBar3DSeriesView14
        StackedBar3DSeriesLabel15.Visible = True
        Series15.Label = StackedBar3DSeriesLabel15
        Series15.Name = "Series 15"
        Series15.View = StackedBar3DSeriesView15
        StackedBar3DSeriesLabel16.Visible = True
        Series16.Label = StackedBar3DSeriesLabel16
        Series16.Name = "Series 16"
        Series16.View = StackedBar3DSeriesView16
        StackedBar3DSeriesLabel17.Visible = True
        Series17.Label = StackedBar3DSeriesLabel17
        Series17.Name = "Series 17"
        Series17.View = StackedBar3DSeriesView17
        StackedBar3DSeriesLabel18.Visible = True
        Series18.Label = StackedBar3DSeriesLabel18
        Series18.Name = "Series 18"
        Series18.View = StackedBar3DSeriesView18
        StackedBar3DSeriesLabel19.Visible = True
        Series19.Label = StackedBar3DSeriesLabel19
        Series19.Name = "Series 19"
        Series19.View = StackedBar3DSeriesView19
        StackedBar3DSeriesLabel20.Visible = True
        Series20.Label = StackedBar3DSeriesLabel20
        Series20.Name = "Series 20"
        Series20.View = StackedBar3DSeriesView20
        StackedBar3DSeriesLabel21.Visible = True
        Series21.Label = StackedBar3DSeriesLabel21
        Series21.Name = "Series 21"
        Series21.View = StackedBar3DSeriesView21
        StackedBar3DSeriesLabel22.Visible = True
        Series22.Label = StackedBar3DSeriesLabel22
        Series22.Name = "Series 22"
        Series22.View = StackedBar3DSeriesView22
        StackedBar3DSeriesLabel23.Visible = True
        Series23.Label = StackedBar3DSeriesLabel23
        Series23.Name = "Series 23"
        Series23.View = StackedBar3DSeriesView23
        StackedBar3DSeriesLabel24.Visible = True
        Series24.Label = StackedBar3DSeriesLabel24
        Series24.Name = "Series 24"
        Series24.View = StackedBar3DSeriesView24
        StackedBar3DSeriesLabel25.Visible = True
        Series25.Label = StackedBar3DSeriesLabel25
        Series25.Name = "Series 25"
        Series25.View = StackedBar3DSeriesView25
        StackedBar3DSeriesLabel26.Visible = True
        Series26.Label = StackedBar3DSeriesLabel26
        Series26.Name = "Series 26"
        Series26.View = StackedBar3DSeriesView26
        StackedBar3DSeriesLabel27.Visible = True
        Series27.Label = StackedBar3DSeriesLabel27
        Series27.Name = "Series 27"
        Series27.View = StackedBar3DSeriesView27
        StackedBar3DSeriesLabel28.Visible = True
        Series28.Label = StackedBar3DSeriesLabel28
        Series28.Name = "Series 28"
        Series28.View = StackedBar3DSeriesView28
        StackedBar3DSeriesLabel29.Visible = False
        Series29.Label = StackedBar3DSeriesLabel29
        Series29.Name = "Series 29"
        Series29.View = StackedBar3DSeriesView29
        Me.chartGraph.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4, Series5, Series6, Series7, Series8, Series9, Series10, Series11, Series12, Series13, Series14, Series15, Series16, Series17, Series18, Series19, Series20, Series21, Series22, Series23, Series24, Series25, Series26, Series27, Series28, Series29}
        StackedBar3DSeriesLabel30.Visible = True
        Me.chartGraph.SeriesTemplate.Label = StackedBar3DSeriesLabel30
        Me.chartGraph.SeriesTemplate.View = StackedBar3DSeriesView30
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
        'repGraphReportSubBars3DStacked
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254.0!
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(122, 148, 66, 66)
        Me.PageHeight = 2101
        Me.PageWidth = 2969
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "11.2"
        CType(XyDiagram3D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StackedBar3DSeriesView30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents chartGraph As DevExpress.XtraReports.UI.XRChart
End Class
