Partial Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel
        Me.lblSubheader = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton
        Me.cbtShowReport = New DevExpress.XtraEditors.SimpleButton
        Me.gboxDateSelector = New DevExpress.XtraEditors.GroupControl
        Me.cbtLastMonth = New DevExpress.XtraEditors.SimpleButton
        Me.cbtThisYear = New DevExpress.XtraEditors.SimpleButton
        Me.cbtLastYear = New DevExpress.XtraEditors.SimpleButton
        Me.cbtResetDateTime = New DevExpress.XtraEditors.SimpleButton
        Me.gboxAdditionalSelector = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cbtExportEventsList = New DevExpress.XtraEditors.SimpleButton
        Me.dlgSaveConfiguration = New System.Windows.Forms.SaveFileDialog
        Me.cbtPreviewLogExtract = New DevExpress.XtraEditors.SimpleButton
        Me.cbtExportLogExtract = New DevExpress.XtraEditors.SimpleButton
        Me.cbtExportMRVLogTable = New DevExpress.XtraEditors.SimpleButton
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant
        Me.picHeader = New System.Windows.Forms.PictureBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.dtpFinalDate = New DevExpress.XtraEditors.DateEdit
        Me.dtpInitialDate = New DevExpress.XtraEditors.DateEdit
        Me.cmbEmission = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbCargoType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkEncloseMonitoringData = New DevExpress.XtraEditors.CheckEdit
        Me.cmbVesselType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtmemHeader = New DevExpress.XtraEditors.MemoExEdit
        Me.txtmemRemarks = New DevExpress.XtraEditors.MemoExEdit
        Me.chkEncloseWeatherFactor = New DevExpress.XtraEditors.CheckEdit
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.gboxDateSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateSelector.SuspendLayout()
        CType(Me.gboxAdditionalSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdditionalSelector.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmission.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCargoType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseMonitoringData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVesselType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmemHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmemRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseWeatherFactor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(558, 56)
        Me.panHeader.TabIndex = 0
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(465, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(457, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select range of date for MRV emission raport"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(457, 18)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "CO2 standarised emission report"
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(167, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtShowReport
        '
        Me.cbtShowReport.Location = New System.Drawing.Point(73, 3)
        Me.cbtShowReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowReport.Name = "cbtShowReport"
        Me.cbtShowReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtShowReport.TabIndex = 0
        Me.cbtShowReport.Text = "Show report"
        '
        'gboxDateSelector
        '
        Me.gboxDateSelector.Controls.Add(Me.dtpFinalDate)
        Me.gboxDateSelector.Controls.Add(Me.dtpInitialDate)
        Me.gboxDateSelector.Controls.Add(Me.cbtLastMonth)
        Me.gboxDateSelector.Controls.Add(Me.cmbEmission)
        Me.gboxDateSelector.Controls.Add(Me.cbtThisYear)
        Me.gboxDateSelector.Controls.Add(Me.cbtLastYear)
        Me.gboxDateSelector.Controls.Add(Me.cbtResetDateTime)
        Me.gboxDateSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDateSelector.Location = New System.Drawing.Point(4, 4)
        Me.gboxDateSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDateSelector.Name = "gboxDateSelector"
        Me.gboxDateSelector.Size = New System.Drawing.Size(556, 180)
        Me.gboxDateSelector.TabIndex = 1
        Me.gboxDateSelector.Text = "Date range"
        '
        'cbtLastMonth
        '
        Me.cbtLastMonth.Location = New System.Drawing.Point(6, 76)
        Me.cbtLastMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastMonth.Name = "cbtLastMonth"
        Me.cbtLastMonth.Size = New System.Drawing.Size(108, 27)
        Me.cbtLastMonth.TabIndex = 3
        Me.cbtLastMonth.Text = "Last month"
        '
        'cbtThisYear
        '
        Me.cbtThisYear.Location = New System.Drawing.Point(6, 109)
        Me.cbtThisYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtThisYear.Name = "cbtThisYear"
        Me.cbtThisYear.Size = New System.Drawing.Size(108, 27)
        Me.cbtThisYear.TabIndex = 4
        Me.cbtThisYear.Text = "This year"
        '
        'cbtLastYear
        '
        Me.cbtLastYear.Location = New System.Drawing.Point(122, 109)
        Me.cbtLastYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastYear.Name = "cbtLastYear"
        Me.cbtLastYear.Size = New System.Drawing.Size(108, 27)
        Me.cbtLastYear.TabIndex = 5
        Me.cbtLastYear.Text = "Last year"
        '
        'cbtResetDateTime
        '
        Me.cbtResetDateTime.Location = New System.Drawing.Point(6, 144)
        Me.cbtResetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDateTime.Name = "cbtResetDateTime"
        Me.cbtResetDateTime.Size = New System.Drawing.Size(224, 27)
        Me.cbtResetDateTime.TabIndex = 6
        Me.cbtResetDateTime.Text = "Reset to full date scope"
        '
        'gboxAdditionalSelector
        '
        Me.gboxAdditionalSelector.Controls.Add(Me.cmbCargoType)
        Me.gboxAdditionalSelector.Controls.Add(Me.chkEncloseMonitoringData)
        Me.gboxAdditionalSelector.Controls.Add(Me.cmbVesselType)
        Me.gboxAdditionalSelector.Controls.Add(Me.LabelControl5)
        Me.gboxAdditionalSelector.Controls.Add(Me.txtmemHeader)
        Me.gboxAdditionalSelector.Controls.Add(Me.LabelControl4)
        Me.gboxAdditionalSelector.Controls.Add(Me.txtmemRemarks)
        Me.gboxAdditionalSelector.Controls.Add(Me.chkEncloseWeatherFactor)
        Me.gboxAdditionalSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAdditionalSelector.Location = New System.Drawing.Point(4, 192)
        Me.gboxAdditionalSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAdditionalSelector.Name = "gboxAdditionalSelector"
        Me.TablePanel2.SetRow(Me.gboxAdditionalSelector, 1)
        Me.gboxAdditionalSelector.Size = New System.Drawing.Size(556, 149)
        Me.gboxAdditionalSelector.TabIndex = 2
        Me.gboxAdditionalSelector.Text = "Additional data"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(22, 93)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(69, 16)
        Me.LabelControl5.TabIndex = 26
        Me.LabelControl5.Text = "Header:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(22, 123)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(69, 16)
        Me.LabelControl4.TabIndex = 25
        Me.LabelControl4.Text = "Remarks:"
        '
        'cbtExportEventsList
        '
        Me.cbtExportEventsList.Appearance.Options.UseTextOptions = True
        Me.cbtExportEventsList.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtExportEventsList.ImageOptions.ImageIndex = 2
        Me.cbtExportEventsList.Location = New System.Drawing.Point(3, 38)
        Me.cbtExportEventsList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtExportEventsList.Name = "cbtExportEventsList"
        Me.TablePanel1.SetRow(Me.cbtExportEventsList, 1)
        Me.cbtExportEventsList.Size = New System.Drawing.Size(143, 28)
        Me.cbtExportEventsList.TabIndex = 6
        Me.cbtExportEventsList.Text = "Export events"
        Me.cbtExportEventsList.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'dlgSaveConfiguration
        '
        Me.dlgSaveConfiguration.DefaultExt = "xls"
        Me.dlgSaveConfiguration.Filter = "Excel file (*.xls)|*.xls"
        Me.dlgSaveConfiguration.Title = "Save common data file"
        '
        'cbtPreviewLogExtract
        '
        Me.cbtPreviewLogExtract.ImageOptions.ImageIndex = 2
        Me.cbtPreviewLogExtract.Location = New System.Drawing.Point(152, 3)
        Me.cbtPreviewLogExtract.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TablePanel1.SetColumn(Me.cbtPreviewLogExtract, 1)
        Me.cbtPreviewLogExtract.Name = "cbtPreviewLogExtract"
        Me.cbtPreviewLogExtract.Size = New System.Drawing.Size(143, 28)
        Me.cbtPreviewLogExtract.TabIndex = 3
        Me.cbtPreviewLogExtract.Text = "Preview MRV log"
        Me.cbtPreviewLogExtract.ToolTip = "Validate and preview MRV log and bunker entries"
        Me.cbtPreviewLogExtract.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtExportLogExtract
        '
        Me.cbtExportLogExtract.ImageOptions.ImageIndex = 2
        Me.cbtExportLogExtract.Location = New System.Drawing.Point(152, 38)
        Me.cbtExportLogExtract.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TablePanel1.SetColumn(Me.cbtExportLogExtract, 1)
        Me.cbtExportLogExtract.Name = "cbtExportLogExtract"
        Me.TablePanel1.SetRow(Me.cbtExportLogExtract, 1)
        Me.cbtExportLogExtract.Size = New System.Drawing.Size(143, 28)
        Me.cbtExportLogExtract.TabIndex = 4
        Me.cbtExportLogExtract.Text = "Export MRV log"
        Me.cbtExportLogExtract.ToolTip = "Export MRV log entries to (*csv) file (DNV-GL format)"
        Me.cbtExportLogExtract.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtExportMRVLogTable
        '
        Me.cbtExportMRVLogTable.ImageOptions.ImageIndex = 2
        Me.cbtExportMRVLogTable.Location = New System.Drawing.Point(3, 3)
        Me.cbtExportMRVLogTable.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtExportMRVLogTable.Name = "cbtExportMRVLogTable"
        Me.cbtExportMRVLogTable.Size = New System.Drawing.Size(143, 28)
        Me.cbtExportMRVLogTable.TabIndex = 5
        Me.cbtExportMRVLogTable.Text = "Export MRV log table"
        Me.cbtExportMRVLogTable.ToolTip = "Export MRV log entries to table"
        Me.cbtExportMRVLogTable.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 75.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(564, 480)
        Me.tabpanBase.TabIndex = 8
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxDateSelector)
        Me.TablePanel2.Controls.Add(Me.gboxAdditionalSelector)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 188.4002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(564, 345)
        Me.TablePanel2.TabIndex = 1
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.TablePanel1)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 405)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(564, 75)
        Me.StackPanel1.TabIndex = 0
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.33!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.34!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 51.33!)})
        Me.TablePanel1.Controls.Add(Me.StackPanel2)
        Me.TablePanel1.Controls.Add(Me.cbtExportLogExtract)
        Me.TablePanel1.Controls.Add(Me.cbtExportEventsList)
        Me.TablePanel1.Controls.Add(Me.cbtExportMRVLogTable)
        Me.TablePanel1.Controls.Add(Me.cbtPreviewLogExtract)
        Me.TablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(558, 69)
        Me.TablePanel1.TabIndex = 2
        '
        'StackPanel2
        '
        Me.TablePanel1.SetColumn(Me.StackPanel2, 2)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtShowReport)
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(298, 35)
        Me.StackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.TablePanel1.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(260, 34)
        Me.StackPanel2.TabIndex = 7
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.MRV_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(521, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'dtpFinalDate
        '
        Me.dtpFinalDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpFinalDate.Location = New System.Drawing.Point(124, 30)
        Me.dtpFinalDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFinalDate.Name = "dtpFinalDate"
        Me.dtpFinalDate.Properties.AdvancedModeOptions.Label = "Final date"
        Me.dtpFinalDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFinalDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFinalDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFinalDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFinalDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpFinalDate.Size = New System.Drawing.Size(112, 40)
        Me.dtpFinalDate.TabIndex = 1
        '
        'dtpInitialDate
        '
        Me.dtpInitialDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpInitialDate.Location = New System.Drawing.Point(6, 30)
        Me.dtpInitialDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpInitialDate.Name = "dtpInitialDate"
        Me.dtpInitialDate.Properties.AdvancedModeOptions.Label = "Initial date"
        Me.dtpInitialDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpInitialDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpInitialDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpInitialDate.Size = New System.Drawing.Size(112, 40)
        Me.dtpInitialDate.TabIndex = 0
        '
        'cmbEmission
        '
        Me.cmbEmission.EditValue = "Commercial voyages"
        Me.cmbEmission.Enabled = False
        Me.cmbEmission.Location = New System.Drawing.Point(243, 30)
        Me.cmbEmission.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEmission.Name = "cmbEmission"
        Me.cmbEmission.Properties.AdvancedModeOptions.Label = "Emission for"
        Me.cmbEmission.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbEmission.Properties.DropDownRows = 8
        Me.cmbEmission.Properties.Items.AddRange(New Object() {"Commercial voyages", "Noncommercial voyages"})
        Me.cmbEmission.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbEmission.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbEmission.Size = New System.Drawing.Size(304, 40)
        Me.cmbEmission.TabIndex = 2
        '
        'cmbCargoType
        '
        Me.cmbCargoType.EditValue = "Cargo carried"
        Me.cmbCargoType.Location = New System.Drawing.Point(357, 32)
        Me.cmbCargoType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCargoType.Name = "cmbCargoType"
        Me.cmbCargoType.Properties.AdvancedModeOptions.Label = "Cargo type"
        Me.cmbCargoType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCargoType.Properties.DropDownRows = 8
        Me.cmbCargoType.Properties.Items.AddRange(New Object() {"Cargo carried", "DWT carried"})
        Me.cmbCargoType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCargoType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbCargoType.Size = New System.Drawing.Size(190, 40)
        Me.cmbCargoType.TabIndex = 1
        '
        'chkEncloseMonitoringData
        '
        Me.chkEncloseMonitoringData.Enabled = False
        Me.chkEncloseMonitoringData.Location = New System.Drawing.Point(375, 89)
        Me.chkEncloseMonitoringData.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseMonitoringData.Name = "chkEncloseMonitoringData"
        Me.chkEncloseMonitoringData.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseMonitoringData.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseMonitoringData.Properties.Caption = "Enclose monitoring data"
        Me.chkEncloseMonitoringData.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseMonitoringData.Size = New System.Drawing.Size(172, 24)
        Me.chkEncloseMonitoringData.TabIndex = 3
        '
        'cmbVesselType
        '
        Me.cmbVesselType.EditValue = ""
        Me.cmbVesselType.Location = New System.Drawing.Point(6, 32)
        Me.cmbVesselType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVesselType.Name = "cmbVesselType"
        Me.cmbVesselType.Properties.AdvancedModeOptions.Label = "Vessel type"
        Me.cmbVesselType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbVesselType.Properties.DropDownRows = 8
        Me.cmbVesselType.Properties.Items.AddRange(New Object() {"Multipurpose ship", "Ro-pax ship", "General cargo ship"})
        Me.cmbVesselType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbVesselType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbVesselType.Size = New System.Drawing.Size(343, 40)
        Me.cmbVesselType.TabIndex = 0
        '
        'txtmemHeader
        '
        Me.txtmemHeader.Location = New System.Drawing.Point(99, 90)
        Me.txtmemHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmemHeader.Name = "txtmemHeader"
        Me.txtmemHeader.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtmemHeader.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.txtmemHeader.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmemHeader.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtmemHeader.Size = New System.Drawing.Size(250, 22)
        Me.txtmemHeader.TabIndex = 4
        '
        'txtmemRemarks
        '
        Me.txtmemRemarks.Location = New System.Drawing.Point(99, 120)
        Me.txtmemRemarks.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmemRemarks.Name = "txtmemRemarks"
        Me.txtmemRemarks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtmemRemarks.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.txtmemRemarks.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmemRemarks.Size = New System.Drawing.Size(250, 22)
        Me.txtmemRemarks.TabIndex = 5
        '
        'chkEncloseWeatherFactor
        '
        Me.chkEncloseWeatherFactor.Enabled = False
        Me.chkEncloseWeatherFactor.Location = New System.Drawing.Point(350, 119)
        Me.chkEncloseWeatherFactor.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseWeatherFactor.Name = "chkEncloseWeatherFactor"
        Me.chkEncloseWeatherFactor.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseWeatherFactor.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseWeatherFactor.Properties.Caption = "Enclose weather factor"
        Me.chkEncloseWeatherFactor.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseWeatherFactor.Size = New System.Drawing.Size(197, 24)
        Me.chkEncloseWeatherFactor.TabIndex = 2
        '
        'dlgMRVReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 480)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMRVReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MRV emission report wizard"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.gboxDateSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateSelector.ResumeLayout(False)
        CType(Me.gboxAdditionalSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdditionalSelector.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmission.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCargoType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseMonitoringData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVesselType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmemHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmemRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseWeatherFactor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
