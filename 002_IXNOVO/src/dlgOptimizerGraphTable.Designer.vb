<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOptimizerGraphTable
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointSeriesView1 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim RegressionLine1 As DevExpress.XtraCharts.RegressionLine = New DevExpress.XtraCharts.RegressionLine()
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointSeriesView2 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim StepLineSeriesView1 As DevExpress.XtraCharts.StepLineSeriesView = New DevExpress.XtraCharts.StepLineSeriesView()
        Dim PointSeriesLabel4 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim StepLineSeriesView2 As DevExpress.XtraCharts.StepLineSeriesView = New DevExpress.XtraCharts.StepLineSeriesView()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOptimizerGraphTable))
        Me.ClsOPTITmBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rtfOptimizationComments = New DevExpress.XtraRichEdit.RichEditControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gridOptimizationResults = New DevExpress.XtraGrid.GridControl()
        Me.GridViewOptimizationResults = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTmIntegrated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTmRangeDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.graOptimizationResults = New DevExpress.XtraCharts.ChartControl()
        Me.graOptimizedTrim = New DevExpress.XtraCharts.ChartControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.ClsOPTITmBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel2.SuspendLayout()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gridOptimizationResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewOptimizationResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl3.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.Panel2.SuspendLayout()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.graOptimizationResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RegressionLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.graOptimizedTrim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StepLineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StepLineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClsOPTITmBindingSource
        '
        Me.ClsOPTITmBindingSource.DataSource = GetType(clsOPTITm)
        '
        'rtfOptimizationComments
        '
        Me.rtfOptimizationComments.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Draft
        Me.rtfOptimizationComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfOptimizationComments.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtfOptimizationComments.Location = New System.Drawing.Point(0, 0)
        Me.rtfOptimizationComments.Margin = New System.Windows.Forms.Padding(4)
        Me.rtfOptimizationComments.Name = "rtfOptimizationComments"
        Me.rtfOptimizationComments.Size = New System.Drawing.Size(487, 271)
        Me.rtfOptimizationComments.TabIndex = 1
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(973, 692)
        Me.SplitContainerControl1.SplitterPosition = 487
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gridOptimizationResults)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.rtfOptimizationComments)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(487, 692)
        Me.SplitContainerControl2.SplitterPosition = 409
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'gridOptimizationResults
        '
        Me.gridOptimizationResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridOptimizationResults.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridOptimizationResults.Location = New System.Drawing.Point(0, 0)
        Me.gridOptimizationResults.MainView = Me.GridViewOptimizationResults
        Me.gridOptimizationResults.Margin = New System.Windows.Forms.Padding(4)
        Me.gridOptimizationResults.Name = "gridOptimizationResults"
        Me.gridOptimizationResults.Size = New System.Drawing.Size(487, 409)
        Me.gridOptimizationResults.TabIndex = 1
        Me.gridOptimizationResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOptimizationResults})
        '
        'GridViewOptimizationResults
        '
        Me.GridViewOptimizationResults.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTmIntegrated, Me.colTmRangeDescription, Me.colTrim, Me.colComments, Me.colConnectionString})
        Me.GridViewOptimizationResults.DetailHeight = 431
        Me.GridViewOptimizationResults.GridControl = Me.gridOptimizationResults
        Me.GridViewOptimizationResults.Name = "GridViewOptimizationResults"
        Me.GridViewOptimizationResults.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewOptimizationResults.OptionsCustomization.AllowFilter = False
        Me.GridViewOptimizationResults.OptionsCustomization.AllowGroup = False
        Me.GridViewOptimizationResults.OptionsCustomization.AllowSort = False
        Me.GridViewOptimizationResults.OptionsFind.AllowFindPanel = False
        Me.GridViewOptimizationResults.OptionsView.ShowGroupPanel = False
        Me.GridViewOptimizationResults.OptionsView.ShowIndicator = False
        '
        'colTmIntegrated
        '
        Me.colTmIntegrated.AppearanceCell.Options.UseTextOptions = True
        Me.colTmIntegrated.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTmIntegrated.AppearanceHeader.Options.UseTextOptions = True
        Me.colTmIntegrated.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTmIntegrated.Caption = "Tm [m]"
        Me.colTmIntegrated.FieldName = "TmIntegrated"
        Me.colTmIntegrated.MaxWidth = 59
        Me.colTmIntegrated.MinWidth = 59
        Me.colTmIntegrated.Name = "colTmIntegrated"
        Me.colTmIntegrated.OptionsColumn.AllowEdit = False
        Me.colTmIntegrated.OptionsColumn.AllowMove = False
        Me.colTmIntegrated.OptionsFilter.AllowFilter = False
        Me.colTmIntegrated.Visible = True
        Me.colTmIntegrated.VisibleIndex = 0
        Me.colTmIntegrated.Width = 59
        '
        'colTmRangeDescription
        '
        Me.colTmRangeDescription.AppearanceCell.Options.UseTextOptions = True
        Me.colTmRangeDescription.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTmRangeDescription.AppearanceHeader.Options.UseTextOptions = True
        Me.colTmRangeDescription.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTmRangeDescription.Caption = "Tm range"
        Me.colTmRangeDescription.FieldName = "TmRangeDescription"
        Me.colTmRangeDescription.MaxWidth = 116
        Me.colTmRangeDescription.MinWidth = 116
        Me.colTmRangeDescription.Name = "colTmRangeDescription"
        Me.colTmRangeDescription.OptionsColumn.AllowEdit = False
        Me.colTmRangeDescription.OptionsFilter.AllowFilter = False
        Me.colTmRangeDescription.Visible = True
        Me.colTmRangeDescription.VisibleIndex = 1
        Me.colTmRangeDescription.Width = 116
        '
        'colTrim
        '
        Me.colTrim.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.colTrim.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colTrim.AppearanceCell.Options.UseBackColor = True
        Me.colTrim.AppearanceCell.Options.UseFont = True
        Me.colTrim.AppearanceCell.Options.UseTextOptions = True
        Me.colTrim.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTrim.AppearanceHeader.Options.UseTextOptions = True
        Me.colTrim.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTrim.Caption = "Trim [m]"
        Me.colTrim.FieldName = "Trim"
        Me.colTrim.MaxWidth = 59
        Me.colTrim.MinWidth = 59
        Me.colTrim.Name = "colTrim"
        Me.colTrim.OptionsFilter.AllowFilter = False
        Me.colTrim.Visible = True
        Me.colTrim.VisibleIndex = 2
        Me.colTrim.Width = 59
        '
        'colComments
        '
        Me.colComments.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.colComments.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colComments.AppearanceCell.Options.UseBackColor = True
        Me.colComments.AppearanceCell.Options.UseFont = True
        Me.colComments.Caption = "Comments"
        Me.colComments.FieldName = "Comments"
        Me.colComments.MinWidth = 24
        Me.colComments.Name = "colComments"
        Me.colComments.OptionsFilter.AllowFilter = False
        Me.colComments.Visible = True
        Me.colComments.VisibleIndex = 3
        Me.colComments.Width = 175
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.graOptimizationResults)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.graOptimizedTrim)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(474, 692)
        Me.SplitContainerControl3.SplitterPosition = 346
        Me.SplitContainerControl3.TabIndex = 0
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'graOptimizationResults
        '
        XyDiagram1.AxisX.GridLines.Visible = True
        XyDiagram1.AxisX.Title.Text = "Trim [m]"
        XyDiagram1.AxisX.Title.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Title.Text = "Fuel consumption [kg/1NM]"
        XyDiagram1.AxisY.Title.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.graOptimizationResults.Diagram = XyDiagram1
        Me.graOptimizationResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.graOptimizationResults.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.graOptimizationResults.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.graOptimizationResults.Legend.Name = "Default Legend"
        Me.graOptimizationResults.Location = New System.Drawing.Point(0, 0)
        Me.graOptimizationResults.Margin = New System.Windows.Forms.Padding(4)
        Me.graOptimizationResults.Name = "graOptimizationResults"
        PointSeriesLabel1.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series1.Label = PointSeriesLabel1
        Series1.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series1.Name = "Fuel consumption [kg/1NM]"
        RegressionLine1.Name = "Regression Line 1"
        PointSeriesView1.Indicators.AddRange(New DevExpress.XtraCharts.Indicator() {RegressionLine1})
        Series1.View = PointSeriesView1
        Me.graOptimizationResults.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        PointSeriesLabel2.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.graOptimizationResults.SeriesTemplate.Label = PointSeriesLabel2
        Me.graOptimizationResults.SeriesTemplate.View = PointSeriesView2
        Me.graOptimizationResults.Size = New System.Drawing.Size(474, 346)
        Me.graOptimizationResults.TabIndex = 0
        '
        'graOptimizedTrim
        '
        XyDiagram2.AxisX.GridLines.Visible = True
        XyDiagram2.AxisX.Title.Text = "Tm [m]"
        XyDiagram2.AxisX.Title.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.Title.Text = "Trim - optimal [m]"
        XyDiagram2.AxisY.Title.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.graOptimizedTrim.Diagram = XyDiagram2
        Me.graOptimizedTrim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.graOptimizedTrim.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.graOptimizedTrim.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.graOptimizedTrim.Legend.Name = "Default Legend"
        Me.graOptimizedTrim.Location = New System.Drawing.Point(0, 0)
        Me.graOptimizedTrim.Margin = New System.Windows.Forms.Padding(4)
        Me.graOptimizedTrim.Name = "graOptimizedTrim"
        PointSeriesLabel3.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series2.Label = PointSeriesLabel3
        Series2.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series2.Name = "Serie 1"
        Series2.View = StepLineSeriesView1
        Me.graOptimizedTrim.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        PointSeriesLabel4.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.graOptimizedTrim.SeriesTemplate.Label = PointSeriesLabel4
        Me.graOptimizedTrim.SeriesTemplate.View = StepLineSeriesView2
        Me.graOptimizedTrim.Size = New System.Drawing.Size(474, 334)
        Me.graOptimizedTrim.TabIndex = 0
        '
        'dlgOptimizerGraphTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(973, 692)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgOptimizerGraphTable.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "dlgOptimizerGraphTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Energy Efficiency Optimizer Results"
        CType(Me.ClsOPTITmBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gridOptimizationResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewOptimizationResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl3.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl3.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RegressionLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.graOptimizationResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StepLineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StepLineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.graOptimizedTrim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ClsOPTITmBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents rtfOptimizationComments As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents graOptimizationResults As DevExpress.XtraCharts.ChartControl
    Friend WithEvents graOptimizedTrim As DevExpress.XtraCharts.ChartControl
    Friend WithEvents gridOptimizationResults As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOptimizationResults As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTmIntegrated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTmRangeDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
