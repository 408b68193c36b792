Partial Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgSaveOpeRep = New System.Windows.Forms.SaveFileDialog()
        Me.gboxDateTime = New DevExpress.XtraEditors.GroupControl()
        Me.dtpFinalDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpInitialDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbtResetDateTime = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxOwnerVoyageNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToOVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromOVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxChartererVoyageNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToCVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromCVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxDRNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToDRNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromDRNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxCargoOperations = New DevExpress.XtraEditors.GroupControl()
        Me.radgroupCargo = New DevExpress.XtraEditors.RadioGroup()
        Me.gboxDRPorts = New DevExpress.XtraEditors.GroupControl()
        Me.lstchkImportPorts = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.lstchkExportPorts = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lblInitialDate = New DevExpress.XtraEditors.LabelControl()
        Me.cbtShowReport = New DevExpress.XtraEditors.SimpleButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkACOwnerVoyageNo = New DevExpress.XtraEditors.CheckEdit()
        Me.chkACChartererVoyageNo = New DevExpress.XtraEditors.CheckEdit()
        Me.chkACDRNumbers = New DevExpress.XtraEditors.CheckEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateTime.SuspendLayout()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOwnerVoyageNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOwnerVoyageNumbers.SuspendLayout()
        CType(Me.cmbToOVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromOVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxChartererVoyageNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxChartererVoyageNumbers.SuspendLayout()
        CType(Me.cmbToCVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromCVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDRNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDRNumbers.SuspendLayout()
        CType(Me.cmbToDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCargoOperations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCargoOperations.SuspendLayout()
        CType(Me.radgroupCargo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDRPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDRPorts.SuspendLayout()
        CType(Me.lstchkImportPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstchkExportPorts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACDRNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(612, 56)
        Me.panHeader.TabIndex = 10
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
        Me.panCaptions.Size = New System.Drawing.Size(519, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(511, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select range of date and time of Operating Report"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(511, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Cargo operating recapitulations"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Graphic_32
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
        Me.btnHelp.Location = New System.Drawing.Point(575, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(516, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(422, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Export"
        Me.ttInfo.SetToolTip(Me.cbtOK, "Export data to Excel sheet.")
        '
        'dlgSaveOpeRep
        '
        Me.dlgSaveOpeRep.Filter = "MS Excel 97-2003 file | *.xls"
        Me.dlgSaveOpeRep.Title = "Save Engineering Report"
        '
        'gboxDateTime
        '
        Me.TablePanel1.SetColumn(Me.gboxDateTime, 0)
        Me.gboxDateTime.Controls.Add(Me.dtpFinalDate)
        Me.gboxDateTime.Controls.Add(Me.dtpInitialDate)
        Me.gboxDateTime.Controls.Add(Me.cbtResetDateTime)
        Me.gboxDateTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDateTime.Location = New System.Drawing.Point(4, 4)
        Me.gboxDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDateTime.Name = "gboxDateTime"
        Me.TablePanel1.SetRow(Me.gboxDateTime, 0)
        Me.gboxDateTime.Size = New System.Drawing.Size(610, 79)
        Me.gboxDateTime.TabIndex = 0
        Me.gboxDateTime.Text = "Date, time range"
        '
        'dtpFinalDate
        '
        Me.dtpFinalDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpFinalDate.Location = New System.Drawing.Point(119, 33)
        Me.dtpFinalDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFinalDate.Name = "dtpFinalDate"
        Me.dtpFinalDate.Properties.AdvancedModeOptions.Label = "Final date"
        Me.dtpFinalDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFinalDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpFinalDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFinalDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpFinalDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpFinalDate.Size = New System.Drawing.Size(107, 40)
        Me.dtpFinalDate.TabIndex = 1
        '
        'dtpInitialDate
        '
        Me.dtpInitialDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpInitialDate.Location = New System.Drawing.Point(6, 33)
        Me.dtpInitialDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpInitialDate.Name = "dtpInitialDate"
        Me.dtpInitialDate.Properties.AdvancedModeOptions.Label = "Initial date"
        Me.dtpInitialDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpInitialDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpInitialDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpInitialDate.Size = New System.Drawing.Size(107, 40)
        Me.dtpInitialDate.TabIndex = 0
        '
        'cbtResetDateTime
        '
        Me.cbtResetDateTime.Location = New System.Drawing.Point(233, 39)
        Me.cbtResetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDateTime.Name = "cbtResetDateTime"
        Me.cbtResetDateTime.Size = New System.Drawing.Size(160, 28)
        Me.cbtResetDateTime.TabIndex = 2
        Me.cbtResetDateTime.Text = "Reset to max. ranges"
        '
        'gboxOwnerVoyageNumbers
        '
        Me.TablePanel2.SetColumn(Me.gboxOwnerVoyageNumbers, 0)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.cmbToOVNumber)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.cmbFromOVNumber)
        Me.gboxOwnerVoyageNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOwnerVoyageNumbers.Enabled = False
        Me.gboxOwnerVoyageNumbers.Location = New System.Drawing.Point(4, 34)
        Me.gboxOwnerVoyageNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOwnerVoyageNumbers.Name = "gboxOwnerVoyageNumbers"
        Me.TablePanel2.SetRow(Me.gboxOwnerVoyageNumbers, 1)
        Me.gboxOwnerVoyageNumbers.Size = New System.Drawing.Size(304, 76)
        Me.gboxOwnerVoyageNumbers.TabIndex = 2
        Me.gboxOwnerVoyageNumbers.Text = "Owner voyage numbers"
        '
        'cmbToOVNumber
        '
        Me.cmbToOVNumber.Location = New System.Drawing.Point(155, 32)
        Me.cmbToOVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToOVNumber.Name = "cmbToOVNumber"
        Me.cmbToOVNumber.Properties.AdvancedModeOptions.Label = "To voyage number"
        Me.cmbToOVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbToOVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbToOVNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbToOVNumber.Size = New System.Drawing.Size(141, 40)
        Me.cmbToOVNumber.TabIndex = 1
        '
        'cmbFromOVNumber
        '
        Me.cmbFromOVNumber.Location = New System.Drawing.Point(6, 32)
        Me.cmbFromOVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromOVNumber.Name = "cmbFromOVNumber"
        Me.cmbFromOVNumber.Properties.AdvancedModeOptions.Label = "From voyage number"
        Me.cmbFromOVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbFromOVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFromOVNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbFromOVNumber.Size = New System.Drawing.Size(141, 40)
        Me.cmbFromOVNumber.TabIndex = 0
        '
        'gboxChartererVoyageNumbers
        '
        Me.TablePanel2.SetColumn(Me.gboxChartererVoyageNumbers, 1)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.cmbToCVNumber)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.cmbFromCVNumber)
        Me.gboxChartererVoyageNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxChartererVoyageNumbers.Enabled = False
        Me.gboxChartererVoyageNumbers.Location = New System.Drawing.Point(316, 34)
        Me.gboxChartererVoyageNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxChartererVoyageNumbers.Name = "gboxChartererVoyageNumbers"
        Me.TablePanel2.SetRow(Me.gboxChartererVoyageNumbers, 1)
        Me.gboxChartererVoyageNumbers.Size = New System.Drawing.Size(298, 76)
        Me.gboxChartererVoyageNumbers.TabIndex = 4
        Me.gboxChartererVoyageNumbers.Text = "Charterer voyage numbers"
        '
        'cmbToCVNumber
        '
        Me.cmbToCVNumber.Location = New System.Drawing.Point(153, 32)
        Me.cmbToCVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToCVNumber.Name = "cmbToCVNumber"
        Me.cmbToCVNumber.Properties.AdvancedModeOptions.Label = "To voyage number"
        Me.cmbToCVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbToCVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbToCVNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbToCVNumber.Size = New System.Drawing.Size(141, 40)
        Me.cmbToCVNumber.TabIndex = 1
        '
        'cmbFromCVNumber
        '
        Me.cmbFromCVNumber.Location = New System.Drawing.Point(6, 32)
        Me.cmbFromCVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromCVNumber.Name = "cmbFromCVNumber"
        Me.cmbFromCVNumber.Properties.AdvancedModeOptions.Label = "From voyage number"
        Me.cmbFromCVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbFromCVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFromCVNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbFromCVNumber.Size = New System.Drawing.Size(141, 40)
        Me.cmbFromCVNumber.TabIndex = 0
        '
        'gboxDRNumbers
        '
        Me.TablePanel2.SetColumn(Me.gboxDRNumbers, 0)
        Me.gboxDRNumbers.Controls.Add(Me.cmbToDRNumber)
        Me.gboxDRNumbers.Controls.Add(Me.cmbFromDRNumber)
        Me.gboxDRNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDRNumbers.Enabled = False
        Me.gboxDRNumbers.Location = New System.Drawing.Point(4, 147)
        Me.gboxDRNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDRNumbers.Name = "gboxDRNumbers"
        Me.TablePanel2.SetRow(Me.gboxDRNumbers, 3)
        Me.gboxDRNumbers.Size = New System.Drawing.Size(304, 77)
        Me.gboxDRNumbers.TabIndex = 6
        Me.gboxDRNumbers.Text = "Daily reports numbers"
        '
        'cmbToDRNumber
        '
        Me.cmbToDRNumber.Location = New System.Drawing.Point(155, 32)
        Me.cmbToDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToDRNumber.Name = "cmbToDRNumber"
        Me.cmbToDRNumber.Properties.AdvancedModeOptions.Label = "To daily report"
        Me.cmbToDRNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbToDRNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbToDRNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbToDRNumber.Size = New System.Drawing.Size(141, 40)
        Me.cmbToDRNumber.TabIndex = 1
        '
        'cmbFromDRNumber
        '
        Me.cmbFromDRNumber.Location = New System.Drawing.Point(6, 32)
        Me.cmbFromDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromDRNumber.Name = "cmbFromDRNumber"
        Me.cmbFromDRNumber.Properties.AdvancedModeOptions.Label = "From daily report"
        Me.cmbFromDRNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbFromDRNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFromDRNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbFromDRNumber.Size = New System.Drawing.Size(141, 40)
        Me.cmbFromDRNumber.TabIndex = 0
        '
        'gboxCargoOperations
        '
        Me.TablePanel2.SetColumn(Me.gboxCargoOperations, 1)
        Me.gboxCargoOperations.Controls.Add(Me.radgroupCargo)
        Me.gboxCargoOperations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCargoOperations.Location = New System.Drawing.Point(316, 147)
        Me.gboxCargoOperations.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCargoOperations.Name = "gboxCargoOperations"
        Me.TablePanel2.SetRow(Me.gboxCargoOperations, 3)
        Me.gboxCargoOperations.Size = New System.Drawing.Size(298, 77)
        Me.gboxCargoOperations.TabIndex = 7
        Me.gboxCargoOperations.Text = "Cargo operations"
        '
        'radgroupCargo
        '
        Me.radgroupCargo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radgroupCargo.Location = New System.Drawing.Point(2, 28)
        Me.radgroupCargo.Name = "radgroupCargo"
        Me.radgroupCargo.Properties.ColumnIndent = 2
        Me.radgroupCargo.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.radgroupCargo.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(False, Object), "Loaded cargo", True, Nothing, "radLoadedCargo"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(True, Object), "Discharged cargo", True, Nothing, "radDischargedCargo")})
        Me.radgroupCargo.Size = New System.Drawing.Size(294, 47)
        Me.radgroupCargo.TabIndex = 0
        '
        'gboxDRPorts
        '
        Me.TablePanel1.SetColumn(Me.gboxDRPorts, 0)
        Me.gboxDRPorts.Controls.Add(Me.lstchkImportPorts)
        Me.gboxDRPorts.Controls.Add(Me.lstchkExportPorts)
        Me.gboxDRPorts.Controls.Add(Me.LabelControl9)
        Me.gboxDRPorts.Controls.Add(Me.lblInitialDate)
        Me.gboxDRPorts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDRPorts.Location = New System.Drawing.Point(4, 319)
        Me.gboxDRPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDRPorts.Name = "gboxDRPorts"
        Me.TablePanel1.SetRow(Me.gboxDRPorts, 2)
        Me.gboxDRPorts.Size = New System.Drawing.Size(610, 191)
        Me.gboxDRPorts.TabIndex = 8
        Me.gboxDRPorts.Text = "Export, import ports"
        '
        'lstchkImportPorts
        '
        Me.lstchkImportPorts.Location = New System.Drawing.Point(312, 55)
        Me.lstchkImportPorts.Name = "lstchkImportPorts"
        Me.lstchkImportPorts.Size = New System.Drawing.Size(289, 130)
        Me.lstchkImportPorts.TabIndex = 1
        '
        'lstchkExportPorts
        '
        Me.lstchkExportPorts.Location = New System.Drawing.Point(4, 55)
        Me.lstchkExportPorts.Name = "lstchkExportPorts"
        Me.lstchkExportPorts.Size = New System.Drawing.Size(294, 130)
        Me.lstchkExportPorts.TabIndex = 0
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(312, 32)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(150, 16)
        Me.LabelControl9.TabIndex = 34
        Me.LabelControl9.Text = "Import ports:"
        '
        'lblInitialDate
        '
        Me.lblInitialDate.Appearance.Options.UseTextOptions = True
        Me.lblInitialDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblInitialDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblInitialDate.Location = New System.Drawing.Point(6, 32)
        Me.lblInitialDate.Margin = New System.Windows.Forms.Padding(4)
        Me.lblInitialDate.Name = "lblInitialDate"
        Me.lblInitialDate.Size = New System.Drawing.Size(150, 16)
        Me.lblInitialDate.TabIndex = 33
        Me.lblInitialDate.Text = "Export ports:"
        '
        'cbtShowReport
        '
        Me.cbtShowReport.Location = New System.Drawing.Point(242, 8)
        Me.cbtShowReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowReport.Name = "cbtShowReport"
        Me.cbtShowReport.Size = New System.Drawing.Size(91, 28)
        Me.cbtShowReport.TabIndex = 9
        Me.cbtShowReport.Text = "Show report"
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'chkACOwnerVoyageNo
        '
        Me.TablePanel2.SetColumn(Me.chkACOwnerVoyageNo, 0)
        Me.chkACOwnerVoyageNo.Location = New System.Drawing.Point(4, 4)
        Me.chkACOwnerVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.chkACOwnerVoyageNo.Name = "chkACOwnerVoyageNo"
        Me.chkACOwnerVoyageNo.Properties.Appearance.Options.UseTextOptions = True
        Me.chkACOwnerVoyageNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkACOwnerVoyageNo.Properties.Caption = "Additional criteria Owner voyage numbers"
        Me.TablePanel2.SetRow(Me.chkACOwnerVoyageNo, 0)
        Me.chkACOwnerVoyageNo.Size = New System.Drawing.Size(304, 24)
        Me.chkACOwnerVoyageNo.TabIndex = 1
        Me.ttInfo.SetToolTip(Me.chkACOwnerVoyageNo, "For selected voyages numbers scope - excludes daily reports without voyage number" &
        "s eg. out of service, shipyard etc.")
        '
        'chkACChartererVoyageNo
        '
        Me.TablePanel2.SetColumn(Me.chkACChartererVoyageNo, 1)
        Me.chkACChartererVoyageNo.Location = New System.Drawing.Point(316, 4)
        Me.chkACChartererVoyageNo.Margin = New System.Windows.Forms.Padding(4)
        Me.chkACChartererVoyageNo.Name = "chkACChartererVoyageNo"
        Me.chkACChartererVoyageNo.Properties.Appearance.Options.UseTextOptions = True
        Me.chkACChartererVoyageNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkACChartererVoyageNo.Properties.Caption = "Additional criteria Charterer voyage numbers"
        Me.TablePanel2.SetRow(Me.chkACChartererVoyageNo, 0)
        Me.chkACChartererVoyageNo.Size = New System.Drawing.Size(298, 24)
        Me.chkACChartererVoyageNo.TabIndex = 3
        Me.ttInfo.SetToolTip(Me.chkACChartererVoyageNo, "For selected voyages numbers scope - excludes daily reports without voyage number" &
        "s eg. out of service, shipyard etc.")
        '
        'chkACDRNumbers
        '
        Me.TablePanel2.SetColumn(Me.chkACDRNumbers, 0)
        Me.chkACDRNumbers.Location = New System.Drawing.Point(4, 118)
        Me.chkACDRNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkACDRNumbers.Name = "chkACDRNumbers"
        Me.chkACDRNumbers.Properties.Appearance.Options.UseTextOptions = True
        Me.chkACDRNumbers.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkACDRNumbers.Properties.Caption = "Additional criteria Daily report numbers"
        Me.TablePanel2.SetRow(Me.chkACDRNumbers, 2)
        Me.chkACDRNumbers.Size = New System.Drawing.Size(304, 24)
        Me.chkACDRNumbers.TabIndex = 5
        Me.ttInfo.SetToolTip(Me.chkACDRNumbers, "For selected voyages numbers scope - excludes daily reports without voyage number" &
        "s eg. out of service, shipyard etc.")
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
        Me.tabpanBase.Size = New System.Drawing.Size(618, 624)
        Me.tabpanBase.TabIndex = 11
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.TablePanel2)
        Me.TablePanel1.Controls.Add(Me.gboxDRPorts)
        Me.TablePanel1.Controls.Add(Me.gboxDateTime)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 87.19995!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 228.4001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(618, 514)
        Me.TablePanel1.TabIndex = 11
        '
        'TablePanel2
        '
        Me.TablePanel1.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.56!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.0!)})
        Me.TablePanel2.Controls.Add(Me.chkACDRNumbers)
        Me.TablePanel2.Controls.Add(Me.chkACChartererVoyageNo)
        Me.TablePanel2.Controls.Add(Me.chkACOwnerVoyageNo)
        Me.TablePanel2.Controls.Add(Me.gboxCargoOperations)
        Me.TablePanel2.Controls.Add(Me.gboxOwnerVoyageNumbers)
        Me.TablePanel2.Controls.Add(Me.gboxDRNumbers)
        Me.TablePanel2.Controls.Add(Me.gboxChartererVoyageNumbers)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 87)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel1.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 83.60004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 29.20001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(618, 228)
        Me.TablePanel2.TabIndex = 1
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtShowReport)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 577)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(612, 44)
        Me.StackPanel1.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(340, 10)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 10
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgDROperatingReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 624)
        Me.Controls.Add(Me.tabpanBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDROperatingReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Operating Report wizard"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateTime.ResumeLayout(False)
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOwnerVoyageNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOwnerVoyageNumbers.ResumeLayout(False)
        CType(Me.cmbToOVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromOVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxChartererVoyageNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxChartererVoyageNumbers.ResumeLayout(False)
        CType(Me.cmbToCVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromCVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDRNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDRNumbers.ResumeLayout(False)
        CType(Me.cmbToDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxCargoOperations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCargoOperations.ResumeLayout(False)
        CType(Me.radgroupCargo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDRPorts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDRPorts.ResumeLayout(False)
        CType(Me.lstchkImportPorts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstchkExportPorts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACDRNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
