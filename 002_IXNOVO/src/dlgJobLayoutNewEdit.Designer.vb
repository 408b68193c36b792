Partial Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgJobLayoutNewEdit))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxJobLayoutGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.gboxAutomation = New DevExpress.XtraEditors.GroupControl()
        Me.cmbAPNCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMAAutomationCodeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.cmbJobLayoutType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtlblJobLayoutNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cmbDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtJobLayoutTitle = New DevExpress.XtraEditors.TextEdit()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbAdvancedReportTitle = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMAAdvancedReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gboxPeriod = New DevExpress.XtraEditors.GroupControl()
        Me.gboxPeridType = New DevExpress.XtraEditors.GroupControl()
        Me.cmbPeriod = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxHoursDependent = New DevExpress.XtraEditors.GroupControl()
        Me.spinRunHoursAlert = New DevExpress.XtraEditors.SpinEdit()
        Me.spinPeriodHours = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxDateDependent = New DevExpress.XtraEditors.GroupControl()
        Me.gboxDueWindow = New DevExpress.XtraEditors.GroupControl()
        Me.spinDueWindow = New DevExpress.XtraEditors.SpinEdit()
        Me.cmbDueWindowType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkIsDueWindow = New DevExpress.XtraEditors.CheckEdit()
        Me.spinPeriodDate = New DevExpress.XtraEditors.SpinEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtJobLayoutLog = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.cbtSaveLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLoadLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgSaveLayout = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadLayout = New System.Windows.Forms.OpenFileDialog()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxJobLayoutGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobLayoutGeneral.SuspendLayout()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomation.SuspendLayout()
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAAutomationCodeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJobLayoutType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblJobLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAAdvancedReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPeriod.SuspendLayout()
        CType(Me.gboxPeridType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPeridType.SuspendLayout()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxHoursDependent.SuspendLayout()
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateDependent.SuspendLayout()
        CType(Me.gboxDueWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDueWindow.SuspendLayout()
        CType(Me.spinDueWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDueWindowType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsDueWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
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
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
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
        Me.panHeader.Size = New System.Drawing.Size(838, 56)
        Me.panHeader.TabIndex = 12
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
        Me.panCaptions.Location = New System.Drawing.Point(50, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(752, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.AutoSize = True
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(746, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "   "
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(744, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage job layout"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.JobLayouts_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 4)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4)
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
        Me.btnHelp.Location = New System.Drawing.Point(806, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxJobLayoutGeneral
        '
        Me.gboxJobLayoutGeneral.CaptionImageOptions.Image = My.Resources.Resources.JobLayouts_16
        Me.TablePanel1.SetColumn(Me.gboxJobLayoutGeneral, 0)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.gboxAutomation)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.txtDescription)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbJobLayoutType)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.txtlblJobLayoutNumber)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbDepartment)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.txtJobLayoutTitle)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbIncharged)
        Me.gboxJobLayoutGeneral.Controls.Add(Me.cmbAdvancedReportTitle)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Translator_16
        ToolTipTitleItem1.Icon = CType(resources.GetObject("ToolTipTitleItem1.Icon"), System.Drawing.Icon)
        ToolTipTitleItem1.Text = "Translation"
        ToolTipItem1.Text = "Translate job layout title to selected language and replace existing title"
        ToolTipItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem2.Text = "More details"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem2)
        GroupBoxButtonImageOptions2.Image = My.Resources.Resources.Translator_16
        ToolTipTitleItem2.Icon = CType(resources.GetObject("ToolTipTitleItem2.Icon"), System.Drawing.Icon)
        ToolTipTitleItem2.Text = "Translation"
        ToolTipItem3.ImageOptions.Image = My.Resources.Resources.ToolTip_Translation_200x105
        ToolTipItem3.Text = "Translate job layout description to selected language with selected options"
        ToolTipItem4.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem4.Text = "More details"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem3)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem4)
        Me.gboxJobLayoutGeneral.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Translate title", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 0, True, SuperToolTip1, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Translate description", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, SuperToolTip2, True, False, True, Nothing, -1)})
        Me.gboxJobLayoutGeneral.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxJobLayoutGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxJobLayoutGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxJobLayoutGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxJobLayoutGeneral.Name = "gboxJobLayoutGeneral"
        Me.TablePanel1.SetRow(Me.gboxJobLayoutGeneral, 0)
        Me.gboxJobLayoutGeneral.Size = New System.Drawing.Size(836, 344)
        Me.gboxJobLayoutGeneral.TabIndex = 0
        Me.gboxJobLayoutGeneral.Text = "General"
        '
        'gboxAutomation
        '
        Me.gboxAutomation.Controls.Add(Me.cmbAPNCode)
        Me.gboxAutomation.Location = New System.Drawing.Point(643, 250)
        Me.gboxAutomation.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAutomation.Name = "gboxAutomation"
        Me.gboxAutomation.Size = New System.Drawing.Size(188, 88)
        Me.gboxAutomation.TabIndex = 8
        Me.gboxAutomation.Text = "Automation / megatest"
        '
        'cmbAPNCode
        '
        Me.cmbAPNCode.Location = New System.Drawing.Point(8, 32)
        Me.cmbAPNCode.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAPNCode.Name = "cmbAPNCode"
        Me.cmbAPNCode.Properties.AdvancedModeOptions.Label = "ISO code"
        Me.cmbAPNCode.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbAPNCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAPNCode.Properties.CaseSensitiveSearch = True
        Me.cmbAPNCode.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AutomationCode", "Automation Code", 93, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AutomationCodeDescription", "Automation Code Description", 149, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbAPNCode.Properties.DataSource = Me.ClsMAAutomationCodeBindingSource
        Me.cmbAPNCode.Properties.DisplayMember = "AutomationCode"
        Me.cmbAPNCode.Properties.NullText = ""
        Me.cmbAPNCode.Properties.ShowFooter = False
        Me.cmbAPNCode.Properties.ShowLines = False
        Me.cmbAPNCode.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbAPNCode.Properties.ValueMember = "AutomationCode"
        Me.cmbAPNCode.Size = New System.Drawing.Size(172, 40)
        Me.cmbAPNCode.TabIndex = 0
        Me.cmbAPNCode.ToolTip = "Automation code"
        Me.cmbAPNCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAAutomationCodeBindingSource
        '
        Me.ClsMAAutomationCodeBindingSource.DataSource = GetType(IXNOVO.clsMAAutomationCode)
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(5, 116)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.AdvancedModeOptions.Label = "Description"
        Me.txtDescription.Properties.MaxLength = 30000
        Me.txtDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(612, 222)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtDescription, OptionsSpelling2)
        Me.txtDescription.TabIndex = 4
        '
        'cmbJobLayoutType
        '
        Me.cmbJobLayoutType.Location = New System.Drawing.Point(643, 116)
        Me.cmbJobLayoutType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbJobLayoutType.Name = "cmbJobLayoutType"
        Me.cmbJobLayoutType.Properties.AdvancedModeOptions.Label = "Job type"
        Me.cmbJobLayoutType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbJobLayoutType.Properties.DropDownRows = 10
        Me.cmbJobLayoutType.Properties.Items.AddRange(New Object() {"-", "Automation", "Checking", "Inspection", "Megatest", "Overhaul", "Renewal", "Training", "Survey"})
        Me.cmbJobLayoutType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbJobLayoutType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbJobLayoutType.Size = New System.Drawing.Size(188, 40)
        Me.cmbJobLayoutType.TabIndex = 5
        '
        'txtlblJobLayoutNumber
        '
        Me.txtlblJobLayoutNumber.EditValue = "X 0000"
        Me.txtlblJobLayoutNumber.Location = New System.Drawing.Point(735, 30)
        Me.txtlblJobLayoutNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblJobLayoutNumber.Name = "txtlblJobLayoutNumber"
        Me.txtlblJobLayoutNumber.Properties.AdvancedModeOptions.Label = "Number"
        Me.txtlblJobLayoutNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblJobLayoutNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblJobLayoutNumber.Properties.MaxLength = 7
        Me.txtlblJobLayoutNumber.Properties.ReadOnly = True
        Me.txtlblJobLayoutNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblJobLayoutNumber, True)
        Me.txtlblJobLayoutNumber.Size = New System.Drawing.Size(96, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblJobLayoutNumber, OptionsSpelling4)
        Me.txtlblJobLayoutNumber.TabIndex = 1
        Me.txtlblJobLayoutNumber.TabStop = False
        Me.txtlblJobLayoutNumber.ToolTip = "Job layout number dependent on job type and department"
        Me.txtlblJobLayoutNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbDepartment
        '
        Me.cmbDepartment.Location = New System.Drawing.Point(643, 160)
        Me.cmbDepartment.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDepartment.Name = "cmbDepartment"
        Me.cmbDepartment.Properties.AdvancedModeOptions.Label = "Department"
        Me.cmbDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDepartment.Properties.DropDownRows = 10
        Me.cmbDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDepartment.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDepartment.Size = New System.Drawing.Size(188, 40)
        Me.cmbDepartment.TabIndex = 6
        '
        'txtJobLayoutTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtJobLayoutTitle, False)
        Me.txtJobLayoutTitle.EditValue = ""
        Me.txtJobLayoutTitle.Location = New System.Drawing.Point(5, 30)
        Me.txtJobLayoutTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtJobLayoutTitle.Name = "txtJobLayoutTitle"
        Me.txtJobLayoutTitle.Properties.AdvancedModeOptions.Label = "Title"
        Me.txtJobLayoutTitle.Properties.MaxLength = 255
        Me.txtJobLayoutTitle.Properties.NullValuePrompt = "Input job layout title"
        Me.txtJobLayoutTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtJobLayoutTitle, True)
        Me.txtJobLayoutTitle.Size = New System.Drawing.Size(724, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtJobLayoutTitle, OptionsSpelling5)
        Me.txtJobLayoutTitle.TabIndex = 0
        Me.txtJobLayoutTitle.ToolTip = "Job layout title"
        Me.txtJobLayoutTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(643, 204)
        Me.cmbIncharged.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.AdvancedModeOptions.Label = "Incharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIncharged.Properties.DropDownRows = 10
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIncharged.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbIncharged.Size = New System.Drawing.Size(188, 40)
        Me.cmbIncharged.TabIndex = 7
        '
        'cmbAdvancedReportTitle
        '
        Me.cmbAdvancedReportTitle.EditValue = ""
        Me.cmbAdvancedReportTitle.Location = New System.Drawing.Point(5, 72)
        Me.cmbAdvancedReportTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAdvancedReportTitle.Name = "cmbAdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.AdvancedModeOptions.Label = "Advanced report"
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbAdvancedReportTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbAdvancedReportTitle.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportTitle", "Advanced Report Title", 117, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportDescription", "Advanced Report Description", 150, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportFile", "Advanced Report File", 113, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AdvancedReportFileGhost", "Advanced Report File Ghost", 144, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("HaveTrends", "Have Trends", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsNew", "Is New", 43, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbAdvancedReportTitle.Properties.DataSource = Me.ClsMAAdvancedReportBindingSource
        Me.cmbAdvancedReportTitle.Properties.DisplayMember = "AdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.ImmediatePopup = True
        Me.cmbAdvancedReportTitle.Properties.NullText = ""
        Me.cmbAdvancedReportTitle.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbAdvancedReportTitle.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbAdvancedReportTitle.Properties.PopupSizeable = False
        Me.cmbAdvancedReportTitle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbAdvancedReportTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbAdvancedReportTitle.Properties.ValueMember = "ItemStamp"
        Me.cmbAdvancedReportTitle.Size = New System.Drawing.Size(826, 40)
        Me.cmbAdvancedReportTitle.TabIndex = 2
        Me.cmbAdvancedReportTitle.ToolTip = "Select advanced report title to enforce use advanced report"
        Me.cmbAdvancedReportTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAAdvancedReportBindingSource
        '
        Me.ClsMAAdvancedReportBindingSource.DataSource = GetType(IXNOVO.clsMAAdvancedReport)
        '
        'gboxPeriod
        '
        Me.gboxPeriod.CaptionImageOptions.Image = My.Resources.Resources.CalendarBlue_16
        Me.TablePanel1.SetColumn(Me.gboxPeriod, 0)
        Me.gboxPeriod.Controls.Add(Me.gboxPeridType)
        Me.gboxPeriod.Controls.Add(Me.gboxHoursDependent)
        Me.gboxPeriod.Controls.Add(Me.gboxDateDependent)
        Me.gboxPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPeriod.Location = New System.Drawing.Point(4, 356)
        Me.gboxPeriod.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPeriod.Name = "gboxPeriod"
        Me.TablePanel1.SetRow(Me.gboxPeriod, 1)
        Me.gboxPeriod.Size = New System.Drawing.Size(836, 164)
        Me.gboxPeriod.TabIndex = 1
        Me.gboxPeriod.Text = "Period"
        '
        'gboxPeridType
        '
        Me.gboxPeridType.Controls.Add(Me.cmbPeriod)
        Me.gboxPeridType.Location = New System.Drawing.Point(5, 33)
        Me.gboxPeridType.Name = "gboxPeridType"
        Me.gboxPeridType.Size = New System.Drawing.Size(129, 125)
        Me.gboxPeridType.TabIndex = 3
        Me.gboxPeridType.Text = "Period type"
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Location = New System.Drawing.Point(5, 34)
        Me.cmbPeriod.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Properties.AdvancedModeOptions.Label = "Period type"
        Me.cmbPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPeriod.Properties.Items.AddRange(New Object() {"", "Hours", "Days", "Weeks", "Months", "Years"})
        Me.cmbPeriod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeriod.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbPeriod.Size = New System.Drawing.Size(120, 40)
        Me.cmbPeriod.TabIndex = 0
        '
        'gboxHoursDependent
        '
        Me.gboxHoursDependent.Controls.Add(Me.spinRunHoursAlert)
        Me.gboxHoursDependent.Controls.Add(Me.spinPeriodHours)
        Me.gboxHoursDependent.Location = New System.Drawing.Point(680, 32)
        Me.gboxHoursDependent.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxHoursDependent.Name = "gboxHoursDependent"
        Me.gboxHoursDependent.Size = New System.Drawing.Size(151, 126)
        Me.gboxHoursDependent.TabIndex = 2
        Me.gboxHoursDependent.Text = "Hours dependent"
        '
        'spinRunHoursAlert
        '
        Me.spinRunHoursAlert.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursAlert.Location = New System.Drawing.Point(5, 78)
        Me.spinRunHoursAlert.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHoursAlert.Name = "spinRunHoursAlert"
        Me.spinRunHoursAlert.Properties.AdvancedModeOptions.Label = "Run hours alert [%]"
        Me.spinRunHoursAlert.Properties.Appearance.Options.UseTextOptions = True
        Me.spinRunHoursAlert.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinRunHoursAlert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursAlert.Properties.IsFloatValue = False
        Me.spinRunHoursAlert.Properties.MaskSettings.Set("mask", "N00")
        Me.spinRunHoursAlert.Properties.MaxLength = 3
        Me.spinRunHoursAlert.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinRunHoursAlert.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinRunHoursAlert.Size = New System.Drawing.Size(140, 40)
        Me.spinRunHoursAlert.TabIndex = 1
        '
        'spinPeriodHours
        '
        Me.spinPeriodHours.EditValue = New Decimal(New Integer() {500, 0, 0, 0})
        Me.spinPeriodHours.Location = New System.Drawing.Point(5, 34)
        Me.spinPeriodHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinPeriodHours.Name = "spinPeriodHours"
        Me.spinPeriodHours.Properties.AdvancedModeOptions.Label = "Period (hours)"
        Me.spinPeriodHours.Properties.Appearance.Options.UseTextOptions = True
        Me.spinPeriodHours.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinPeriodHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPeriodHours.Properties.IsFloatValue = False
        Me.spinPeriodHours.Properties.MaskSettings.Set("mask", "N00")
        Me.spinPeriodHours.Properties.MaxLength = 5
        Me.spinPeriodHours.Properties.MaxValue = New Decimal(New Integer() {90000, 0, 0, 0})
        Me.spinPeriodHours.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinPeriodHours.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinPeriodHours.Size = New System.Drawing.Size(140, 40)
        Me.spinPeriodHours.TabIndex = 0
        '
        'gboxDateDependent
        '
        Me.gboxDateDependent.Controls.Add(Me.gboxDueWindow)
        Me.gboxDateDependent.Controls.Add(Me.spinPeriodDate)
        Me.gboxDateDependent.Location = New System.Drawing.Point(141, 33)
        Me.gboxDateDependent.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDateDependent.Name = "gboxDateDependent"
        Me.gboxDateDependent.Size = New System.Drawing.Size(531, 125)
        Me.gboxDateDependent.TabIndex = 1
        Me.gboxDateDependent.Text = "Date dependent"
        '
        'gboxDueWindow
        '
        Me.gboxDueWindow.Controls.Add(Me.spinDueWindow)
        Me.gboxDueWindow.Controls.Add(Me.cmbDueWindowType)
        Me.gboxDueWindow.Controls.Add(Me.chkIsDueWindow)
        Me.gboxDueWindow.Location = New System.Drawing.Point(159, 30)
        Me.gboxDueWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDueWindow.Name = "gboxDueWindow"
        Me.gboxDueWindow.ShowCaption = False
        Me.gboxDueWindow.Size = New System.Drawing.Size(363, 89)
        Me.gboxDueWindow.TabIndex = 1
        Me.gboxDueWindow.Text = "Due window"
        '
        'spinDueWindow
        '
        Me.spinDueWindow.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinDueWindow.Location = New System.Drawing.Point(242, 4)
        Me.spinDueWindow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinDueWindow.Name = "spinDueWindow"
        Me.spinDueWindow.Properties.AdvancedModeOptions.Label = "Window value"
        Me.spinDueWindow.Properties.Appearance.Options.UseTextOptions = True
        Me.spinDueWindow.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinDueWindow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinDueWindow.Properties.IsFloatValue = False
        Me.spinDueWindow.Properties.MaskSettings.Set("mask", "N00")
        Me.spinDueWindow.Properties.MaxLength = 4
        Me.spinDueWindow.Properties.MaxValue = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.spinDueWindow.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinDueWindow.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinDueWindow.Size = New System.Drawing.Size(116, 40)
        Me.spinDueWindow.TabIndex = 2
        '
        'cmbDueWindowType
        '
        Me.cmbDueWindowType.Location = New System.Drawing.Point(114, 4)
        Me.cmbDueWindowType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDueWindowType.Name = "cmbDueWindowType"
        Me.cmbDueWindowType.Properties.AdvancedModeOptions.Label = "Window period"
        Me.cmbDueWindowType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDueWindowType.Properties.Items.AddRange(New Object() {"", "Days", "Weeks", "Months", "Years"})
        Me.cmbDueWindowType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDueWindowType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDueWindowType.Size = New System.Drawing.Size(122, 40)
        Me.cmbDueWindowType.TabIndex = 1
        '
        'chkIsDueWindow
        '
        Me.chkIsDueWindow.Location = New System.Drawing.Point(6, 12)
        Me.chkIsDueWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDueWindow.Name = "chkIsDueWindow"
        Me.chkIsDueWindow.Properties.Caption = "Due window"
        Me.chkIsDueWindow.Size = New System.Drawing.Size(122, 24)
        Me.chkIsDueWindow.TabIndex = 0
        '
        'spinPeriodDate
        '
        Me.spinPeriodDate.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Location = New System.Drawing.Point(5, 34)
        Me.spinPeriodDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinPeriodDate.Name = "spinPeriodDate"
        Me.spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value"
        Me.spinPeriodDate.Properties.Appearance.Options.UseTextOptions = True
        Me.spinPeriodDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinPeriodDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPeriodDate.Properties.IsFloatValue = False
        Me.spinPeriodDate.Properties.MaskSettings.Set("mask", "N00")
        Me.spinPeriodDate.Properties.MaxLength = 3
        Me.spinPeriodDate.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.spinPeriodDate.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinPeriodDate.Size = New System.Drawing.Size(147, 40)
        Me.spinPeriodDate.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(749, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(657, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtJobLayoutLog
        '
        Me.cbtJobLayoutLog.Appearance.Options.UseTextOptions = True
        Me.cbtJobLayoutLog.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtJobLayoutLog.ImageOptions.ImageIndex = 7
        Me.cbtJobLayoutLog.ImageOptions.ImageList = Me.imlIML
        Me.cbtJobLayoutLog.Location = New System.Drawing.Point(113, 11)
        Me.cbtJobLayoutLog.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtJobLayoutLog.Name = "cbtJobLayoutLog"
        Me.cbtJobLayoutLog.Size = New System.Drawing.Size(157, 28)
        Me.cbtJobLayoutLog.TabIndex = 3
        Me.cbtJobLayoutLog.Text = "Layout changes log"
        Me.cbtJobLayoutLog.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Disc35_48, "Disc35_48", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Disc35_48")
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingle_32, "WOSingle_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "WOSingle_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodic_32, "ReportPreiodic_32", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "ReportPreiodic_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Folder_Blue_Open_16, "Folder_Blue_Open_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Folder_Blue_Open_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "LogWorkOrders_16")
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'cbtSaveLayout
        '
        Me.cbtSaveLayout.Appearance.Options.UseTextOptions = True
        Me.cbtSaveLayout.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtSaveLayout.ImageOptions.ImageIndex = 1
        Me.cbtSaveLayout.ImageOptions.ImageList = Me.imlIML
        Me.cbtSaveLayout.Location = New System.Drawing.Point(276, 11)
        Me.cbtSaveLayout.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSaveLayout.Name = "cbtSaveLayout"
        Me.cbtSaveLayout.Size = New System.Drawing.Size(133, 28)
        Me.cbtSaveLayout.TabIndex = 4
        Me.cbtSaveLayout.Text = "Save layout to file"
        Me.cbtSaveLayout.ToolTip = "Save basic layout data to external "
        Me.cbtSaveLayout.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtLoadLayout
        '
        Me.cbtLoadLayout.Appearance.Options.UseTextOptions = True
        Me.cbtLoadLayout.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtLoadLayout.ImageOptions.ImageIndex = 6
        Me.cbtLoadLayout.ImageOptions.ImageList = Me.imlIML
        Me.cbtLoadLayout.Location = New System.Drawing.Point(415, 11)
        Me.cbtLoadLayout.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtLoadLayout.Name = "cbtLoadLayout"
        Me.cbtLoadLayout.Size = New System.Drawing.Size(155, 28)
        Me.cbtLoadLayout.TabIndex = 5
        Me.cbtLoadLayout.Text = "Load layout from file"
        Me.cbtLoadLayout.ToolTip = "Load basic layout data from external file"
        Me.cbtLoadLayout.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dlgSaveLayout
        '
        Me.dlgSaveLayout.DefaultExt = "ccfg"
        Me.dlgSaveLayout.Filter = "Voyager job layout file (*.vlaz)|*.vlaz"
        Me.dlgSaveLayout.Title = "Save job layout file"
        '
        'dlgLoadLayout
        '
        Me.dlgLoadLayout.DefaultExt = "ccfg"
        Me.dlgLoadLayout.Filter = "Voyager job layout file (*.vlaz)|*.vlaz"
        Me.dlgLoadLayout.Title = "Load job layout file"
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
        Me.tabpanBase.Size = New System.Drawing.Size(844, 634)
        Me.tabpanBase.TabIndex = 13
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxJobLayoutGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxPeriod)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 352.4!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(844, 524)
        Me.TablePanel1.TabIndex = 13
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtLoadLayout)
        Me.StackPanel1.Controls.Add(Me.cbtSaveLayout)
        Me.StackPanel1.Controls.Add(Me.cbtJobLayoutLog)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 584)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(844, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(576, 13)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 2
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgJobLayoutNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 634)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgJobLayoutNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgJobLayoutNewEdit"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        Me.panCaptions.PerformLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxJobLayoutGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobLayoutGeneral.ResumeLayout(False)
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomation.ResumeLayout(False)
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAAutomationCodeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJobLayoutType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblJobLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAAdvancedReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPeriod.ResumeLayout(False)
        CType(Me.gboxPeridType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPeridType.ResumeLayout(False)
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxHoursDependent.ResumeLayout(False)
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateDependent.ResumeLayout(False)
        CType(Me.gboxDueWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDueWindow.ResumeLayout(False)
        CType(Me.spinDueWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDueWindowType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsDueWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
