<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class repGraphReportSubRegress
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Требуется для конструктора отчетов
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Очистка всех используемых ресурсов
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм
    'Можно изменить с помощью конструктора форм.
    'Не изменяйте с помощью редактора исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim SecondaryAxisY1 As DevExpress.XtraCharts.SecondaryAxisY = New DevExpress.XtraCharts.SecondaryAxisY()
        Dim series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine1 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView2 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine2 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView3 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine3 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView4 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine4 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel5 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView5 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine5 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel6 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView6 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine6 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel7 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView7 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine7 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel8 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView8 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine8 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel9 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView9 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine9 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel10 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView10 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine10 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel11 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView11 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine11 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel12 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView12 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine12 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel13 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView13 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine13 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series14 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel14 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView14 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine14 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series15 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel15 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView15 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine15 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series16 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel16 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView16 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine16 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series17 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel17 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView17 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine17 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series18 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel18 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView18 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine18 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series19 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel19 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView19 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine19 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series20 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel20 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView20 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine20 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series21 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel21 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView21 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine21 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series22 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel22 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView22 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine22 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series23 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel23 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView23 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine23 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series24 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel24 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView24 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine24 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series25 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel25 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView25 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine25 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series26 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel26 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView26 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine26 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series27 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel27 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView27 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine27 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series28 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel28 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesView28 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RegressionLine28 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim series29 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel29 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel30 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.chartGraph = New DevExpress.XtraReports.UI.XRChart()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        CType(Me.chartGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SecondaryAxisY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(series29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.chartGraph})
        Me.Detail.Dpi = 254!
        Me.Detail.HeightF = 1330!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'chartGraph
        '
        Me.chartGraph.BorderColor = System.Drawing.Color.Black
        Me.chartGraph.Borders = DevExpress.XtraPrinting.BorderSide.None
        XyDiagram1.AxisX.Label.Angle = 270
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        SecondaryAxisY1.AxisID = 0
        SecondaryAxisY1.Name = "Secondary AxisY 1"
        SecondaryAxisY1.Range.SideMarginsEnabled = True
        SecondaryAxisY1.Reverse = True
        SecondaryAxisY1.VisibleInPanesSerializable = "-1"
        XyDiagram1.SecondaryAxesY.AddRange(New DevExpress.XtraCharts.SecondaryAxisY() {SecondaryAxisY1})
        Me.chartGraph.Diagram = XyDiagram1
        Me.chartGraph.Dpi = 254!
        Me.chartGraph.Legend.MarkerSize = New System.Drawing.Size(20, 14)
        Me.chartGraph.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.chartGraph.Name = "chartGraph"
        Me.chartGraph.PaletteName = "Module"
        SideBySideBarSeriesLabel1.LineVisible = True
        series1.Label = SideBySideBarSeriesLabel1
        series1.Name = "Series 1"
        SideBySideBarSeriesView1.AxisYName = "Secondary AxisY 1"
        RegressionLine1.Name = "Regression Line 1"
        SideBySideBarSeriesView1.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine1})
        series1.View = SideBySideBarSeriesView1
        SideBySideBarSeriesLabel2.LineVisible = True
        series2.Label = SideBySideBarSeriesLabel2
        series2.Name = "Series 2"
        RegressionLine2.Name = "Regression Line 1"
        SideBySideBarSeriesView2.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine2})
        series2.View = SideBySideBarSeriesView2
        SideBySideBarSeriesLabel3.LineVisible = True
        series3.Label = SideBySideBarSeriesLabel3
        series3.Name = "Series 3"
        RegressionLine3.Name = "Regression Line 1"
        SideBySideBarSeriesView3.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine3})
        series3.View = SideBySideBarSeriesView3
        SideBySideBarSeriesLabel4.LineVisible = True
        series4.Label = SideBySideBarSeriesLabel4
        series4.Name = "Series 4"
        RegressionLine4.Name = "Regression Line 1"
        SideBySideBarSeriesView4.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine4})
        series4.View = SideBySideBarSeriesView4
        SideBySideBarSeriesLabel5.LineVisible = True
        series5.Label = SideBySideBarSeriesLabel5
        series5.Name = "Series 5"
        RegressionLine5.Name = "Regression Line 1"
        SideBySideBarSeriesView5.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine5})
        series5.View = SideBySideBarSeriesView5
        SideBySideBarSeriesLabel6.LineVisible = True
        series6.Label = SideBySideBarSeriesLabel6
        series6.Name = "Series 6"
        RegressionLine6.Name = "Regression Line 1"
        SideBySideBarSeriesView6.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine6})
        series6.View = SideBySideBarSeriesView6
        SideBySideBarSeriesLabel7.LineVisible = True
        series7.Label = SideBySideBarSeriesLabel7
        series7.Name = "Series 7"
        RegressionLine7.Name = "Regression Line 1"
        SideBySideBarSeriesView7.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine7})
        series7.View = SideBySideBarSeriesView7
        SideBySideBarSeriesLabel8.LineVisible = True
        series8.Label = SideBySideBarSeriesLabel8
        series8.Name = "Series 8"
        RegressionLine8.Name = "Regression Line 1"
        SideBySideBarSeriesView8.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine8})
        series8.View = SideBySideBarSeriesView8
        SideBySideBarSeriesLabel9.LineVisible = True
        series9.Label = SideBySideBarSeriesLabel9
        series9.Name = "Series 9"
        RegressionLine9.Name = "Regression Line 1"
        SideBySideBarSeriesView9.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine9})
        series9.View = SideBySideBarSeriesView9
        SideBySideBarSeriesLabel10.LineVisible = True
        series10.Label = SideBySideBarSeriesLabel10
        series10.Name = "Series 10"
        RegressionLine10.Name = "Regression Line 1"
        SideBySideBarSeriesView10.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine10})
        series10.View = SideBySideBarSeriesView10
        SideBySideBarSeriesLabel11.LineVisible = True
        series11.Label = SideBySideBarSeriesLabel11
        series11.Name = "Series 11"
        RegressionLine11.Name = "Regression Line 1"
        SideBySideBarSeriesView11.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine11})
        series11.View = SideBySideBarSeriesView11
        SideBySideBarSeriesLabel12.LineVisible = True
        series12.Label = SideBySideBarSeriesLabel12
        series12.Name = "Series 12"
        RegressionLine12.Name = "Regression Line 1"
        SideBySideBarSeriesView12.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine12})
        series12.View = SideBySideBarSeriesView12
        SideBySideBarSeriesLabel13.LineVisible = True
        series13.Label = SideBySideBarSeriesLabel13
        series13.Name = "Series 13"
        RegressionLine13.Name = "Regression Line 1"
        SideBySideBarSeriesView13.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine13})
        series13.View = SideBySideBarSeriesView13
        SideBySideBarSeriesLabel14.LineVisible = True
        series14.Label = SideBySideBarSeriesLabel14
        series14.Name = "Series 14"
        RegressionLine14.Name = "Regression Line 1"
        SideBySideBarSeriesView14.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine14})
        series14.View = SideBySideBarSeriesView14
        SideBySideBarSeriesLabel15.LineVisible = True
        series15.Label = SideBySideBarSeriesLabel15
        series15.Name = "Series 15"
        RegressionLine15.Name = "Regression Line 1"
        SideBySideBarSeriesView15.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine15})
        series15.View = SideBySideBarSeriesView15
        SideBySideBarSeriesLabel16.LineVisible = True
        series16.Label = SideBySideBarSeriesLabel16
        series16.Name = "Series 16"
        RegressionLine16.Name = "Regression Line 1"
        SideBySideBarSeriesView16.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine16})
        series16.View = SideBySideBarSeriesView16
        SideBySideBarSeriesLabel17.LineVisible = True
        series17.Label = SideBySideBarSeriesLabel17
        series17.Name = "Series 17"
        RegressionLine17.Name = "Regression Line 1"
        SideBySideBarSeriesView17.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine17})
        series17.View = SideBySideBarSeriesView17
        SideBySideBarSeriesLabel18.LineVisible = True
        series18.Label = SideBySideBarSeriesLabel18
        series18.Name = "Series 18"
        RegressionLine18.Name = "Regression Line 1"
        SideBySideBarSeriesView18.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine18})
        series18.View = SideBySideBarSeriesView18
        SideBySideBarSeriesLabel19.LineVisible = True
        series19.Label = SideBySideBarSeriesLabel19
        series19.Name = "Series 19"
        RegressionLine19.Name = "Regression Line 1"
        SideBySideBarSeriesView19.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine19})
        series19.View = SideBySideBarSeriesView19
        SideBySideBarSeriesLabel20.LineVisible = True
        series20.Label = SideBySideBarSeriesLabel20
        series20.Name = "Series 20"
        RegressionLine20.Name = "Regression Line 1"
        SideBySideBarSeriesView20.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine20})
        series20.View = SideBySideBarSeriesView20
        SideBySideBarSeriesLabel21.LineVisible = True
        series21.Label = SideBySideBarSeriesLabel21
        series21.Name = "Series 21"
        RegressionLine21.Name = "Regression Line 1"
        SideBySideBarSeriesView21.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine21})
        series21.View = SideBySideBarSeriesView21
        SideBySideBarSeriesLabel22.LineVisible = True
        series22.Label = SideBySideBarSeriesLabel22
        series22.Name = "Series 22"
        RegressionLine22.Name = "Regression Line 1"
        SideBySideBarSeriesView22.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine22})
        series22.View = SideBySideBarSeriesView22
        SideBySideBarSeriesLabel23.LineVisible = True
        series23.Label = SideBySideBarSeriesLabel23
        series23.Name = "Series 23"
        RegressionLine23.Name = "Regression Line 1"
        SideBySideBarSeriesView23.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine23})
        series23.View = SideBySideBarSeriesView23
        SideBySideBarSeriesLabel24.LineVisible = True
        series24.Label = SideBySideBarSeriesLabel24
        series24.Name = "Series 24"
        RegressionLine24.Name = "Regression Line 1"
        SideBySideBarSeriesView24.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine24})
        series24.View = SideBySideBarSeriesView24
        SideBySideBarSeriesLabel25.LineVisible = True
        series25.Label = SideBySideBarSeriesLabel25
        series25.Name = "Series 25"
        RegressionLine25.Name = "Regression Line 1"
        SideBySideBarSeriesView25.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine25})
        series25.View = SideBySideBarSeriesView25
        SideBySideBarSeriesLabel26.LineVisible = True
        series26.Label = SideBySideBarSeriesLabel26
        series26.Name = "Series 26"
        RegressionLine26.Name = "Regression Line 1"
        SideBySideBarSeriesView26.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine26})
        series26.View = SideBySideBarSeriesView26
        SideBySideBarSeriesLabel27.LineVisible = True
        series27.Label = SideBySideBarSeriesLabel27
        series27.Name = "Series 27"
        RegressionLine27.Name = "Regression Line 1"
        SideBySideBarSeriesView27.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine27})
        series27.View = SideBySideBarSeriesView27
        SideBySideBarSeriesLabel28.LineVisible = True
        series28.Label = SideBySideBarSeriesLabel28
        series28.Name = "Series 28"
        RegressionLine28.Name = "Regression Line 1"
        SideBySideBarSeriesView28.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine28})
        series28.View = SideBySideBarSeriesView28
        SideBySideBarSeriesLabel29.LineVisible = True
        series29.Label = SideBySideBarSeriesLabel29
        series29.Name = "Series 29"
        Me.chartGraph.SeriesSerializable = New DevExpress.XtraCharts.Series() {series1, series2, series3, series4, series5, series6, series7, series8, series9, series10, series11, series12, series13, series14, series15, series16, series17, series18, series19, series20, series21, series22, series23, series24, series25, series26, series27, series28, series29}
        SideBySideBarSeriesLabel30.LineVisible = True
        Me.chartGraph.SeriesTemplate.Label = SideBySideBarSeriesLabel30
        Me.chartGraph.SizeF = New System.Drawing.SizeF(2699.0!, 1330.0!)
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254!
        Me.TopMargin.HeightF = 66!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Dpi = 254!
        Me.BottomMargin.HeightF = 66!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'repGraphReportSubRegress
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Dpi = 254!
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(122, 148, 66, 66)
        Me.PageHeight = 2101
        Me.PageWidth = 2969
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.SnapGridSize = 31.75!
        Me.Version = "11.2"
        CType(SecondaryAxisY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(series29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents chartGraph As DevExpress.XtraReports.UI.XRChart
End Class
