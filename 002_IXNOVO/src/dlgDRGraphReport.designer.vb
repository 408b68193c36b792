Partial Class dlgDRGraphReport
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDRGraphReport))
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowGraphReport = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxDateTimeSelector = New DevExpress.XtraEditors.GroupControl()
        Me.dtpFinalDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbtLastQuarter = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpInitialDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbtLastMonth = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLastWeek = New DevExpress.XtraEditors.SimpleButton()
        Me.panVoyages = New DevExpress.XtraEditors.PanelControl()
        Me.chkVoyagesOnly = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbSubrangeFrom = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSubrangeTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDateSubrange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtResetDateTime = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxElementSelector = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbOperationsFO = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbOperationsC = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.gboxGroupingSelector = New DevExpress.XtraEditors.GroupControl()
        Me.cmbGroupingResults = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbMasterName = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.radgroupDataSource = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbCargos = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbOils = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbFuels = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbPorts = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.gboxAdditionalCriteriaSelector = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.chkRegressionLine = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmemHeader = New DevExpress.XtraEditors.MemoExEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGraphType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.imlGraphs32 = New System.Windows.Forms.ImageList(Me.components)
        Me.imlGraphs = New System.Windows.Forms.ImageList(Me.components)
        Me.txtmemComments = New DevExpress.XtraEditors.MemoExEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.chkStandardRoundtripsOnly = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEncloseDistance = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFuelSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEncloseWeatherFactor = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNormalizeFuelsConsumption = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbResultsCompare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.cbtLastYear = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDateTimeSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateTimeSelector.SuspendLayout()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panVoyages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVoyages.SuspendLayout()
        CType(Me.chkVoyagesOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSubrangeFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSubrangeTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDateSubrange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxElementSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxElementSelector.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cmbOperationsFO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOperationsC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGroupingSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGroupingSelector.SuspendLayout()
        CType(Me.cmbGroupingResults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMasterName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.radgroupDataSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCargos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOils.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFuels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPorts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAdditionalCriteriaSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdditionalCriteriaSelector.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.chkRegressionLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmemHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGraphType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmemComments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.chkStandardRoundtripsOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseDistance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFuelSummary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseWeatherFactor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNormalizeFuelsConsumption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbResultsCompare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(567, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtShowGraphReport
        '
        Me.cbtShowGraphReport.Location = New System.Drawing.Point(473, 8)
        Me.cbtShowGraphReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowGraphReport.Name = "cbtShowGraphReport"
        Me.cbtShowGraphReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtShowGraphReport.TabIndex = 0
        Me.cbtShowGraphReport.Text = "Show graph"
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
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
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(663, 56)
        Me.panHeader.TabIndex = 39
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.panCaptions.Size = New System.Drawing.Size(570, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(562, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select range of date and time of table raport with graph"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(562, 18)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "Table reports with graphs"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Bass3D_32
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
        Me.btnHelp.Location = New System.Drawing.Point(626, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxDateTimeSelector
        '
        Me.TablePanel1.SetColumn(Me.gboxDateTimeSelector, 0)
        Me.gboxDateTimeSelector.Controls.Add(Me.cbtLastYear)
        Me.gboxDateTimeSelector.Controls.Add(Me.dtpFinalDate)
        Me.gboxDateTimeSelector.Controls.Add(Me.cbtLastQuarter)
        Me.gboxDateTimeSelector.Controls.Add(Me.dtpInitialDate)
        Me.gboxDateTimeSelector.Controls.Add(Me.cbtLastMonth)
        Me.gboxDateTimeSelector.Controls.Add(Me.cbtLastWeek)
        Me.gboxDateTimeSelector.Controls.Add(Me.panVoyages)
        Me.gboxDateTimeSelector.Controls.Add(Me.cmbDateSubrange)
        Me.gboxDateTimeSelector.Controls.Add(Me.cbtResetDateTime)
        Me.gboxDateTimeSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDateTimeSelector.Location = New System.Drawing.Point(4, 4)
        Me.gboxDateTimeSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDateTimeSelector.Name = "gboxDateTimeSelector"
        Me.TablePanel1.SetRow(Me.gboxDateTimeSelector, 0)
        Me.gboxDateTimeSelector.Size = New System.Drawing.Size(655, 182)
        Me.gboxDateTimeSelector.TabIndex = 0
        Me.gboxDateTimeSelector.Text = "Date, time range"
        '
        'dtpFinalDate
        '
        Me.dtpFinalDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpFinalDate.Location = New System.Drawing.Point(121, 31)
        Me.dtpFinalDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFinalDate.Name = "dtpFinalDate"
        Me.dtpFinalDate.Properties.AdvancedModeOptions.Label = "Final date"
        Me.dtpFinalDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpFinalDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFinalDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFinalDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpFinalDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFinalDate.Size = New System.Drawing.Size(108, 40)
        Me.dtpFinalDate.TabIndex = 1
        '
        'cbtLastQuarter
        '
        Me.cbtLastQuarter.Location = New System.Drawing.Point(11, 112)
        Me.cbtLastQuarter.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastQuarter.Name = "cbtLastQuarter"
        Me.cbtLastQuarter.Size = New System.Drawing.Size(108, 28)
        Me.cbtLastQuarter.TabIndex = 4
        Me.cbtLastQuarter.Text = "Last quarter"
        '
        'dtpInitialDate
        '
        Me.dtpInitialDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpInitialDate.Location = New System.Drawing.Point(11, 31)
        Me.dtpInitialDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpInitialDate.Name = "dtpInitialDate"
        Me.dtpInitialDate.Properties.AdvancedModeOptions.Label = "Initial date"
        Me.dtpInitialDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpInitialDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpInitialDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpInitialDate.Size = New System.Drawing.Size(108, 40)
        Me.dtpInitialDate.TabIndex = 0
        '
        'cbtLastMonth
        '
        Me.cbtLastMonth.Location = New System.Drawing.Point(121, 77)
        Me.cbtLastMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastMonth.Name = "cbtLastMonth"
        Me.cbtLastMonth.Size = New System.Drawing.Size(108, 28)
        Me.cbtLastMonth.TabIndex = 3
        Me.cbtLastMonth.Text = "Last month"
        '
        'cbtLastWeek
        '
        Me.cbtLastWeek.Location = New System.Drawing.Point(11, 77)
        Me.cbtLastWeek.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastWeek.Name = "cbtLastWeek"
        Me.cbtLastWeek.Size = New System.Drawing.Size(108, 28)
        Me.cbtLastWeek.TabIndex = 2
        Me.cbtLastWeek.Text = "Last week"
        '
        'panVoyages
        '
        Me.panVoyages.Controls.Add(Me.chkVoyagesOnly)
        Me.panVoyages.Controls.Add(Me.cmbSubrangeFrom)
        Me.panVoyages.Controls.Add(Me.cmbSubrangeTo)
        Me.panVoyages.Location = New System.Drawing.Point(292, 76)
        Me.panVoyages.Margin = New System.Windows.Forms.Padding(4)
        Me.panVoyages.Name = "panVoyages"
        Me.panVoyages.Size = New System.Drawing.Size(352, 79)
        Me.panVoyages.TabIndex = 8
        '
        'chkVoyagesOnly
        '
        Me.chkVoyagesOnly.Enabled = False
        Me.chkVoyagesOnly.Location = New System.Drawing.Point(101, 48)
        Me.chkVoyagesOnly.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoyagesOnly.Name = "chkVoyagesOnly"
        Me.chkVoyagesOnly.Properties.Appearance.Options.UseTextOptions = True
        Me.chkVoyagesOnly.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkVoyagesOnly.Properties.Caption = "Voyages only (exclude -none-, empty)"
        Me.chkVoyagesOnly.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkVoyagesOnly.Size = New System.Drawing.Size(245, 24)
        Me.chkVoyagesOnly.TabIndex = 2
        Me.ttInfo.SetToolTip(Me.chkVoyagesOnly, "For selected voyages numbers scope - excludes daily reports without voyage number" &
        "s eg. out of service, shipyard etc.")
        '
        'cmbSubrangeFrom
        '
        Me.cmbSubrangeFrom.Enabled = False
        Me.cmbSubrangeFrom.Location = New System.Drawing.Point(6, 4)
        Me.cmbSubrangeFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSubrangeFrom.Name = "cmbSubrangeFrom"
        Me.cmbSubrangeFrom.Properties.AdvancedModeOptions.Label = "From"
        Me.cmbSubrangeFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSubrangeFrom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSubrangeFrom.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbSubrangeFrom.Size = New System.Drawing.Size(166, 40)
        Me.cmbSubrangeFrom.TabIndex = 0
        '
        'cmbSubrangeTo
        '
        Me.cmbSubrangeTo.Enabled = False
        Me.cmbSubrangeTo.Location = New System.Drawing.Point(180, 4)
        Me.cmbSubrangeTo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSubrangeTo.Name = "cmbSubrangeTo"
        Me.cmbSubrangeTo.Properties.AdvancedModeOptions.Label = "To"
        Me.cmbSubrangeTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSubrangeTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSubrangeTo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbSubrangeTo.Size = New System.Drawing.Size(166, 40)
        Me.cmbSubrangeTo.TabIndex = 1
        '
        'cmbDateSubrange
        '
        Me.cmbDateSubrange.EditValue = "-none-"
        Me.cmbDateSubrange.Location = New System.Drawing.Point(298, 31)
        Me.cmbDateSubrange.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDateSubrange.Name = "cmbDateSubrange"
        Me.cmbDateSubrange.Properties.AdvancedModeOptions.Label = "Subrange"
        Me.cmbDateSubrange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDateSubrange.Properties.DropDownRows = 8
        Me.cmbDateSubrange.Properties.Items.AddRange(New Object() {"-none-", "Months", "Years", "Owner voyage numbers", "Charterer voyage numbers"})
        Me.cmbDateSubrange.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbDateSubrange.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbDateSubrange.Size = New System.Drawing.Size(341, 40)
        Me.cmbDateSubrange.TabIndex = 7
        '
        'cbtResetDateTime
        '
        Me.cbtResetDateTime.Location = New System.Drawing.Point(11, 148)
        Me.cbtResetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDateTime.Name = "cbtResetDateTime"
        Me.cbtResetDateTime.Size = New System.Drawing.Size(218, 28)
        Me.cbtResetDateTime.TabIndex = 6
        Me.cbtResetDateTime.Text = "Reset to max. ranges"
        '
        'gboxElementSelector
        '
        Me.TablePanel2.SetColumn(Me.gboxElementSelector, 0)
        Me.gboxElementSelector.Controls.Add(Me.PanelControl2)
        Me.gboxElementSelector.Controls.Add(Me.gboxGroupingSelector)
        Me.gboxElementSelector.Controls.Add(Me.PanelControl1)
        Me.gboxElementSelector.Controls.Add(Me.cmbPorts)
        Me.gboxElementSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxElementSelector.Location = New System.Drawing.Point(4, 4)
        Me.gboxElementSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxElementSelector.Name = "gboxElementSelector"
        Me.TablePanel2.SetRow(Me.gboxElementSelector, 0)
        Me.gboxElementSelector.Size = New System.Drawing.Size(323, 415)
        Me.gboxElementSelector.TabIndex = 1
        Me.gboxElementSelector.Text = "Data source (Y - axis)"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmbOperationsFO)
        Me.PanelControl2.Controls.Add(Me.cmbOperationsC)
        Me.PanelControl2.Location = New System.Drawing.Point(6, 179)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(311, 59)
        Me.PanelControl2.TabIndex = 1
        '
        'cmbOperationsFO
        '
        Me.cmbOperationsFO.EditValue = ""
        Me.cmbOperationsFO.Enabled = False
        Me.cmbOperationsFO.Location = New System.Drawing.Point(4, 6)
        Me.cmbOperationsFO.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOperationsFO.Name = "cmbOperationsFO"
        Me.cmbOperationsFO.Properties.AdvancedModeOptions.Label = "Fuels, oils operations"
        Me.cmbOperationsFO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOperationsFO.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Consumption", "Consumption"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Delivery", "Delivery")})
        Me.cmbOperationsFO.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbOperationsFO.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbOperationsFO.Size = New System.Drawing.Size(148, 40)
        Me.cmbOperationsFO.TabIndex = 0
        '
        'cmbOperationsC
        '
        Me.cmbOperationsC.EditValue = ""
        Me.cmbOperationsC.Enabled = False
        Me.cmbOperationsC.Location = New System.Drawing.Point(155, 6)
        Me.cmbOperationsC.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOperationsC.Name = "cmbOperationsC"
        Me.cmbOperationsC.Properties.AdvancedModeOptions.Label = "Cargoes operations"
        Me.cmbOperationsC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOperationsC.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Discharging", "Discharging"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Loading", "Loading")})
        Me.cmbOperationsC.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbOperationsC.Size = New System.Drawing.Size(148, 40)
        Me.cmbOperationsC.TabIndex = 1
        '
        'gboxGroupingSelector
        '
        Me.gboxGroupingSelector.Controls.Add(Me.cmbGroupingResults)
        Me.gboxGroupingSelector.Controls.Add(Me.cmbMasterName)
        Me.gboxGroupingSelector.Location = New System.Drawing.Point(6, 289)
        Me.gboxGroupingSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGroupingSelector.Name = "gboxGroupingSelector"
        Me.gboxGroupingSelector.Size = New System.Drawing.Size(309, 122)
        Me.gboxGroupingSelector.TabIndex = 3
        Me.gboxGroupingSelector.Text = "Results grouping (X - axis)"
        '
        'cmbGroupingResults
        '
        Me.cmbGroupingResults.EditValue = "-none-"
        Me.cmbGroupingResults.Location = New System.Drawing.Point(6, 32)
        Me.cmbGroupingResults.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbGroupingResults.Name = "cmbGroupingResults"
        Me.cmbGroupingResults.Properties.AdvancedModeOptions.Label = "Grouping mode"
        Me.cmbGroupingResults.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGroupingResults.Properties.DropDownRows = 8
        Me.cmbGroupingResults.Properties.Items.AddRange(New Object() {"-none-", "Daily", "Monthly", "Quarterly", "Yearly", "By owner voyage number", "By charterer voyage number", "By master"})
        Me.cmbGroupingResults.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbGroupingResults.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbGroupingResults.Size = New System.Drawing.Size(297, 40)
        Me.cmbGroupingResults.TabIndex = 0
        '
        'cmbMasterName
        '
        Me.cmbMasterName.Enabled = False
        Me.cmbMasterName.Location = New System.Drawing.Point(6, 76)
        Me.cmbMasterName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMasterName.Name = "cmbMasterName"
        Me.cmbMasterName.Properties.AdvancedModeOptions.Label = "Master name"
        Me.cmbMasterName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMasterName.Properties.DropDownRows = 8
        Me.cmbMasterName.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbMasterName.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbMasterName.Properties.PopupSizeable = False
        Me.cmbMasterName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbMasterName.Size = New System.Drawing.Size(297, 40)
        Me.cmbMasterName.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.radgroupDataSource)
        Me.PanelControl1.Controls.Add(Me.cmbCargos)
        Me.PanelControl1.Controls.Add(Me.cmbOils)
        Me.PanelControl1.Controls.Add(Me.cmbFuels)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 30)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(311, 141)
        Me.PanelControl1.TabIndex = 0
        '
        'radgroupDataSource
        '
        Me.radgroupDataSource.Location = New System.Drawing.Point(5, 5)
        Me.radgroupDataSource.Name = "radgroupDataSource"
        Me.radgroupDataSource.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupDataSource.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.radgroupDataSource.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.radgroupDataSource.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Fuels", True, Nothing, "radFuels"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Oils", True, Nothing, "radOils"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Cargoes", True, Nothing, "radCargoes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "EEOI", True, Nothing, "radEEOI")})
        Me.radgroupDataSource.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupDataSource.Size = New System.Drawing.Size(90, 132)
        Me.radgroupDataSource.TabIndex = 0
        '
        'cmbCargos
        '
        Me.cmbCargos.EditValue = ""
        Me.cmbCargos.Enabled = False
        Me.cmbCargos.Location = New System.Drawing.Point(107, 95)
        Me.cmbCargos.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCargos.Name = "cmbCargos"
        Me.cmbCargos.Properties.AdvancedModeOptions.Label = "Cargoes"
        Me.cmbCargos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCargos.Properties.DropDownRows = 8
        Me.cmbCargos.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbCargos.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbCargos.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbCargos.Size = New System.Drawing.Size(196, 40)
        Me.cmbCargos.TabIndex = 3
        '
        'cmbOils
        '
        Me.cmbOils.EditValue = ""
        Me.cmbOils.Enabled = False
        Me.cmbOils.Location = New System.Drawing.Point(108, 49)
        Me.cmbOils.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOils.Name = "cmbOils"
        Me.cmbOils.Properties.AdvancedModeOptions.Label = "Oils"
        Me.cmbOils.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOils.Properties.DropDownRows = 8
        Me.cmbOils.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbOils.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbOils.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbOils.Size = New System.Drawing.Size(196, 40)
        Me.cmbOils.TabIndex = 2
        '
        'cmbFuels
        '
        Me.cmbFuels.EditValue = ""
        Me.cmbFuels.Enabled = False
        Me.cmbFuels.Location = New System.Drawing.Point(108, 5)
        Me.cmbFuels.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFuels.Name = "cmbFuels"
        Me.cmbFuels.Properties.AdvancedModeOptions.Label = "Fuels"
        Me.cmbFuels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFuels.Properties.DropDownRows = 8
        Me.cmbFuels.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbFuels.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbFuels.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbFuels.Size = New System.Drawing.Size(196, 40)
        Me.cmbFuels.TabIndex = 1
        '
        'cmbPorts
        '
        Me.cmbPorts.EditValue = ""
        Me.cmbPorts.Enabled = False
        Me.cmbPorts.Location = New System.Drawing.Point(11, 241)
        Me.cmbPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPorts.Name = "cmbPorts"
        Me.cmbPorts.Properties.AdvancedModeOptions.Label = "Ports"
        Me.cmbPorts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPorts.Properties.DropDownRows = 8
        Me.cmbPorts.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbPorts.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbPorts.Properties.PopupSizeable = False
        Me.cmbPorts.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbPorts.Size = New System.Drawing.Size(298, 40)
        Me.cmbPorts.TabIndex = 2
        '
        'gboxAdditionalCriteriaSelector
        '
        Me.TablePanel2.SetColumn(Me.gboxAdditionalCriteriaSelector, 1)
        Me.gboxAdditionalCriteriaSelector.Controls.Add(Me.PanelControl5)
        Me.gboxAdditionalCriteriaSelector.Controls.Add(Me.PanelControl4)
        Me.gboxAdditionalCriteriaSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAdditionalCriteriaSelector.Location = New System.Drawing.Point(335, 4)
        Me.gboxAdditionalCriteriaSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAdditionalCriteriaSelector.Name = "gboxAdditionalCriteriaSelector"
        Me.TablePanel2.SetRow(Me.gboxAdditionalCriteriaSelector, 0)
        Me.gboxAdditionalCriteriaSelector.Size = New System.Drawing.Size(324, 415)
        Me.gboxAdditionalCriteriaSelector.TabIndex = 2
        Me.gboxAdditionalCriteriaSelector.Text = "Additional settings"
        '
        'PanelControl5
        '
        Me.PanelControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl5.Controls.Add(Me.chkRegressionLine)
        Me.PanelControl5.Controls.Add(Me.LabelControl5)
        Me.PanelControl5.Controls.Add(Me.txtmemHeader)
        Me.PanelControl5.Controls.Add(Me.LabelControl4)
        Me.PanelControl5.Controls.Add(Me.cmbGraphType)
        Me.PanelControl5.Controls.Add(Me.txtmemComments)
        Me.PanelControl5.Location = New System.Drawing.Point(6, 241)
        Me.PanelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(310, 170)
        Me.PanelControl5.TabIndex = 0
        '
        'chkRegressionLine
        '
        Me.chkRegressionLine.Enabled = False
        Me.chkRegressionLine.Location = New System.Drawing.Point(94, 54)
        Me.chkRegressionLine.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRegressionLine.Name = "chkRegressionLine"
        Me.chkRegressionLine.Properties.Appearance.Options.UseTextOptions = True
        Me.chkRegressionLine.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkRegressionLine.Properties.Caption = "Regression line"
        Me.chkRegressionLine.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkRegressionLine.Size = New System.Drawing.Size(210, 24)
        Me.chkRegressionLine.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(6, 85)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl5.TabIndex = 22
        Me.LabelControl5.Text = "Header:"
        '
        'txtmemHeader
        '
        Me.txtmemHeader.Location = New System.Drawing.Point(91, 82)
        Me.txtmemHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmemHeader.Name = "txtmemHeader"
        Me.txtmemHeader.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtmemHeader.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.txtmemHeader.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmemHeader.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtmemHeader.Size = New System.Drawing.Size(210, 22)
        Me.txtmemHeader.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(6, 114)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "Comments:"
        '
        'cmbGraphType
        '
        Me.cmbGraphType.EditValue = "Bars"
        Me.cmbGraphType.Location = New System.Drawing.Point(6, 6)
        Me.cmbGraphType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbGraphType.Name = "cmbGraphType"
        Me.cmbGraphType.Properties.AdvancedModeOptions.Label = "Graph type"
        Me.cmbGraphType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGraphType.Properties.ImmediatePopup = True
        Me.cmbGraphType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bars", "Bars", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bars stacked", "Bars stacked", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bars 3D", "Bars 3D", 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bars 3D stacked", "Bars 3D stacked", 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Lines", "Lines", 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Lines stacked", "Lines stacked", 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Pies", "Pies", 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Pies 3D", "Pies 3D", 7)})
        Me.cmbGraphType.Properties.LargeImages = Me.imlGraphs32
        Me.cmbGraphType.Properties.SmallImages = Me.imlGraphs
        Me.cmbGraphType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbGraphType.Size = New System.Drawing.Size(298, 40)
        Me.cmbGraphType.TabIndex = 0
        '
        'imlGraphs32
        '
        Me.imlGraphs32.ImageStream = CType(resources.GetObject("imlGraphs32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGraphs32.TransparentColor = System.Drawing.Color.Transparent
        Me.imlGraphs32.Images.SetKeyName(0, "Gra_Bars_32.ico")
        Me.imlGraphs32.Images.SetKeyName(1, "Gra_BarsSta_32.ico")
        Me.imlGraphs32.Images.SetKeyName(2, "Gra_Bars3D_32.ico")
        Me.imlGraphs32.Images.SetKeyName(3, "Gra_Bars3DSta_32.ico")
        Me.imlGraphs32.Images.SetKeyName(4, "Gra_Lines_32.ico")
        Me.imlGraphs32.Images.SetKeyName(5, "Gra_LinesSta_32.ico")
        Me.imlGraphs32.Images.SetKeyName(6, "Gra_Pies_32.ico")
        Me.imlGraphs32.Images.SetKeyName(7, "Gra_Pies3D_32.ico")
        '
        'imlGraphs
        '
        Me.imlGraphs.ImageStream = CType(resources.GetObject("imlGraphs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGraphs.TransparentColor = System.Drawing.Color.Transparent
        Me.imlGraphs.Images.SetKeyName(0, "Gra_Bars_32.ico")
        Me.imlGraphs.Images.SetKeyName(1, "Gra_BarsSta_32.ico")
        Me.imlGraphs.Images.SetKeyName(2, "Gra_Bars3D_32.ico")
        Me.imlGraphs.Images.SetKeyName(3, "Gra_Bars3DSta_32.ico")
        Me.imlGraphs.Images.SetKeyName(4, "Gra_Lines_32.ico")
        Me.imlGraphs.Images.SetKeyName(5, "Gra_LinesSta_32.ico")
        Me.imlGraphs.Images.SetKeyName(6, "Gra_Pies_32.ico")
        Me.imlGraphs.Images.SetKeyName(7, "Gra_Pies3D_32.ico")
        '
        'txtmemComments
        '
        Me.txtmemComments.Location = New System.Drawing.Point(91, 111)
        Me.txtmemComments.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmemComments.Name = "txtmemComments"
        Me.txtmemComments.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtmemComments.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.txtmemComments.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtmemComments.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtmemComments.Size = New System.Drawing.Size(210, 22)
        Me.txtmemComments.TabIndex = 3
        '
        'PanelControl4
        '
        Me.PanelControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl4.Controls.Add(Me.chkStandardRoundtripsOnly)
        Me.PanelControl4.Controls.Add(Me.chkEncloseDistance)
        Me.PanelControl4.Controls.Add(Me.chkFuelSummary)
        Me.PanelControl4.Controls.Add(Me.chkEncloseWeatherFactor)
        Me.PanelControl4.Controls.Add(Me.chkNormalizeFuelsConsumption)
        Me.PanelControl4.Controls.Add(Me.cmbResultsCompare)
        Me.PanelControl4.Location = New System.Drawing.Point(6, 30)
        Me.PanelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(310, 208)
        Me.PanelControl4.TabIndex = 0
        '
        'chkStandardRoundtripsOnly
        '
        Me.chkStandardRoundtripsOnly.Enabled = False
        Me.chkStandardRoundtripsOnly.Location = New System.Drawing.Point(3, 127)
        Me.chkStandardRoundtripsOnly.Margin = New System.Windows.Forms.Padding(4)
        Me.chkStandardRoundtripsOnly.Name = "chkStandardRoundtripsOnly"
        Me.chkStandardRoundtripsOnly.Properties.Appearance.Options.UseTextOptions = True
        Me.chkStandardRoundtripsOnly.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkStandardRoundtripsOnly.Properties.Caption = "Standard roundtrips only"
        Me.chkStandardRoundtripsOnly.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkStandardRoundtripsOnly.Size = New System.Drawing.Size(301, 24)
        Me.chkStandardRoundtripsOnly.TabIndex = 4
        '
        'chkEncloseDistance
        '
        Me.chkEncloseDistance.Enabled = False
        Me.chkEncloseDistance.Location = New System.Drawing.Point(3, 96)
        Me.chkEncloseDistance.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseDistance.Name = "chkEncloseDistance"
        Me.chkEncloseDistance.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseDistance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseDistance.Properties.Caption = "Enclose distance for fuels operations"
        Me.chkEncloseDistance.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseDistance.Size = New System.Drawing.Size(301, 24)
        Me.chkEncloseDistance.TabIndex = 3
        '
        'chkFuelSummary
        '
        Me.chkFuelSummary.Enabled = False
        Me.chkFuelSummary.Location = New System.Drawing.Point(4, 37)
        Me.chkFuelSummary.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFuelSummary.Name = "chkFuelSummary"
        Me.chkFuelSummary.Properties.Appearance.Options.UseTextOptions = True
        Me.chkFuelSummary.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkFuelSummary.Properties.Caption = "Summary fuels for operations"
        Me.chkFuelSummary.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkFuelSummary.Size = New System.Drawing.Size(301, 24)
        Me.chkFuelSummary.TabIndex = 1
        '
        'chkEncloseWeatherFactor
        '
        Me.chkEncloseWeatherFactor.Enabled = False
        Me.chkEncloseWeatherFactor.Location = New System.Drawing.Point(4, 65)
        Me.chkEncloseWeatherFactor.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseWeatherFactor.Name = "chkEncloseWeatherFactor"
        Me.chkEncloseWeatherFactor.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseWeatherFactor.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseWeatherFactor.Properties.Caption = "Enclose weather factor"
        Me.chkEncloseWeatherFactor.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseWeatherFactor.Size = New System.Drawing.Size(301, 24)
        Me.chkEncloseWeatherFactor.TabIndex = 2
        '
        'chkNormalizeFuelsConsumption
        '
        Me.chkNormalizeFuelsConsumption.Enabled = False
        Me.chkNormalizeFuelsConsumption.Location = New System.Drawing.Point(4, 6)
        Me.chkNormalizeFuelsConsumption.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNormalizeFuelsConsumption.Name = "chkNormalizeFuelsConsumption"
        Me.chkNormalizeFuelsConsumption.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNormalizeFuelsConsumption.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkNormalizeFuelsConsumption.Properties.Caption = "Normalize fuels consumption by distance gone"
        Me.chkNormalizeFuelsConsumption.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkNormalizeFuelsConsumption.Size = New System.Drawing.Size(301, 24)
        Me.chkNormalizeFuelsConsumption.TabIndex = 0
        Me.ttInfo.SetToolTip(Me.chkNormalizeFuelsConsumption, "Averages fuel consumptions using the same distance")
        '
        'cmbResultsCompare
        '
        Me.cmbResultsCompare.EditValue = "-none-"
        Me.cmbResultsCompare.Enabled = False
        Me.cmbResultsCompare.Location = New System.Drawing.Point(6, 159)
        Me.cmbResultsCompare.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbResultsCompare.Name = "cmbResultsCompare"
        Me.cmbResultsCompare.Properties.AdvancedModeOptions.Label = "Results compare"
        Me.cmbResultsCompare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbResultsCompare.Properties.Items.AddRange(New Object() {"-none-", "Month to Month", "Quarter to Quarter", "Year to Year"})
        Me.cmbResultsCompare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbResultsCompare.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.cmbResultsCompare.Size = New System.Drawing.Size(298, 40)
        Me.cmbResultsCompare.TabIndex = 5
        Me.ttInfo.SetToolTip(Me.cmbResultsCompare, "Compare results for the same months or quarters or years.")
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(669, 729)
        Me.tabpanBase.TabIndex = 40
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.8!)})
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.gboxDateTimeSelector)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 63)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 190.0004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(663, 613)
        Me.TablePanel1.TabIndex = 41
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.96!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.04!)})
        Me.TablePanel2.Controls.Add(Me.gboxElementSelector)
        Me.TablePanel2.Controls.Add(Me.gboxAdditionalCriteriaSelector)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 190)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(663, 423)
        Me.TablePanel2.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtShowGraphReport)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 682)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(663, 44)
        Me.StackPanel1.TabIndex = 40
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'cbtLastYear
        '
        Me.cbtLastYear.Location = New System.Drawing.Point(121, 112)
        Me.cbtLastYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastYear.Name = "cbtLastYear"
        Me.cbtLastYear.Size = New System.Drawing.Size(108, 28)
        Me.cbtLastYear.TabIndex = 5
        Me.cbtLastYear.Text = "Last year"
        '
        'dlgDRGraphReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 729)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDRGraphReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Graph report wizard"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateTimeSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateTimeSelector.ResumeLayout(False)
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panVoyages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panVoyages.ResumeLayout(False)
        CType(Me.chkVoyagesOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSubrangeFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSubrangeTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDateSubrange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxElementSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxElementSelector.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.cmbOperationsFO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOperationsC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGroupingSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGroupingSelector.ResumeLayout(False)
        CType(Me.cmbGroupingResults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMasterName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.radgroupDataSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCargos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOils.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFuels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPorts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAdditionalCriteriaSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdditionalCriteriaSelector.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.chkRegressionLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmemHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGraphType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmemComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.chkStandardRoundtripsOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseDistance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFuelSummary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseWeatherFactor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNormalizeFuelsConsumption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbResultsCompare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
