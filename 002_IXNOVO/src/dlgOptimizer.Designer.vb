<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOptimizer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOptimizer))
        Me.imlImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ClsOPTIPointBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysOptimizer = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentOptimizer = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.gridOptimizer = New DevExpress.XtraGrid.GridControl()
        Me.gridOptimizerMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateHourFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateHourTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSpeed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDistance = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWeatherFactor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEnginesNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuelConsumedMEHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuelConsumedME1NM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuelSurveyCorrectionMEHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFuelSurveyCorrectionME1NM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTf = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.dlgExportResults = New System.Windows.Forms.SaveFileDialog()
        Me.gboxOptimizationParameters = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.cbtExportOptimizationResults = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveData = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOptimizationReport = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.chkbtnViewExpand = New DevExpress.XtraEditors.CheckButton()
        Me.lblTrimRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblTmRange = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.cbtOpenResults = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCalculate = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.cbtRefreshTable = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintTable = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl7 = New DevExpress.xtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.xtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.xtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.xtraEditors.LabelControl()
        Me.dtpDateFrom = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsTimetableVessel = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.xtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.xtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.xtraEditors.LabelControl()
        Me.cmbVessels = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbTrimRangeToAverage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDraftRangeToAverage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMinimumMidDraft = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMaximumWeatherFactor = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMinimumPassageHours = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.imlImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsOPTIPointBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysOptimizer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentOptimizer.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridOptimizer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridOptimizerMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOptimizationParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOptimizationParameters.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtpDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateFrom.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsTimetableVessel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVessels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTrimRangeToAverage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDraftRangeToAverage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMinimumMidDraft.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMaximumWeatherFactor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMinimumPassageHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        Me.SuspendLayout()
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlImages.Images.SetKeyName(0, "printer.png")
        Me.imlImages.Images.SetKeyName(1, "stock_paste.png")
        Me.imlImages.Images.SetKeyName(2, "network-server-database.png")
        '
        'printsysOptimizer
        '
        Me.printsysOptimizer.Links.AddRange(New Object() {Me.PrintableComponentOptimizer})
        '
        'PrintableComponentOptimizer
        '
        Me.PrintableComponentOptimizer.Component = Me.gridOptimizer
        '
        '
        '
        Me.PrintableComponentOptimizer.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentOptimizer.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentOptimizer.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_120x24, "VOYAGER_120x24", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentOptimizer.ImageCollection.Images.SetKeyName(0, "VOYAGER_120x24")
        Me.PrintableComponentOptimizer.Landscape = True
        Me.PrintableComponentOptimizer.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentOptimizer.PrintingSystemBase = Me.printsysOptimizer
        '
        'gridOptimizer
        '
        Me.tabpanBase.SetColumn(Me.gridOptimizer, 0)
        Me.gridOptimizer.DataSource = Me.ClsOPTIPointBindingSource
        Me.gridOptimizer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridOptimizer.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridOptimizer.Location = New System.Drawing.Point(4, 237)
        Me.gridOptimizer.MainView = Me.gridOptimizerMainView
        Me.gridOptimizer.Margin = New System.Windows.Forms.Padding(4)
        Me.gridOptimizer.Name = "gridOptimizer"
        Me.tabpanBase.SetRow(Me.gridOptimizer, 1)
        Me.gridOptimizer.Size = New System.Drawing.Size(990, 362)
        Me.gridOptimizer.TabIndex = 2
        Me.gridOptimizer.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridOptimizerMainView})
        '
        'gridOptimizerMainView
        '
        Me.gridOptimizerMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colConnectionString, Me.colVesselName, Me.colDateHourFrom, Me.colDateHourTo, Me.colTm, Me.colTrim, Me.colSpeed, Me.colHours, Me.colDistance, Me.colWeatherFactor, Me.colEnginesNo, Me.colFuelConsumedMEHours, Me.colFuelConsumedME1NM, Me.colFuelSurveyCorrectionMEHours, Me.colFuelSurveyCorrectionME1NM, Me.colTf, Me.colTa})
        Me.gridOptimizerMainView.DetailHeight = 431
        Me.gridOptimizerMainView.GridControl = Me.gridOptimizer
        Me.gridOptimizerMainView.GroupCount = 3
        Me.gridOptimizerMainView.Name = "gridOptimizerMainView"
        Me.gridOptimizerMainView.OptionsBehavior.Editable = False
        Me.gridOptimizerMainView.OptionsBehavior.ReadOnly = True
        Me.gridOptimizerMainView.OptionsCustomization.AllowColumnMoving = False
        Me.gridOptimizerMainView.OptionsCustomization.AllowQuickHideColumns = False
        Me.gridOptimizerMainView.OptionsFind.AlwaysVisible = True
        Me.gridOptimizerMainView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colTm, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colTrim, DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colWeatherFactor, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'colVesselName
        '
        Me.colVesselName.Caption = "Vessel"
        Me.colVesselName.FieldName = "VesselName"
        Me.colVesselName.MinWidth = 24
        Me.colVesselName.Name = "colVesselName"
        Me.colVesselName.Visible = True
        Me.colVesselName.VisibleIndex = 0
        Me.colVesselName.Width = 97
        '
        'colDateHourFrom
        '
        Me.colDateHourFrom.Caption = "From"
        Me.colDateHourFrom.FieldName = "DateHourFrom"
        Me.colDateHourFrom.MaxWidth = 81
        Me.colDateHourFrom.MinWidth = 81
        Me.colDateHourFrom.Name = "colDateHourFrom"
        Me.colDateHourFrom.Visible = True
        Me.colDateHourFrom.VisibleIndex = 1
        Me.colDateHourFrom.Width = 81
        '
        'colDateHourTo
        '
        Me.colDateHourTo.Caption = "To"
        Me.colDateHourTo.FieldName = "DateHourTo"
        Me.colDateHourTo.MaxWidth = 81
        Me.colDateHourTo.MinWidth = 81
        Me.colDateHourTo.Name = "colDateHourTo"
        Me.colDateHourTo.Visible = True
        Me.colDateHourTo.VisibleIndex = 2
        Me.colDateHourTo.Width = 81
        '
        'colTm
        '
        Me.colTm.Caption = "Tm [m]"
        Me.colTm.FieldName = "Tm"
        Me.colTm.MinWidth = 24
        Me.colTm.Name = "colTm"
        Me.colTm.Visible = True
        Me.colTm.VisibleIndex = 3
        Me.colTm.Width = 87
        '
        'colTrim
        '
        Me.colTrim.Caption = "Trim [m]"
        Me.colTrim.FieldName = "Trim"
        Me.colTrim.MinWidth = 24
        Me.colTrim.Name = "colTrim"
        Me.colTrim.Visible = True
        Me.colTrim.VisibleIndex = 3
        Me.colTrim.Width = 87
        '
        'colSpeed
        '
        Me.colSpeed.Caption = "Speed [kn]"
        Me.colSpeed.FieldName = "Speed"
        Me.colSpeed.MaxWidth = 70
        Me.colSpeed.MinWidth = 70
        Me.colSpeed.Name = "colSpeed"
        Me.colSpeed.Visible = True
        Me.colSpeed.VisibleIndex = 3
        Me.colSpeed.Width = 70
        '
        'colHours
        '
        Me.colHours.Caption = "Hours"
        Me.colHours.FieldName = "Hours"
        Me.colHours.MaxWidth = 70
        Me.colHours.MinWidth = 70
        Me.colHours.Name = "colHours"
        Me.colHours.Visible = True
        Me.colHours.VisibleIndex = 4
        Me.colHours.Width = 70
        '
        'colDistance
        '
        Me.colDistance.Caption = "Distance [NM]"
        Me.colDistance.FieldName = "Distance"
        Me.colDistance.MaxWidth = 94
        Me.colDistance.MinWidth = 94
        Me.colDistance.Name = "colDistance"
        Me.colDistance.Visible = True
        Me.colDistance.VisibleIndex = 5
        Me.colDistance.Width = 94
        '
        'colWeatherFactor
        '
        Me.colWeatherFactor.Caption = "Weather"
        Me.colWeatherFactor.FieldName = "WeatherFactor"
        Me.colWeatherFactor.MaxWidth = 70
        Me.colWeatherFactor.MinWidth = 70
        Me.colWeatherFactor.Name = "colWeatherFactor"
        Me.colWeatherFactor.Visible = True
        Me.colWeatherFactor.VisibleIndex = 4
        Me.colWeatherFactor.Width = 70
        '
        'colEnginesNo
        '
        Me.colEnginesNo.Caption = "Engines"
        Me.colEnginesNo.FieldName = "EnginesNo"
        Me.colEnginesNo.MaxWidth = 52
        Me.colEnginesNo.MinWidth = 52
        Me.colEnginesNo.Name = "colEnginesNo"
        Me.colEnginesNo.Visible = True
        Me.colEnginesNo.VisibleIndex = 6
        Me.colEnginesNo.Width = 52
        '
        'colFuelConsumedMEHours
        '
        Me.colFuelConsumedMEHours.Caption = "Consumption"
        Me.colFuelConsumedMEHours.FieldName = "FuelConsumedMEHours"
        Me.colFuelConsumedMEHours.MaxWidth = 87
        Me.colFuelConsumedMEHours.MinWidth = 87
        Me.colFuelConsumedMEHours.Name = "colFuelConsumedMEHours"
        Me.colFuelConsumedMEHours.Visible = True
        Me.colFuelConsumedMEHours.VisibleIndex = 7
        Me.colFuelConsumedMEHours.Width = 87
        '
        'colFuelConsumedME1NM
        '
        Me.colFuelConsumedME1NM.Caption = "Consumption/1NM"
        Me.colFuelConsumedME1NM.FieldName = "FuelConsumedME1NM"
        Me.colFuelConsumedME1NM.MaxWidth = 116
        Me.colFuelConsumedME1NM.MinWidth = 116
        Me.colFuelConsumedME1NM.Name = "colFuelConsumedME1NM"
        Me.colFuelConsumedME1NM.Visible = True
        Me.colFuelConsumedME1NM.VisibleIndex = 9
        Me.colFuelConsumedME1NM.Width = 116
        '
        'colFuelSurveyCorrectionMEHours
        '
        Me.colFuelSurveyCorrectionMEHours.Caption = "Survey"
        Me.colFuelSurveyCorrectionMEHours.FieldName = "FuelSurveyCorrectionMEHours"
        Me.colFuelSurveyCorrectionMEHours.MaxWidth = 87
        Me.colFuelSurveyCorrectionMEHours.MinWidth = 87
        Me.colFuelSurveyCorrectionMEHours.Name = "colFuelSurveyCorrectionMEHours"
        Me.colFuelSurveyCorrectionMEHours.Visible = True
        Me.colFuelSurveyCorrectionMEHours.VisibleIndex = 8
        Me.colFuelSurveyCorrectionMEHours.Width = 87
        '
        'colFuelSurveyCorrectionME1NM
        '
        Me.colFuelSurveyCorrectionME1NM.Caption = "Survey/1NM"
        Me.colFuelSurveyCorrectionME1NM.FieldName = "FuelSurveyCorrectionME1NM"
        Me.colFuelSurveyCorrectionME1NM.MaxWidth = 87
        Me.colFuelSurveyCorrectionME1NM.MinWidth = 87
        Me.colFuelSurveyCorrectionME1NM.Name = "colFuelSurveyCorrectionME1NM"
        Me.colFuelSurveyCorrectionME1NM.Visible = True
        Me.colFuelSurveyCorrectionME1NM.VisibleIndex = 10
        Me.colFuelSurveyCorrectionME1NM.Width = 87
        '
        'colTf
        '
        Me.colTf.Caption = "Tf [m]"
        Me.colTf.FieldName = "Tf"
        Me.colTf.MinWidth = 24
        Me.colTf.Name = "colTf"
        Me.colTf.Width = 87
        '
        'colTa
        '
        Me.colTa.Caption = "Ta [m]"
        Me.colTa.FieldName = "Ta"
        Me.colTa.MinWidth = 24
        Me.colTa.Name = "colTa"
        Me.colTa.Width = 87
        '
        'dlgExportResults
        '
        Me.dlgExportResults.DefaultExt = "vopt"
        Me.dlgExportResults.Filter = "Voyager optimization export file (*.vopt)|*.vopt"
        Me.dlgExportResults.Title = "Export optimization results"
        '
        'gboxOptimizationParameters
        '
        Me.tabpanBase.SetColumn(Me.gboxOptimizationParameters, 0)
        Me.gboxOptimizationParameters.Controls.Add(Me.GroupControl3)
        Me.gboxOptimizationParameters.Controls.Add(Me.PanelControl2)
        Me.gboxOptimizationParameters.Controls.Add(Me.GroupControl2)
        Me.gboxOptimizationParameters.Controls.Add(Me.GroupControl1)
        Me.gboxOptimizationParameters.Controls.Add(Me.PanelControl1)
        Me.gboxOptimizationParameters.Controls.Add(Me.Label9)
        Me.gboxOptimizationParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOptimizationParameters.Location = New System.Drawing.Point(4, 4)
        Me.gboxOptimizationParameters.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOptimizationParameters.Name = "gboxOptimizationParameters"
        Me.tabpanBase.SetRow(Me.gboxOptimizationParameters, 0)
        Me.gboxOptimizationParameters.Size = New System.Drawing.Size(990, 225)
        Me.gboxOptimizationParameters.TabIndex = 1
        Me.gboxOptimizationParameters.Text = "Optimization parameters"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.cbtExportOptimizationResults)
        Me.GroupControl3.Controls.Add(Me.cbtSaveData)
        Me.GroupControl3.Controls.Add(Me.cbtOptimizationReport)
        Me.GroupControl3.Location = New System.Drawing.Point(845, 31)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(139, 190)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Step 3"
        '
        'cbtExportOptimizationResults
        '
        Me.cbtExportOptimizationResults.ImageOptions.ImageIndex = 2
        Me.cbtExportOptimizationResults.ImageOptions.ImageList = Me.imlImages
        Me.cbtExportOptimizationResults.Location = New System.Drawing.Point(6, 97)
        Me.cbtExportOptimizationResults.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExportOptimizationResults.Name = "cbtExportOptimizationResults"
        Me.cbtExportOptimizationResults.Size = New System.Drawing.Size(127, 31)
        Me.cbtExportOptimizationResults.TabIndex = 1
        Me.cbtExportOptimizationResults.Text = "Export results"
        Me.cbtExportOptimizationResults.ToolTip = "Export optimization results for selected vessel."
        Me.cbtExportOptimizationResults.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtExportOptimizationResults.ToolTipTitle = "Optimizer"
        '
        'cbtSaveData
        '
        Me.cbtSaveData.ImageOptions.Image = My.Resources.Resources.Database_32
        Me.cbtSaveData.Location = New System.Drawing.Point(6, 31)
        Me.cbtSaveData.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveData.Name = "cbtSaveData"
        Me.cbtSaveData.Size = New System.Drawing.Size(127, 59)
        Me.cbtSaveData.TabIndex = 0
        Me.cbtSaveData.Text = "Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "optimization" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "results"
        Me.cbtSaveData.ToolTip = "Save optimization data to vessel database"
        Me.cbtSaveData.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtSaveData.ToolTipTitle = "Optimization"
        '
        'cbtOptimizationReport
        '
        Me.cbtOptimizationReport.ImageOptions.ImageIndex = 1
        Me.cbtOptimizationReport.ImageOptions.ImageList = Me.imlImages
        Me.cbtOptimizationReport.Location = New System.Drawing.Point(6, 135)
        Me.cbtOptimizationReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOptimizationReport.Name = "cbtOptimizationReport"
        Me.cbtOptimizationReport.Size = New System.Drawing.Size(127, 31)
        Me.cbtOptimizationReport.TabIndex = 2
        Me.cbtOptimizationReport.Text = "Open report"
        Me.cbtOptimizationReport.ToolTip = "Open optimization report for selected vessel"
        Me.cbtOptimizationReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtOptimizationReport.ToolTipTitle = "Optimizer"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.chkbtnViewExpand)
        Me.PanelControl2.Controls.Add(Me.lblTrimRange)
        Me.PanelControl2.Controls.Add(Me.lblTmRange)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.LabelControl8)
        Me.PanelControl2.Location = New System.Drawing.Point(5, 166)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(538, 55)
        Me.PanelControl2.TabIndex = 11
        '
        'chkbtnViewExpand
        '
        Me.chkbtnViewExpand.AllowFocus = False
        Me.chkbtnViewExpand.Location = New System.Drawing.Point(389, 19)
        Me.chkbtnViewExpand.Margin = New System.Windows.Forms.Padding(4)
        Me.chkbtnViewExpand.Name = "chkbtnViewExpand"
        Me.chkbtnViewExpand.Size = New System.Drawing.Size(143, 27)
        Me.chkbtnViewExpand.TabIndex = 10
        Me.chkbtnViewExpand.Text = "Expand table"
        '
        'lblTrimRange
        '
        Me.lblTrimRange.Appearance.Options.UseTextOptions = True
        Me.lblTrimRange.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblTrimRange.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTrimRange.Location = New System.Drawing.Point(105, 30)
        Me.lblTrimRange.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTrimRange.Name = "lblTrimRange"
        Me.lblTrimRange.Size = New System.Drawing.Size(246, 16)
        Me.lblTrimRange.TabIndex = 149
        Me.lblTrimRange.Text = "-"
        '
        'lblTmRange
        '
        Me.lblTmRange.Appearance.Options.UseTextOptions = True
        Me.lblTmRange.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblTmRange.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTmRange.Location = New System.Drawing.Point(105, 6)
        Me.lblTmRange.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTmRange.Name = "lblTmRange"
        Me.lblTmRange.Size = New System.Drawing.Size(246, 16)
        Me.lblTmRange.TabIndex = 148
        Me.lblTmRange.Text = "-"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(6, 30)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl9.TabIndex = 49
        Me.LabelControl9.Text = "Trim range:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(6, 6)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl8.TabIndex = 48
        Me.LabelControl8.Text = "Tm range:"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.cbtOpenResults)
        Me.GroupControl2.Controls.Add(Me.cbtCalculate)
        Me.GroupControl2.Location = New System.Drawing.Point(698, 31)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(139, 190)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Step 2"
        '
        'cbtOpenResults
        '
        Me.cbtOpenResults.ImageOptions.ImageIndex = 2
        Me.cbtOpenResults.ImageOptions.ImageList = Me.imlImages
        Me.cbtOpenResults.Location = New System.Drawing.Point(6, 96)
        Me.cbtOpenResults.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOpenResults.Name = "cbtOpenResults"
        Me.cbtOpenResults.Size = New System.Drawing.Size(127, 31)
        Me.cbtOpenResults.TabIndex = 1
        Me.cbtOpenResults.Text = "Open results"
        Me.cbtOpenResults.ToolTip = "Open saved optimization results for selected vessel." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Direct access to Step 2."
        Me.cbtOpenResults.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtOpenResults.ToolTipTitle = "Optimizer"
        '
        'cbtCalculate
        '
        Me.cbtCalculate.ImageOptions.Image = My.Resources.Resources.Calculator_32
        Me.cbtCalculate.Location = New System.Drawing.Point(6, 31)
        Me.cbtCalculate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCalculate.Name = "cbtCalculate"
        Me.cbtCalculate.Size = New System.Drawing.Size(127, 59)
        Me.cbtCalculate.TabIndex = 0
        Me.cbtCalculate.Text = "Calculate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "optimization" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "results"
        Me.cbtCalculate.ToolTip = "Calculate averaged points according to optimization parameters"
        Me.cbtCalculate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtCalculate.ToolTipTitle = "Optimization"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.cbtRefreshTable)
        Me.GroupControl1.Controls.Add(Me.cbtPrintTable)
        Me.GroupControl1.Location = New System.Drawing.Point(551, 31)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(139, 190)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Step 1"
        '
        'cbtRefreshTable
        '
        Me.cbtRefreshTable.ImageOptions.Image = My.Resources.Resources.Graphic_32
        Me.cbtRefreshTable.Location = New System.Drawing.Point(6, 30)
        Me.cbtRefreshTable.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtRefreshTable.Name = "cbtRefreshTable"
        Me.cbtRefreshTable.Size = New System.Drawing.Size(127, 60)
        Me.cbtRefreshTable.TabIndex = 0
        Me.cbtRefreshTable.Text = "Refresh" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "optimization" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "data"
        Me.cbtRefreshTable.ToolTip = "Refresh table os single passages according optimization parameters"
        Me.cbtRefreshTable.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cbtRefreshTable.ToolTipTitle = "Optimizer"
        '
        'cbtPrintTable
        '
        Me.cbtPrintTable.ImageOptions.ImageIndex = 0
        Me.cbtPrintTable.ImageOptions.ImageList = Me.imlImages
        Me.cbtPrintTable.Location = New System.Drawing.Point(6, 96)
        Me.cbtPrintTable.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrintTable.Name = "cbtPrintTable"
        Me.cbtPrintTable.Size = New System.Drawing.Size(127, 31)
        Me.cbtPrintTable.TabIndex = 1
        Me.cbtPrintTable.Text = "Print table"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.dtpDateFrom)
        Me.PanelControl1.Controls.Add(Me.chkIsTimetableVessel)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.cmbVessels)
        Me.PanelControl1.Controls.Add(Me.cmbTrimRangeToAverage)
        Me.PanelControl1.Controls.Add(Me.cmbDraftRangeToAverage)
        Me.PanelControl1.Controls.Add(Me.cmbMinimumMidDraft)
        Me.PanelControl1.Controls.Add(Me.cmbMaximumWeatherFactor)
        Me.PanelControl1.Controls.Add(Me.cmbMinimumPassageHours)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 31)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(537, 128)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(261, 97)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(186, 16)
        Me.LabelControl7.TabIndex = 49
        Me.LabelControl7.Text = "Trim range to average [cm]:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(261, 68)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(186, 16)
        Me.LabelControl6.TabIndex = 48
        Me.LabelControl6.Text = "Draft range to average [cm]:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(261, 39)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(186, 16)
        Me.LabelControl5.TabIndex = 47
        Me.LabelControl5.Text = "Minimum mid draft [m]:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(359, 9)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(66, 16)
        Me.LabelControl4.TabIndex = 47
        Me.LabelControl4.Text = "From:"
        '
        'dtpDateFrom
        '
        Me.dtpDateFrom.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDateFrom.Location = New System.Drawing.Point(432, 6)
        Me.dtpDateFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateFrom.Name = "dtpDateFrom"
        Me.dtpDateFrom.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateFrom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDateFrom.Size = New System.Drawing.Size(100, 22)
        Me.dtpDateFrom.TabIndex = 13
        '
        'chkIsTimetableVessel
        '
        Me.chkIsTimetableVessel.Location = New System.Drawing.Point(35, 94)
        Me.chkIsTimetableVessel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkIsTimetableVessel.Name = "chkIsTimetableVessel"
        Me.chkIsTimetableVessel.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsTimetableVessel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsTimetableVessel.Properties.Caption = "Timetable vessel"
        Me.chkIsTimetableVessel.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsTimetableVessel.Size = New System.Drawing.Size(152, 24)
        Me.chkIsTimetableVessel.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(158, 16)
        Me.LabelControl3.TabIndex = 48
        Me.LabelControl3.Text = "Maximum weather factor:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(5, 39)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(158, 16)
        Me.LabelControl2.TabIndex = 47
        Me.LabelControl2.Text = "Minimum passage hours:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(5, 9)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(158, 16)
        Me.LabelControl1.TabIndex = 46
        Me.LabelControl1.Text = "Optimization for vessel(s):"
        '
        'cmbVessels
        '
        Me.cmbVessels.Location = New System.Drawing.Point(168, 6)
        Me.cmbVessels.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVessels.Name = "cmbVessels"
        Me.cmbVessels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbVessels.Size = New System.Drawing.Size(169, 22)
        Me.cmbVessels.TabIndex = 0
        '
        'cmbTrimRangeToAverage
        '
        Me.cmbTrimRangeToAverage.Location = New System.Drawing.Point(455, 94)
        Me.cmbTrimRangeToAverage.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTrimRangeToAverage.Name = "cmbTrimRangeToAverage"
        Me.cmbTrimRangeToAverage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTrimRangeToAverage.Properties.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40"})
        Me.cmbTrimRangeToAverage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTrimRangeToAverage.Size = New System.Drawing.Size(77, 22)
        Me.cmbTrimRangeToAverage.TabIndex = 7
        '
        'cmbDraftRangeToAverage
        '
        Me.cmbDraftRangeToAverage.Location = New System.Drawing.Point(455, 65)
        Me.cmbDraftRangeToAverage.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDraftRangeToAverage.Name = "cmbDraftRangeToAverage"
        Me.cmbDraftRangeToAverage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDraftRangeToAverage.Properties.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40"})
        Me.cmbDraftRangeToAverage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDraftRangeToAverage.Size = New System.Drawing.Size(76, 22)
        Me.cmbDraftRangeToAverage.TabIndex = 5
        '
        'cmbMinimumMidDraft
        '
        Me.cmbMinimumMidDraft.Location = New System.Drawing.Point(455, 36)
        Me.cmbMinimumMidDraft.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMinimumMidDraft.Name = "cmbMinimumMidDraft"
        Me.cmbMinimumMidDraft.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMinimumMidDraft.Properties.Sorted = True
        Me.cmbMinimumMidDraft.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMinimumMidDraft.Size = New System.Drawing.Size(76, 22)
        Me.cmbMinimumMidDraft.TabIndex = 3
        '
        'cmbMaximumWeatherFactor
        '
        Me.cmbMaximumWeatherFactor.Location = New System.Drawing.Point(168, 66)
        Me.cmbMaximumWeatherFactor.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMaximumWeatherFactor.Name = "cmbMaximumWeatherFactor"
        Me.cmbMaximumWeatherFactor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMaximumWeatherFactor.Properties.Items.AddRange(New Object() {"0", "0,2", "0,4", "0,6", "0,8", "1", "1,2", "1,4", "1,6", "1,8", "2"})
        Me.cmbMaximumWeatherFactor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMaximumWeatherFactor.Size = New System.Drawing.Size(66, 22)
        Me.cmbMaximumWeatherFactor.TabIndex = 4
        '
        'cmbMinimumPassageHours
        '
        Me.cmbMinimumPassageHours.Location = New System.Drawing.Point(168, 36)
        Me.cmbMinimumPassageHours.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMinimumPassageHours.Name = "cmbMinimumPassageHours"
        Me.cmbMinimumPassageHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMinimumPassageHours.Properties.Items.AddRange(New Object() {"4", "6", "8", "10", "12", "24"})
        Me.cmbMinimumPassageHours.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMinimumPassageHours.Size = New System.Drawing.Size(66, 22)
        Me.cmbMinimumPassageHours.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(66, 78)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 16)
        Me.Label9.TabIndex = 5
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxOptimizationParameters)
        Me.tabpanBase.Controls.Add(Me.gridOptimizer)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 232.8!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(998, 603)
        Me.tabpanBase.TabIndex = 12
        '
        'dlgOptimizer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 603)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("dlgOptimizer.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1000, 605)
        Me.Name = "dlgOptimizer"
        Me.Text = "Energy Efficiency Optimizer"
        CType(Me.imlImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsOPTIPointBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysOptimizer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentOptimizer.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridOptimizer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridOptimizerMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOptimizationParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOptimizationParameters.ResumeLayout(False)
        Me.gboxOptimizationParameters.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.dtpDateFrom.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsTimetableVessel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVessels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTrimRangeToAverage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDraftRangeToAverage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMinimumMidDraft.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMaximumWeatherFactor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMinimumPassageHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlImages As DevExpress.Utils.ImageCollection
    Friend WithEvents ClsOPTIPointBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents printsysOptimizer As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents dlgExportResults As System.Windows.Forms.SaveFileDialog
    Friend WithEvents gboxOptimizationParameters As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtExportOptimizationResults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSaveData As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOptimizationReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOpenResults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCalculate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtRefreshTable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtPrintTable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbTrimRangeToAverage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDraftRangeToAverage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbVessels As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cmbMinimumMidDraft As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMaximumWeatherFactor As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMinimumPassageHours As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents gridOptimizer As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridOptimizerMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateHourFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateHourTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrim As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSpeed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDistance As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWeatherFactor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEnginesNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuelConsumedMEHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuelConsumedME1NM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuelSurveyCorrectionMEHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFuelSurveyCorrectionME1NM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTf As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTa As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkbtnViewExpand As DevExpress.XtraEditors.CheckButton
    Friend WithEvents PrintableComponentOptimizer As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl3 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsTimetableVessel As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtpDateFrom As DevExpress.xtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.xtraEditors.LabelControl
    Friend WithEvents lblTrimRange As DevExpress.xtraEditors.LabelControl
    Friend WithEvents lblTmRange As DevExpress.xtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
