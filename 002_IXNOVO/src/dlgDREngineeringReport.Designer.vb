Partial Class dlgDREngineeringReport
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.dlgSaveEngRep = New System.Windows.Forms.SaveFileDialog()
        Me.pbarGenerateExcel = New System.Windows.Forms.ProgressBar()
        Me.gboxDateTime = New DevExpress.XtraEditors.GroupControl()
        Me.dtpFinalDate = New DevExpress.XtraEditors.DateEdit()
        Me.cbtLastMonth = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpInitialDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtResetDateTime = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxDRNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToDRNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromDRNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxOwnerVoyageNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToOVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromOVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxChartererVoyageNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.cmbToCVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFromCVNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.chkACChartererVoyageNo = New DevExpress.XtraEditors.CheckEdit()
        Me.chkACDRNumbers = New DevExpress.XtraEditors.CheckEdit()
        Me.chkACOwnerVoyageNo = New DevExpress.XtraEditors.CheckEdit()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.lblGenerateExcel = New DevExpress.XtraEditors.LabelControl()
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
        CType(Me.gboxDRNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDRNumbers.SuspendLayout()
        CType(Me.cmbToDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromDRNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOwnerVoyageNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOwnerVoyageNumbers.SuspendLayout()
        CType(Me.cmbToOVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromOVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxChartererVoyageNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxChartererVoyageNumbers.SuspendLayout()
        CType(Me.cmbToCVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromCVNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.chkACChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACDRNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkACOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.Size = New System.Drawing.Size(505, 56)
        Me.panHeader.TabIndex = 9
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
        Me.panCaptions.Size = New System.Drawing.Size(412, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(404, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select range of date and time of Engineering Report"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(404, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Engineering Report extracts"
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
        Me.btnHelp.Location = New System.Drawing.Point(468, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'dlgSaveEngRep
        '
        Me.dlgSaveEngRep.Filter = "MS Excel 97-2003 file | *.xls"
        Me.dlgSaveEngRep.Title = "Save Engineering Report"
        '
        'pbarGenerateExcel
        '
        Me.pbarGenerateExcel.Location = New System.Drawing.Point(112, 10)
        Me.pbarGenerateExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.pbarGenerateExcel.Name = "pbarGenerateExcel"
        Me.pbarGenerateExcel.Size = New System.Drawing.Size(195, 23)
        Me.pbarGenerateExcel.Step = 1
        Me.pbarGenerateExcel.TabIndex = 29
        '
        'gboxDateTime
        '
        Me.gboxDateTime.Controls.Add(Me.dtpFinalDate)
        Me.gboxDateTime.Controls.Add(Me.cbtLastMonth)
        Me.gboxDateTime.Controls.Add(Me.dtpInitialDate)
        Me.gboxDateTime.Controls.Add(Me.LabelControl2)
        Me.gboxDateTime.Controls.Add(Me.LabelControl1)
        Me.gboxDateTime.Controls.Add(Me.cbtResetDateTime)
        Me.gboxDateTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDateTime.Location = New System.Drawing.Point(4, 4)
        Me.gboxDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDateTime.Name = "gboxDateTime"
        Me.gboxDateTime.Size = New System.Drawing.Size(497, 92)
        Me.gboxDateTime.TabIndex = 0
        Me.gboxDateTime.Text = "Date, time range"
        '
        'dtpFinalDate
        '
        Me.dtpFinalDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpFinalDate.Location = New System.Drawing.Point(169, 65)
        Me.dtpFinalDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFinalDate.Name = "dtpFinalDate"
        Me.dtpFinalDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFinalDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFinalDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFinalDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFinalDate.Size = New System.Drawing.Size(112, 22)
        Me.dtpFinalDate.TabIndex = 1
        '
        'cbtLastMonth
        '
        Me.cbtLastMonth.AutoWidthInLayoutControl = True
        Me.cbtLastMonth.Location = New System.Drawing.Point(299, 38)
        Me.cbtLastMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLastMonth.Name = "cbtLastMonth"
        Me.cbtLastMonth.Size = New System.Drawing.Size(160, 22)
        Me.cbtLastMonth.TabIndex = 2
        Me.cbtLastMonth.Text = "Last month"
        '
        'dtpInitialDate
        '
        Me.dtpInitialDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpInitialDate.Location = New System.Drawing.Point(169, 38)
        Me.dtpInitialDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpInitialDate.Name = "dtpInitialDate"
        Me.dtpInitialDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpInitialDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpInitialDate.Size = New System.Drawing.Size(112, 22)
        Me.dtpInitialDate.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(18, 68)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl2.TabIndex = 13
        Me.LabelControl2.Text = "Final date:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(18, 41)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl1.TabIndex = 12
        Me.LabelControl1.Text = "Initial date:"
        '
        'cbtResetDateTime
        '
        Me.cbtResetDateTime.AutoWidthInLayoutControl = True
        Me.cbtResetDateTime.Location = New System.Drawing.Point(299, 65)
        Me.cbtResetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDateTime.Name = "cbtResetDateTime"
        Me.cbtResetDateTime.Size = New System.Drawing.Size(160, 22)
        Me.cbtResetDateTime.TabIndex = 3
        Me.cbtResetDateTime.Text = "Reset to max. ranges"
        '
        'gboxDRNumbers
        '
        Me.gboxDRNumbers.Controls.Add(Me.cmbToDRNumber)
        Me.gboxDRNumbers.Controls.Add(Me.cmbFromDRNumber)
        Me.gboxDRNumbers.Controls.Add(Me.LabelControl4)
        Me.gboxDRNumbers.Controls.Add(Me.LabelControl3)
        Me.gboxDRNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDRNumbers.Enabled = False
        Me.gboxDRNumbers.Location = New System.Drawing.Point(4, 134)
        Me.gboxDRNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDRNumbers.Name = "gboxDRNumbers"
        Me.gboxDRNumbers.Size = New System.Drawing.Size(497, 92)
        Me.gboxDRNumbers.TabIndex = 2
        Me.gboxDRNumbers.Text = "Daily report numbers"
        '
        'cmbToDRNumber
        '
        Me.cmbToDRNumber.Location = New System.Drawing.Point(169, 61)
        Me.cmbToDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToDRNumber.Name = "cmbToDRNumber"
        Me.cmbToDRNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbToDRNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbToDRNumber.Size = New System.Drawing.Size(140, 22)
        Me.cmbToDRNumber.TabIndex = 1
        '
        'cmbFromDRNumber
        '
        Me.cmbFromDRNumber.Location = New System.Drawing.Point(169, 32)
        Me.cmbFromDRNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromDRNumber.Name = "cmbFromDRNumber"
        Me.cmbFromDRNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFromDRNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFromDRNumber.Size = New System.Drawing.Size(140, 22)
        Me.cmbFromDRNumber.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(18, 64)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl4.TabIndex = 14
        Me.LabelControl4.Text = "To Daily report:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(18, 35)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "From Daily report:"
        '
        'gboxOwnerVoyageNumbers
        '
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.cmbToOVNumber)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.cmbFromOVNumber)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.LabelControl6)
        Me.gboxOwnerVoyageNumbers.Controls.Add(Me.LabelControl5)
        Me.gboxOwnerVoyageNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOwnerVoyageNumbers.Enabled = False
        Me.gboxOwnerVoyageNumbers.Location = New System.Drawing.Point(4, 264)
        Me.gboxOwnerVoyageNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOwnerVoyageNumbers.Name = "gboxOwnerVoyageNumbers"
        Me.gboxOwnerVoyageNumbers.Size = New System.Drawing.Size(497, 92)
        Me.gboxOwnerVoyageNumbers.TabIndex = 4
        Me.gboxOwnerVoyageNumbers.Text = "Owner voyages numbers"
        '
        'cmbToOVNumber
        '
        Me.cmbToOVNumber.Location = New System.Drawing.Point(169, 60)
        Me.cmbToOVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToOVNumber.Name = "cmbToOVNumber"
        Me.cmbToOVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbToOVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbToOVNumber.Size = New System.Drawing.Size(141, 22)
        Me.cmbToOVNumber.TabIndex = 1
        '
        'cmbFromOVNumber
        '
        Me.cmbFromOVNumber.Location = New System.Drawing.Point(169, 31)
        Me.cmbFromOVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromOVNumber.Name = "cmbFromOVNumber"
        Me.cmbFromOVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFromOVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFromOVNumber.Size = New System.Drawing.Size(141, 22)
        Me.cmbFromOVNumber.TabIndex = 0
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(20, 63)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "To voyage number:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(18, 34)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl5.TabIndex = 14
        Me.LabelControl5.Text = "From voyage number:"
        '
        'gboxChartererVoyageNumbers
        '
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.cmbToCVNumber)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.cmbFromCVNumber)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.LabelControl7)
        Me.gboxChartererVoyageNumbers.Controls.Add(Me.LabelControl8)
        Me.gboxChartererVoyageNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxChartererVoyageNumbers.Enabled = False
        Me.gboxChartererVoyageNumbers.Location = New System.Drawing.Point(4, 394)
        Me.gboxChartererVoyageNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxChartererVoyageNumbers.Name = "gboxChartererVoyageNumbers"
        Me.gboxChartererVoyageNumbers.Size = New System.Drawing.Size(497, 92)
        Me.gboxChartererVoyageNumbers.TabIndex = 6
        Me.gboxChartererVoyageNumbers.Text = "Charterer voyages numbers"
        '
        'cmbToCVNumber
        '
        Me.cmbToCVNumber.Location = New System.Drawing.Point(169, 60)
        Me.cmbToCVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbToCVNumber.Name = "cmbToCVNumber"
        Me.cmbToCVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbToCVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbToCVNumber.Size = New System.Drawing.Size(140, 22)
        Me.cmbToCVNumber.TabIndex = 1
        '
        'cmbFromCVNumber
        '
        Me.cmbFromCVNumber.Location = New System.Drawing.Point(169, 31)
        Me.cmbFromCVNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFromCVNumber.Name = "cmbFromCVNumber"
        Me.cmbFromCVNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFromCVNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFromCVNumber.Size = New System.Drawing.Size(140, 22)
        Me.cmbFromCVNumber.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(20, 63)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "To voyage number:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(18, 34)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "From voyage number:"
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(409, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(315, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "OK"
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
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(511, 606)
        Me.tabpanBase.TabIndex = 30
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxDateTime)
        Me.TablePanel1.Controls.Add(Me.gboxChartererVoyageNumbers)
        Me.TablePanel1.Controls.Add(Me.gboxDRNumbers)
        Me.TablePanel1.Controls.Add(Me.chkACChartererVoyageNo)
        Me.TablePanel1.Controls.Add(Me.chkACDRNumbers)
        Me.TablePanel1.Controls.Add(Me.gboxOwnerVoyageNumbers)
        Me.TablePanel1.Controls.Add(Me.chkACOwnerVoyageNo)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 63)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 100.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 100.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 100.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.00006!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(505, 490)
        Me.TablePanel1.TabIndex = 10
        '
        'chkACChartererVoyageNo
        '
        Me.TablePanel1.SetColumn(Me.chkACChartererVoyageNo, 0)
        Me.chkACChartererVoyageNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkACChartererVoyageNo.Location = New System.Drawing.Point(3, 363)
        Me.chkACChartererVoyageNo.Name = "chkACChartererVoyageNo"
        Me.chkACChartererVoyageNo.Properties.Caption = "Additional criteria Charterer voyage numbers"
        Me.TablePanel1.SetRow(Me.chkACChartererVoyageNo, 5)
        Me.chkACChartererVoyageNo.Size = New System.Drawing.Size(499, 24)
        Me.chkACChartererVoyageNo.TabIndex = 5
        '
        'chkACDRNumbers
        '
        Me.TablePanel1.SetColumn(Me.chkACDRNumbers, 0)
        Me.chkACDRNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkACDRNumbers.Location = New System.Drawing.Point(3, 103)
        Me.chkACDRNumbers.Name = "chkACDRNumbers"
        Me.chkACDRNumbers.Properties.Caption = "Additional criteria Daily report numbers"
        Me.TablePanel1.SetRow(Me.chkACDRNumbers, 1)
        Me.chkACDRNumbers.Size = New System.Drawing.Size(499, 24)
        Me.chkACDRNumbers.TabIndex = 1
        '
        'chkACOwnerVoyageNo
        '
        Me.TablePanel1.SetColumn(Me.chkACOwnerVoyageNo, 0)
        Me.chkACOwnerVoyageNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkACOwnerVoyageNo.Location = New System.Drawing.Point(3, 233)
        Me.chkACOwnerVoyageNo.Name = "chkACOwnerVoyageNo"
        Me.chkACOwnerVoyageNo.Properties.Caption = "Additional criteria Owner voyage numbers"
        Me.TablePanel1.SetRow(Me.chkACOwnerVoyageNo, 3)
        Me.chkACOwnerVoyageNo.Size = New System.Drawing.Size(499, 24)
        Me.chkACOwnerVoyageNo.TabIndex = 3
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.pbarGenerateExcel)
        Me.StackPanel1.Controls.Add(Me.lblGenerateExcel)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 559)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(505, 44)
        Me.StackPanel1.TabIndex = 0
        '
        'lblGenerateExcel
        '
        Me.lblGenerateExcel.Appearance.Options.UseTextOptions = True
        Me.lblGenerateExcel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblGenerateExcel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblGenerateExcel.Location = New System.Drawing.Point(-6, 14)
        Me.lblGenerateExcel.Name = "lblGenerateExcel"
        Me.lblGenerateExcel.Size = New System.Drawing.Size(111, 16)
        Me.lblGenerateExcel.TabIndex = 59
        Me.lblGenerateExcel.Text = "Report progress:"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgDREngineeringReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 606)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDREngineeringReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Engineering Report"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateTime.ResumeLayout(False)
        CType(Me.dtpFinalDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFinalDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInitialDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDRNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDRNumbers.ResumeLayout(False)
        CType(Me.cmbToDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromDRNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOwnerVoyageNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOwnerVoyageNumbers.ResumeLayout(False)
        CType(Me.cmbToOVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromOVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxChartererVoyageNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxChartererVoyageNumbers.ResumeLayout(False)
        CType(Me.cmbToCVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromCVNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.chkACChartererVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACDRNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkACOwnerVoyageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
