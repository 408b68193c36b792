Partial Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim OptionsSpelling19 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling20 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling21 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling22 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling8 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling9 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling10 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling11 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgJobNewEdit))
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxJobGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbMultireportMasterJob = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCriticalEquipmentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.gboxJobLayout = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.chkIsActiveJob = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDevice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxAutomation = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbAPNCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMAAutomationCodeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtAPNFunction = New DevExpress.XtraEditors.TextEdit()
        Me.txtAPNNumber = New DevExpress.XtraEditors.TextEdit()
        Me.spinAPNRangeL = New DevExpress.XtraEditors.SpinEdit()
        Me.spinAPNRangeH = New DevExpress.XtraEditors.SpinEdit()
        Me.txtAPNLocation = New DevExpress.XtraEditors.TextEdit()
        Me.cmbAPNUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbLayoutTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.cmbLayoutNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtViewJobLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbConfirmedBy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbAdvancedReportTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkCriticalEquipment = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbJobType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtSurveyNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cbtChangeComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.txtlblComponent = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblJobNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtJobTitle = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtWorkOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtPrintJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReportJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtJobHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTrendAdvancedReports = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtReportsHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTrendReportsValues = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtWorkOrdersHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtRescheduleJob = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxPeriod = New DevExpress.XtraEditors.GroupControl()
        Me.cbtReportExclusions = New DevExpress.XtraEditors.SimpleButton()
        Me.txtlblDifferAdvance = New DevExpress.XtraEditors.TextEdit()
        Me.lblDifferAdvanceType = New System.Windows.Forms.Label()
        Me.progAlreadyGone = New DevExpress.XtraEditors.ProgressBarControl()
        Me.gboxHoursDependent = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.spinPeriodHours = New DevExpress.XtraEditors.SpinEdit()
        Me.dtpLastReportHours = New DevExpress.XtraEditors.DateEdit()
        Me.spinRunHoursAlert = New DevExpress.XtraEditors.SpinEdit()
        Me.txtlblLastReport = New DevExpress.XtraEditors.TextEdit()
        Me.spinDueHours = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxDateDependent = New DevExpress.XtraEditors.GroupControl()
        Me.lblPeriodType = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxDueWindow = New DevExpress.XtraEditors.GroupControl()
        Me.lblDueWindowPeriod = New DevExpress.XtraEditors.LabelControl()
        Me.spinDueWindow = New DevExpress.XtraEditors.SpinEdit()
        Me.cmbDueWindowType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkIsDueWindow = New DevExpress.XtraEditors.CheckEdit()
        Me.spinPeriodDate = New DevExpress.XtraEditors.SpinEdit()
        Me.dtpLastReportDateDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtlblWeekNumber = New DevExpress.XtraEditors.TextEdit()
        Me.dtpDueDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbPeriod = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel3 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.gboxJobGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobGeneral.SuspendLayout()
        CType(Me.cmbMultireportMasterJob.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCriticalEquipmentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxJobLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobLayout.SuspendLayout()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveJob.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAutomation.SuspendLayout()
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAAutomationCodeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPNFunction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPNNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAPNRangeL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAPNRangeH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPNLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAPNUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJobType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurveyNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblComponent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblJobNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPeriod.SuspendLayout()
        CType(Me.txtlblDifferAdvance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progAlreadyGone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxHoursDependent.SuspendLayout()
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportHours.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblLastReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinDueHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDateDependent.SuspendLayout()
        CType(Me.gboxDueWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDueWindow.SuspendLayout()
        CType(Me.spinDueWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDueWindowType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsDueWindow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportDateDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastReportDateDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblWeekNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel3.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(3, 3)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(92, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(101, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(92, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxJobGeneral
        '
        Me.gboxJobGeneral.CaptionImageOptions.Image = My.Resources.Resources.Jobs_16
        Me.TablePanel1.SetColumn(Me.gboxJobGeneral, 0)
        Me.gboxJobGeneral.Controls.Add(Me.LabelControl5)
        Me.gboxJobGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxJobGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxJobGeneral.Controls.Add(Me.cmbMultireportMasterJob)
        Me.gboxJobGeneral.Controls.Add(Me.txtCriticalEquipmentNumber)
        Me.gboxJobGeneral.Controls.Add(Me.gboxJobLayout)
        Me.gboxJobGeneral.Controls.Add(Me.txtSurveyNumber)
        Me.gboxJobGeneral.Controls.Add(Me.cbtChangeComponent)
        Me.gboxJobGeneral.Controls.Add(Me.txtlblComponent)
        Me.gboxJobGeneral.Controls.Add(Me.txtlblJobNumber)
        Me.gboxJobGeneral.Controls.Add(Me.txtJobTitle)
        Me.gboxJobGeneral.Controls.Add(Me.LabelControl6)
        ButtonImageOptions1.Image = My.Resources.Resources.Translator_16
        ToolTipTitleItem1.Icon = CType(resources.GetObject("ToolTipTitleItem1.Icon"), System.Drawing.Icon)
        ToolTipTitleItem1.Text = "Translation"
        ToolTipItem1.Text = "Translate job title to selected language and replace existing title"
        ToolTipItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem3.Text = "More details"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem3)
        ButtonImageOptions2.Image = My.Resources.Resources.Translator_16
        ToolTipTitleItem2.Icon = CType(resources.GetObject("ToolTipTitleItem2.Icon"), System.Drawing.Icon)
        ToolTipTitleItem2.Text = "Translation"
        ToolTipItem2.Appearance.Options.UseTextOptions = True
        ToolTipItem2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        ToolTipItem2.ImageOptions.Image = My.Resources.Resources.ToolTip_Translation_200x105
        ToolTipItem2.Text = "Translate job description to selected language with selected options"
        ToolTipItem4.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem4.Text = "More details"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem4)
        Me.gboxJobGeneral.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Translate title", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 0, True, SuperToolTip1, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Translate description", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, SuperToolTip2, True, False, True, Nothing, -1)})
        Me.gboxJobGeneral.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxJobGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxJobGeneral.Location = New System.Drawing.Point(3, 2)
        Me.gboxJobGeneral.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gboxJobGeneral.Name = "gboxJobGeneral"
        Me.TablePanel1.SetRow(Me.gboxJobGeneral, 0)
        Me.gboxJobGeneral.Size = New System.Drawing.Size(912, 544)
        Me.gboxJobGeneral.TabIndex = 0
        Me.gboxJobGeneral.Text = "General"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl5.Location = New System.Drawing.Point(688, 36)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl5.TabIndex = 145
        Me.LabelControl5.Text = "Survey no:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.Location = New System.Drawing.Point(-1, 63)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl2.TabIndex = 145
        Me.LabelControl2.Text = "Component:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(-1, 35)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl1.TabIndex = 144
        Me.LabelControl1.Text = "Title/number:"
        '
        'cmbMultireportMasterJob
        '
        Me.cmbMultireportMasterJob.EditValue = ""
        Me.cmbMultireportMasterJob.Location = New System.Drawing.Point(606, 60)
        Me.cmbMultireportMasterJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMultireportMasterJob.Name = "cmbMultireportMasterJob"
        Me.cmbMultireportMasterJob.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbMultireportMasterJob.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbMultireportMasterJob.Size = New System.Drawing.Size(98, 22)
        Me.cmbMultireportMasterJob.TabIndex = 5
        Me.cmbMultireportMasterJob.ToolTip = "Report master job to multireport all jobs connected with it"
        '
        'txtCriticalEquipmentNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtCriticalEquipmentNumber, False)
        Me.txtCriticalEquipmentNumber.EditValue = ""
        Me.txtCriticalEquipmentNumber.Location = New System.Drawing.Point(764, 62)
        Me.txtCriticalEquipmentNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCriticalEquipmentNumber.Name = "txtCriticalEquipmentNumber"
        Me.txtCriticalEquipmentNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCriticalEquipmentNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCriticalEquipmentNumber.Properties.MaxLength = 20
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtCriticalEquipmentNumber, True)
        Me.txtCriticalEquipmentNumber.Size = New System.Drawing.Size(136, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtCriticalEquipmentNumber, OptionsSpelling19)
        Me.txtCriticalEquipmentNumber.TabIndex = 6
        Me.txtCriticalEquipmentNumber.ToolTip = "Critical Equipment number"
        Me.txtCriticalEquipmentNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxJobLayout
        '
        Me.gboxJobLayout.Controls.Add(Me.txtNotes)
        Me.gboxJobLayout.Controls.Add(Me.chkIsActiveJob)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl11)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl10)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl9)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl8)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl7)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl4)
        Me.gboxJobLayout.Controls.Add(Me.LabelControl3)
        Me.gboxJobLayout.Controls.Add(Me.cmbDevice)
        Me.gboxJobLayout.Controls.Add(Me.gboxAutomation)
        Me.gboxJobLayout.Controls.Add(Me.cmbLayoutTitle)
        Me.gboxJobLayout.Controls.Add(Me.cbtViewAdvancedReport)
        Me.gboxJobLayout.Controls.Add(Me.txtDescription)
        Me.gboxJobLayout.Controls.Add(Me.cmbLayoutNumber)
        Me.gboxJobLayout.Controls.Add(Me.cbtViewJobLayout)
        Me.gboxJobLayout.Controls.Add(Me.cmbConfirmedBy)
        Me.gboxJobLayout.Controls.Add(Me.cmbAdvancedReportTitle)
        Me.gboxJobLayout.Controls.Add(Me.chkCriticalEquipment)
        Me.gboxJobLayout.Controls.Add(Me.cmbIncharged)
        Me.gboxJobLayout.Controls.Add(Me.cmbDepartment)
        Me.gboxJobLayout.Controls.Add(Me.cmbJobType)
        Me.gboxJobLayout.Location = New System.Drawing.Point(4, 92)
        Me.gboxJobLayout.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxJobLayout.Name = "gboxJobLayout"
        Me.gboxJobLayout.ShowCaption = False
        Me.gboxJobLayout.Size = New System.Drawing.Size(907, 446)
        Me.gboxJobLayout.TabIndex = 45
        '
        'txtNotes
        '
        Me.txtNotes.EditValue = ""
        Me.txtNotes.Location = New System.Drawing.Point(4, 294)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Properties.AdvancedModeOptions.Label = "Notes"
        Me.txtNotes.Properties.MaxLength = 30000
        Me.txtNotes.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(588, 146)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtNotes, OptionsSpelling20)
        Me.txtNotes.TabIndex = 12
        Me.txtNotes.ToolTip = "Individual job's notes"
        '
        'chkIsActiveJob
        '
        Me.chkIsActiveJob.Location = New System.Drawing.Point(808, 152)
        Me.chkIsActiveJob.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkIsActiveJob.Name = "chkIsActiveJob"
        Me.chkIsActiveJob.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActiveJob.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsActiveJob.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActiveJob.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.chkIsActiveJob.Properties.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActiveJob.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.chkIsActiveJob.Properties.AppearanceFocused.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActiveJob.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.chkIsActiveJob.Properties.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActiveJob.Properties.Caption = "Active job"
        Me.chkIsActiveJob.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsActiveJob.Size = New System.Drawing.Size(88, 24)
        Me.chkIsActiveJob.TabIndex = 9
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl11.Location = New System.Drawing.Point(601, 127)
        Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl11.TabIndex = 146
        Me.LabelControl11.Text = "Device/label:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl10.Location = New System.Drawing.Point(603, 97)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl10.TabIndex = 146
        Me.LabelControl10.Text = "Confirmed:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl9.Location = New System.Drawing.Point(604, 67)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl9.TabIndex = 146
        Me.LabelControl9.Text = "Incharged:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl8.Location = New System.Drawing.Point(603, 37)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl8.TabIndex = 146
        Me.LabelControl8.Text = "Job type:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl7.Location = New System.Drawing.Point(604, 9)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl7.TabIndex = 145
        Me.LabelControl7.Text = "Department:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl4.Location = New System.Drawing.Point(5, 38)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(77, 16)
        Me.LabelControl4.TabIndex = 145
        Me.LabelControl4.Text = "Adv. report:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.Location = New System.Drawing.Point(3, 9)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl3.TabIndex = 145
        Me.LabelControl3.Text = "Job layout:"
        '
        'cmbDevice
        '
        Me.cmbDevice.Location = New System.Drawing.Point(686, 124)
        Me.cmbDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDevice.Name = "cmbDevice"
        Me.cmbDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbDevice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDevice.Size = New System.Drawing.Size(210, 22)
        Me.cmbDevice.TabIndex = 8
        '
        'gboxAutomation
        '
        Me.gboxAutomation.Controls.Add(Me.LabelControl17)
        Me.gboxAutomation.Controls.Add(Me.LabelControl16)
        Me.gboxAutomation.Controls.Add(Me.LabelControl14)
        Me.gboxAutomation.Controls.Add(Me.LabelControl15)
        Me.gboxAutomation.Controls.Add(Me.LabelControl12)
        Me.gboxAutomation.Controls.Add(Me.cmbAPNCode)
        Me.gboxAutomation.Controls.Add(Me.txtAPNFunction)
        Me.gboxAutomation.Controls.Add(Me.txtAPNNumber)
        Me.gboxAutomation.Controls.Add(Me.spinAPNRangeL)
        Me.gboxAutomation.Controls.Add(Me.spinAPNRangeH)
        Me.gboxAutomation.Controls.Add(Me.txtAPNLocation)
        Me.gboxAutomation.Controls.Add(Me.cmbAPNUnit)
        Me.gboxAutomation.Controls.Add(Me.LabelControl13)
        Me.gboxAutomation.Controls.Add(Me.LabelControl18)
        Me.gboxAutomation.Location = New System.Drawing.Point(599, 210)
        Me.gboxAutomation.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAutomation.Name = "gboxAutomation"
        Me.gboxAutomation.Size = New System.Drawing.Size(301, 230)
        Me.gboxAutomation.TabIndex = 13
        Me.gboxAutomation.Text = "Automation / megatest"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl17.Location = New System.Drawing.Point(0, 174)
        Me.LabelControl17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl17.TabIndex = 149
        Me.LabelControl17.Text = "Location:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl16.Location = New System.Drawing.Point(0, 150)
        Me.LabelControl16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl16.TabIndex = 148
        Me.LabelControl16.Text = "Range low:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl14.Location = New System.Drawing.Point(0, 93)
        Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl14.TabIndex = 147
        Me.LabelControl14.Text = "Function:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl15.Location = New System.Drawing.Point(0, 121)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl15.TabIndex = 147
        Me.LabelControl15.Text = "Range high:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(0, 35)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl12.TabIndex = 146
        Me.LabelControl12.Text = "ISO code:"
        '
        'cmbAPNCode
        '
        Me.cmbAPNCode.Location = New System.Drawing.Point(76, 32)
        Me.cmbAPNCode.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAPNCode.Name = "cmbAPNCode"
        Me.cmbAPNCode.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFit
        Me.cmbAPNCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbAPNCode.Properties.CaseSensitiveSearch = True
        Me.cmbAPNCode.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AutomationCode", "Automation Code", 93, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AutomationCodeDescription", "Automation Code Description", 149, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbAPNCode.Properties.DataSource = Me.ClsMAAutomationCodeBindingSource
        Me.cmbAPNCode.Properties.DisplayMember = "AutomationCode"
        Me.cmbAPNCode.Properties.NullText = ""
        Me.cmbAPNCode.Properties.ShowFooter = False
        Me.cmbAPNCode.Properties.ShowLines = False
        Me.cmbAPNCode.Properties.ValueMember = "AutomationCode"
        Me.cmbAPNCode.Size = New System.Drawing.Size(74, 22)
        Me.cmbAPNCode.TabIndex = 0
        Me.cmbAPNCode.ToolTip = "Automation code"
        Me.cmbAPNCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAAutomationCodeBindingSource
        '
        Me.ClsMAAutomationCodeBindingSource.DataSource = GetType(IXNOVO.clsMAAutomationCode)
        '
        'txtAPNFunction
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtAPNFunction, False)
        Me.txtAPNFunction.EditValue = ""
        Me.txtAPNFunction.Location = New System.Drawing.Point(76, 90)
        Me.txtAPNFunction.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAPNFunction.Name = "txtAPNFunction"
        Me.txtAPNFunction.Properties.MaxLength = 50
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtAPNFunction, True)
        Me.txtAPNFunction.Size = New System.Drawing.Size(222, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtAPNFunction, OptionsSpelling21)
        Me.txtAPNFunction.TabIndex = 2
        Me.txtAPNFunction.ToolTip = "Automation test function"
        Me.txtAPNFunction.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtAPNNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtAPNNumber, False)
        Me.txtAPNNumber.EditValue = ""
        Me.txtAPNNumber.Location = New System.Drawing.Point(76, 60)
        Me.txtAPNNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAPNNumber.Name = "txtAPNNumber"
        Me.txtAPNNumber.Properties.MaxLength = 20
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtAPNNumber, True)
        Me.txtAPNNumber.Size = New System.Drawing.Size(112, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtAPNNumber, OptionsSpelling22)
        Me.txtAPNNumber.TabIndex = 1
        Me.txtAPNNumber.ToolTip = "Automation test number"
        Me.txtAPNNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'spinAPNRangeL
        '
        Me.spinAPNRangeL.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAPNRangeL.Location = New System.Drawing.Point(76, 147)
        Me.spinAPNRangeL.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinAPNRangeL.Name = "spinAPNRangeL"
        Me.spinAPNRangeL.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinAPNRangeL.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAPNRangeL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAPNRangeL.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeL.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeL.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinAPNRangeL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAPNRangeL.Properties.MaskSettings.Set("mask", "n2")
        Me.spinAPNRangeL.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinAPNRangeL.Properties.MaxLength = 8
        Me.spinAPNRangeL.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinAPNRangeL.Size = New System.Drawing.Size(74, 22)
        Me.spinAPNRangeL.TabIndex = 4
        Me.spinAPNRangeL.ToolTip = "Automation/megatest range low limit"
        '
        'spinAPNRangeH
        '
        Me.spinAPNRangeH.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAPNRangeH.Location = New System.Drawing.Point(76, 118)
        Me.spinAPNRangeH.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinAPNRangeH.Name = "spinAPNRangeH"
        Me.spinAPNRangeH.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinAPNRangeH.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAPNRangeH.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAPNRangeH.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeH.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinAPNRangeH.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.spinAPNRangeH.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinAPNRangeH.Properties.MaskSettings.Set("mask", "n2")
        Me.spinAPNRangeH.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinAPNRangeH.Properties.MaxLength = 8
        Me.spinAPNRangeH.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinAPNRangeH.Size = New System.Drawing.Size(74, 22)
        Me.spinAPNRangeH.TabIndex = 3
        Me.spinAPNRangeH.ToolTip = "Automation range high limit"
        '
        'txtAPNLocation
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtAPNLocation, False)
        Me.txtAPNLocation.EditValue = ""
        Me.txtAPNLocation.Location = New System.Drawing.Point(76, 173)
        Me.txtAPNLocation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAPNLocation.Name = "txtAPNLocation"
        Me.txtAPNLocation.Properties.MaxLength = 50
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtAPNLocation, True)
        Me.txtAPNLocation.Size = New System.Drawing.Size(222, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtAPNLocation, OptionsSpelling6)
        Me.txtAPNLocation.TabIndex = 6
        Me.txtAPNLocation.ToolTip = "Automation test location"
        Me.txtAPNLocation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbAPNUnit
        '
        Me.cmbAPNUnit.EditValue = ""
        Me.cmbAPNUnit.Location = New System.Drawing.Point(191, 131)
        Me.cmbAPNUnit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAPNUnit.Name = "cmbAPNUnit"
        Me.cmbAPNUnit.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbAPNUnit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbAPNUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbAPNUnit.Properties.CaseSensitiveSearch = True
        Me.cmbAPNUnit.Properties.DropDownRows = 16
        Me.cmbAPNUnit.Properties.Items.AddRange(New Object() {"", "-", "%", "Angle deg", "C deg", "V", "A", "MOhm", "kW", "Bar", "kPa", "MPa", "Hz", "m", "cm", "rpm", "m3/h", "g/cm3", "cST", "Position", "Sec"})
        Me.cmbAPNUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAPNUnit.Size = New System.Drawing.Size(107, 22)
        Me.cmbAPNUnit.TabIndex = 5
        Me.cmbAPNUnit.ToolTip = "Automation/megatest range unit"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl13.Location = New System.Drawing.Point(14, 63)
        Me.LabelControl13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl13.TabIndex = 147
        Me.LabelControl13.Text = "Number:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl18.Location = New System.Drawing.Point(145, 134)
        Me.LabelControl18.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(43, 16)
        Me.LabelControl18.TabIndex = 149
        Me.LabelControl18.Text = "Unit:"
        '
        'cmbLayoutTitle
        '
        Me.cmbLayoutTitle.EditValue = ""
        Me.cmbLayoutTitle.Location = New System.Drawing.Point(172, 5)
        Me.cmbLayoutTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLayoutTitle.Name = "cmbLayoutTitle"
        Me.cmbLayoutTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbLayoutTitle.Properties.DropDownRows = 10
        Me.cmbLayoutTitle.Properties.ImmediatePopup = True
        Me.cmbLayoutTitle.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbLayoutTitle.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbLayoutTitle.Properties.Sorted = True
        Me.cmbLayoutTitle.Size = New System.Drawing.Size(395, 22)
        Me.cmbLayoutTitle.TabIndex = 1
        Me.cmbLayoutTitle.ToolTip = "Select layout title to enforce use layout"
        Me.cmbLayoutTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.ImageOptions.Image = My.Resources.Resources.Info_16
        Me.cbtViewAdvancedReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(570, 33)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(27, 28)
        Me.cbtViewAdvancedReport.TabIndex = 14
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtDescription
        '
        Me.txtDescription.EditValue = ""
        Me.txtDescription.Location = New System.Drawing.Point(3, 65)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.AdvancedModeOptions.Label = "Description"
        Me.txtDescription.Properties.MaxLength = 30000
        Me.txtDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(589, 224)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtDescription, OptionsSpelling7)
        Me.txtDescription.TabIndex = 11
        '
        'cmbLayoutNumber
        '
        Me.cmbLayoutNumber.EditValue = ""
        Me.cmbLayoutNumber.Location = New System.Drawing.Point(88, 5)
        Me.cmbLayoutNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLayoutNumber.Name = "cmbLayoutNumber"
        Me.cmbLayoutNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbLayoutNumber.Properties.CaseSensitiveSearch = True
        Me.cmbLayoutNumber.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbLayoutNumber.Properties.DropDownRows = 10
        Me.cmbLayoutNumber.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbLayoutNumber.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbLayoutNumber.Size = New System.Drawing.Size(78, 22)
        Me.cmbLayoutNumber.TabIndex = 0
        Me.cmbLayoutNumber.ToolTip = "Select layout number to enforce use layout"
        Me.cmbLayoutNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewJobLayout
        '
        Me.cbtViewJobLayout.ImageOptions.Image = My.Resources.Resources.Info_16
        Me.cbtViewJobLayout.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewJobLayout.Location = New System.Drawing.Point(570, 2)
        Me.cbtViewJobLayout.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtViewJobLayout.Name = "cbtViewJobLayout"
        Me.cbtViewJobLayout.Size = New System.Drawing.Size(27, 28)
        Me.cbtViewJobLayout.TabIndex = 13
        Me.cbtViewJobLayout.ToolTip = "View job layout details"
        Me.cbtViewJobLayout.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbConfirmedBy
        '
        Me.cmbConfirmedBy.Location = New System.Drawing.Point(686, 94)
        Me.cmbConfirmedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbConfirmedBy.Name = "cmbConfirmedBy"
        Me.cmbConfirmedBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbConfirmedBy.Properties.DropDownRows = 10
        Me.cmbConfirmedBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbConfirmedBy.Size = New System.Drawing.Size(210, 22)
        Me.cmbConfirmedBy.TabIndex = 7
        Me.cmbConfirmedBy.ToolTip = "Select incharged to enforce report confirmation"
        Me.cmbConfirmedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbAdvancedReportTitle
        '
        Me.cmbAdvancedReportTitle.EditValue = ""
        Me.cmbAdvancedReportTitle.Location = New System.Drawing.Point(88, 34)
        Me.cmbAdvancedReportTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbAdvancedReportTitle.Name = "cmbAdvancedReportTitle"
        Me.cmbAdvancedReportTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbAdvancedReportTitle.Properties.DropDownRows = 10
        Me.cmbAdvancedReportTitle.Properties.ImmediatePopup = True
        Me.cmbAdvancedReportTitle.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbAdvancedReportTitle.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbAdvancedReportTitle.Size = New System.Drawing.Size(477, 22)
        Me.cmbAdvancedReportTitle.TabIndex = 2
        Me.cmbAdvancedReportTitle.ToolTip = "Select advanced report title to enforce use advanced report"
        Me.cmbAdvancedReportTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkCriticalEquipment
        '
        Me.chkCriticalEquipment.Location = New System.Drawing.Point(741, 180)
        Me.chkCriticalEquipment.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkCriticalEquipment.Name = "chkCriticalEquipment"
        Me.chkCriticalEquipment.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCriticalEquipment.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.AppearanceFocused.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCriticalEquipment.Properties.Caption = "Critical equipment"
        Me.chkCriticalEquipment.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCriticalEquipment.Size = New System.Drawing.Size(155, 24)
        Me.chkCriticalEquipment.TabIndex = 10
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(686, 64)
        Me.cmbIncharged.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbIncharged.Properties.DropDownRows = 10
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIncharged.Size = New System.Drawing.Size(210, 22)
        Me.cmbIncharged.TabIndex = 5
        '
        'cmbDepartment
        '
        Me.cmbDepartment.Location = New System.Drawing.Point(686, 5)
        Me.cmbDepartment.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDepartment.Name = "cmbDepartment"
        Me.cmbDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbDepartment.Properties.DropDownRows = 10
        Me.cmbDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDepartment.Size = New System.Drawing.Size(210, 22)
        Me.cmbDepartment.TabIndex = 3
        '
        'cmbJobType
        '
        Me.cmbJobType.Location = New System.Drawing.Point(686, 34)
        Me.cmbJobType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbJobType.Name = "cmbJobType"
        Me.cmbJobType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbJobType.Properties.DropDownRows = 10
        Me.cmbJobType.Properties.Items.AddRange(New Object() {"-", "Automation", "Checking", "Inspection", "Megatest", "Overhaul", "Renewal", "Training", "Survey"})
        Me.cmbJobType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbJobType.Size = New System.Drawing.Size(210, 22)
        Me.cmbJobType.TabIndex = 4
        '
        'txtSurveyNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtSurveyNumber, False)
        Me.txtSurveyNumber.EditValue = ""
        Me.txtSurveyNumber.Location = New System.Drawing.Point(764, 32)
        Me.txtSurveyNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSurveyNumber.Name = "txtSurveyNumber"
        Me.txtSurveyNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSurveyNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSurveyNumber.Properties.MaxLength = 20
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtSurveyNumber, True)
        Me.txtSurveyNumber.Size = New System.Drawing.Size(136, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtSurveyNumber, OptionsSpelling8)
        Me.txtSurveyNumber.TabIndex = 2
        Me.txtSurveyNumber.ToolTip = "Job number dependent on job type and department"
        Me.txtSurveyNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtChangeComponent
        '
        Me.cbtChangeComponent.ImageOptions.Image = My.Resources.Resources.Wheel_16
        Me.cbtChangeComponent.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtChangeComponent.Location = New System.Drawing.Point(574, 57)
        Me.cbtChangeComponent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtChangeComponent.Name = "cbtChangeComponent"
        Me.cbtChangeComponent.Size = New System.Drawing.Size(27, 28)
        Me.cbtChangeComponent.TabIndex = 4
        Me.cbtChangeComponent.ToolTip = "Change component number the job is linked to"
        Me.cbtChangeComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblComponent
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblComponent, False)
        Me.txtlblComponent.EditValue = ""
        Me.txtlblComponent.Location = New System.Drawing.Point(94, 60)
        Me.txtlblComponent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblComponent.Name = "txtlblComponent"
        Me.txtlblComponent.Properties.NullText = "Component number, title"
        Me.txtlblComponent.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblComponent, True)
        Me.txtlblComponent.Size = New System.Drawing.Size(476, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblComponent, OptionsSpelling9)
        Me.txtlblComponent.TabIndex = 3
        Me.txtlblComponent.ToolTip = "Component number and title linked with"
        Me.txtlblComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblJobNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblJobNumber, False)
        Me.txtlblJobNumber.EditValue = "XX 00000"
        Me.txtlblJobNumber.Location = New System.Drawing.Point(606, 32)
        Me.txtlblJobNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblJobNumber.Name = "txtlblJobNumber"
        Me.txtlblJobNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblJobNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblJobNumber.Properties.MaxLength = 7
        Me.txtlblJobNumber.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblJobNumber, True)
        Me.txtlblJobNumber.Size = New System.Drawing.Size(78, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblJobNumber, OptionsSpelling10)
        Me.txtlblJobNumber.TabIndex = 1
        Me.txtlblJobNumber.TabStop = False
        Me.txtlblJobNumber.ToolTip = "Job number dependent on job type and department"
        Me.txtlblJobNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtJobTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtJobTitle, False)
        Me.txtJobTitle.EditValue = ""
        Me.txtJobTitle.Location = New System.Drawing.Point(94, 32)
        Me.txtJobTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Properties.MaxLength = 255
        Me.txtJobTitle.Properties.NullValuePrompt = "Input job title"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtJobTitle, True)
        Me.txtJobTitle.Size = New System.Drawing.Size(508, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtJobTitle, OptionsSpelling11)
        Me.txtJobTitle.TabIndex = 0
        Me.txtJobTitle.ToolTip = "Job title"
        Me.txtJobTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl6.Location = New System.Drawing.Point(697, 65)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl6.TabIndex = 145
        Me.LabelControl6.Text = "C. E. no:"
        '
        'cbtWorkOrder
        '
        Me.cbtWorkOrder.Appearance.Options.UseTextOptions = True
        Me.cbtWorkOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtWorkOrder.ImageOptions.ImageIndex = 3
        Me.cbtWorkOrder.ImageOptions.ImageList = Me.imlIML
        Me.cbtWorkOrder.Location = New System.Drawing.Point(445, 3)
        Me.cbtWorkOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtWorkOrder.Name = "cbtWorkOrder"
        Me.cbtWorkOrder.Size = New System.Drawing.Size(152, 27)
        Me.cbtWorkOrder.TabIndex = 11
        Me.cbtWorkOrder.Text = "Create Work Order"
        Me.cbtWorkOrder.ToolTip = "New work order for job is created"
        Me.cbtWorkOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        Me.imlIML.InsertImage(My.Resources.Resources.Database_32, "Database_32", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Database_32")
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
        Me.imlIML.InsertImage(My.Resources.Resources.Trends_16, "Trends_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "Trends_16")
        Me.imlIML.Images.SetKeyName(13, "CalendarExclusions_32.png")
        '
        'cbtPrintJob
        '
        Me.cbtPrintJob.Appearance.Options.UseTextOptions = True
        Me.cbtPrintJob.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtPrintJob.ImageOptions.ImageIndex = 2
        Me.cbtPrintJob.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintJob.Location = New System.Drawing.Point(603, 3)
        Me.cbtPrintJob.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintJob.Name = "cbtPrintJob"
        Me.cbtPrintJob.Size = New System.Drawing.Size(104, 27)
        Me.cbtPrintJob.TabIndex = 14
        Me.cbtPrintJob.Text = "Print job"
        Me.cbtPrintJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtReportJob
        '
        Me.cbtReportJob.Appearance.Options.UseTextOptions = True
        Me.cbtReportJob.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtReportJob.ImageOptions.ImageIndex = 5
        Me.cbtReportJob.ImageOptions.ImageList = Me.imlIML
        Me.cbtReportJob.Location = New System.Drawing.Point(603, 3)
        Me.cbtReportJob.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtReportJob.Name = "cbtReportJob"
        Me.cbtReportJob.Size = New System.Drawing.Size(104, 27)
        Me.cbtReportJob.TabIndex = 13
        Me.cbtReportJob.Text = "Report job"
        '
        'cbtSaveLayout
        '
        Me.cbtSaveLayout.Appearance.Options.UseTextOptions = True
        Me.cbtSaveLayout.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtSaveLayout.ImageOptions.ImageIndex = 6
        Me.cbtSaveLayout.ImageOptions.ImageList = Me.imlIML
        Me.cbtSaveLayout.Location = New System.Drawing.Point(445, 3)
        Me.cbtSaveLayout.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSaveLayout.Name = "cbtSaveLayout"
        Me.cbtSaveLayout.Size = New System.Drawing.Size(152, 27)
        Me.cbtSaveLayout.TabIndex = 12
        Me.cbtSaveLayout.Text = "Save layout from job"
        Me.cbtSaveLayout.ToolTip = "Save basic job settings as new job layout"
        Me.cbtSaveLayout.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtJobHistory
        '
        Me.cbtJobHistory.Appearance.Options.UseTextOptions = True
        Me.cbtJobHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtJobHistory.ImageOptions.ImageIndex = 7
        Me.cbtJobHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtJobHistory.Location = New System.Drawing.Point(151, 3)
        Me.cbtJobHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtJobHistory.Name = "cbtJobHistory"
        Me.cbtJobHistory.Size = New System.Drawing.Size(145, 27)
        Me.cbtJobHistory.TabIndex = 8
        Me.cbtJobHistory.Text = "Job changes history"
        Me.cbtJobHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtTrendAdvancedReports
        '
        Me.cbtTrendAdvancedReports.Appearance.Options.UseTextOptions = True
        Me.cbtTrendAdvancedReports.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtTrendAdvancedReports.ImageOptions.ImageIndex = 12
        Me.cbtTrendAdvancedReports.ImageOptions.ImageList = Me.imlIML
        Me.cbtTrendAdvancedReports.Location = New System.Drawing.Point(8, 3)
        Me.cbtTrendAdvancedReports.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtTrendAdvancedReports.Name = "cbtTrendAdvancedReports"
        Me.cbtTrendAdvancedReports.Size = New System.Drawing.Size(137, 27)
        Me.cbtTrendAdvancedReports.TabIndex = 6
        Me.cbtTrendAdvancedReports.Text = "Adv. reports trends"
        Me.cbtTrendAdvancedReports.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtReportsHistory
        '
        Me.cbtReportsHistory.Appearance.Options.UseTextOptions = True
        Me.cbtReportsHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtReportsHistory.ImageOptions.ImageIndex = 8
        Me.cbtReportsHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtReportsHistory.Location = New System.Drawing.Point(302, 3)
        Me.cbtReportsHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtReportsHistory.Name = "cbtReportsHistory"
        Me.cbtReportsHistory.Size = New System.Drawing.Size(137, 27)
        Me.cbtReportsHistory.TabIndex = 10
        Me.cbtReportsHistory.Text = "Reports history"
        Me.cbtReportsHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtTrendReportsValues
        '
        Me.cbtTrendReportsValues.Appearance.Options.UseTextOptions = True
        Me.cbtTrendReportsValues.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtTrendReportsValues.ImageOptions.ImageIndex = 12
        Me.cbtTrendReportsValues.ImageOptions.ImageList = Me.imlIML
        Me.cbtTrendReportsValues.Location = New System.Drawing.Point(9, 3)
        Me.cbtTrendReportsValues.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtTrendReportsValues.Name = "cbtTrendReportsValues"
        Me.cbtTrendReportsValues.Size = New System.Drawing.Size(136, 27)
        Me.cbtTrendReportsValues.TabIndex = 7
        Me.cbtTrendReportsValues.Text = "Rep. values trends"
        Me.cbtTrendReportsValues.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtWorkOrdersHistory
        '
        Me.cbtWorkOrdersHistory.Appearance.Options.UseTextOptions = True
        Me.cbtWorkOrdersHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtWorkOrdersHistory.ImageOptions.ImageIndex = 11
        Me.cbtWorkOrdersHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtWorkOrdersHistory.Location = New System.Drawing.Point(151, 3)
        Me.cbtWorkOrdersHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtWorkOrdersHistory.Name = "cbtWorkOrdersHistory"
        Me.cbtWorkOrdersHistory.Size = New System.Drawing.Size(145, 27)
        Me.cbtWorkOrdersHistory.TabIndex = 9
        Me.cbtWorkOrdersHistory.Text = "Work orders history"
        Me.cbtWorkOrdersHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtRescheduleJob
        '
        Me.cbtRescheduleJob.Appearance.Options.UseTextOptions = True
        Me.cbtRescheduleJob.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtRescheduleJob.ImageOptions.ImageIndex = 0
        Me.cbtRescheduleJob.ImageOptions.ImageList = Me.imlIML
        Me.cbtRescheduleJob.Location = New System.Drawing.Point(8, 155)
        Me.cbtRescheduleJob.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtRescheduleJob.Name = "cbtRescheduleJob"
        Me.cbtRescheduleJob.Size = New System.Drawing.Size(150, 28)
        Me.cbtRescheduleJob.TabIndex = 3
        Me.cbtRescheduleJob.Text = "Change schedule"
        Me.cbtRescheduleJob.ToolTip = "Differ or advance once due date/hours for job"
        Me.cbtRescheduleJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        Me.panHeader.Size = New System.Drawing.Size(912, 56)
        Me.panHeader.TabIndex = 11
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
        Me.panCaptions.Location = New System.Drawing.Point(50, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(826, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.BackColor = System.Drawing.Color.Transparent
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.ForeColor = System.Drawing.Color.White
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(820, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(818, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage job"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Jobs_32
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
        Me.btnHelp.Location = New System.Drawing.Point(880, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxPeriod
        '
        Me.gboxPeriod.CaptionImageOptions.Image = My.Resources.Resources.CalendarBlue_16
        Me.TablePanel1.SetColumn(Me.gboxPeriod, 0)
        Me.gboxPeriod.Controls.Add(Me.cbtReportExclusions)
        Me.gboxPeriod.Controls.Add(Me.txtlblDifferAdvance)
        Me.gboxPeriod.Controls.Add(Me.lblDifferAdvanceType)
        Me.gboxPeriod.Controls.Add(Me.progAlreadyGone)
        Me.gboxPeriod.Controls.Add(Me.gboxHoursDependent)
        Me.gboxPeriod.Controls.Add(Me.gboxDateDependent)
        Me.gboxPeriod.Controls.Add(Me.cmbPeriod)
        Me.gboxPeriod.Controls.Add(Me.cbtRescheduleJob)
        Me.gboxPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPeriod.Location = New System.Drawing.Point(3, 550)
        Me.gboxPeriod.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gboxPeriod.Name = "gboxPeriod"
        Me.TablePanel1.SetRow(Me.gboxPeriod, 1)
        Me.gboxPeriod.Size = New System.Drawing.Size(912, 188)
        Me.gboxPeriod.TabIndex = 0
        Me.gboxPeriod.Text = "Period"
        '
        'cbtReportExclusions
        '
        Me.cbtReportExclusions.Appearance.Options.UseTextOptions = True
        Me.cbtReportExclusions.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtReportExclusions.ImageOptions.ImageIndex = 13
        Me.cbtReportExclusions.ImageOptions.ImageList = Me.imlIML
        Me.cbtReportExclusions.Location = New System.Drawing.Point(8, 121)
        Me.cbtReportExclusions.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtReportExclusions.Name = "cbtReportExclusions"
        Me.cbtReportExclusions.Size = New System.Drawing.Size(150, 28)
        Me.cbtReportExclusions.TabIndex = 2
        Me.cbtReportExclusions.Text = "Reporting exclusions"
        Me.cbtReportExclusions.ToolTip = "Select week days which will be not taken to calculate due date."
        Me.cbtReportExclusions.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblDifferAdvance
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblDifferAdvance, False)
        Me.txtlblDifferAdvance.EditValue = ""
        Me.txtlblDifferAdvance.Location = New System.Drawing.Point(112, 91)
        Me.txtlblDifferAdvance.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblDifferAdvance.Name = "txtlblDifferAdvance"
        Me.txtlblDifferAdvance.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtlblDifferAdvance.Properties.Appearance.Options.UseForeColor = True
        Me.txtlblDifferAdvance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblDifferAdvance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblDifferAdvance.Properties.MaxLength = 6
        Me.txtlblDifferAdvance.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblDifferAdvance, True)
        Me.txtlblDifferAdvance.Size = New System.Drawing.Size(46, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblDifferAdvance, OptionsSpelling1)
        Me.txtlblDifferAdvance.TabIndex = 1
        Me.txtlblDifferAdvance.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'lblDifferAdvanceType
        '
        Me.lblDifferAdvanceType.Location = New System.Drawing.Point(11, 95)
        Me.lblDifferAdvanceType.Name = "lblDifferAdvanceType"
        Me.lblDifferAdvanceType.Size = New System.Drawing.Size(85, 17)
        Me.lblDifferAdvanceType.TabIndex = 38
        Me.lblDifferAdvanceType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'progAlreadyGone
        '
        Me.progAlreadyGone.EditValue = 50
        Me.progAlreadyGone.Location = New System.Drawing.Point(7, 63)
        Me.progAlreadyGone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.progAlreadyGone.Name = "progAlreadyGone"
        Me.progAlreadyGone.Properties.AllowFocused = False
        Me.progAlreadyGone.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.progAlreadyGone.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.progAlreadyGone.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.progAlreadyGone.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.progAlreadyGone.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.progAlreadyGone.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.progAlreadyGone.Properties.PercentView = False
        Me.progAlreadyGone.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.progAlreadyGone.Properties.ShowTitle = True
        Me.progAlreadyGone.Properties.StartColor = System.Drawing.Color.Green
        Me.progAlreadyGone.Properties.Step = 1
        Me.progAlreadyGone.Size = New System.Drawing.Size(150, 22)
        Me.progAlreadyGone.TabIndex = 0
        Me.progAlreadyGone.ToolTip = "Percent value already gone in period"
        Me.progAlreadyGone.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxHoursDependent
        '
        Me.gboxHoursDependent.Controls.Add(Me.LabelControl28)
        Me.gboxHoursDependent.Controls.Add(Me.LabelControl27)
        Me.gboxHoursDependent.Controls.Add(Me.LabelControl26)
        Me.gboxHoursDependent.Controls.Add(Me.LabelControl25)
        Me.gboxHoursDependent.Controls.Add(Me.LabelControl24)
        Me.gboxHoursDependent.Controls.Add(Me.LabelControl23)
        Me.gboxHoursDependent.Controls.Add(Me.spinPeriodHours)
        Me.gboxHoursDependent.Controls.Add(Me.dtpLastReportHours)
        Me.gboxHoursDependent.Controls.Add(Me.spinRunHoursAlert)
        Me.gboxHoursDependent.Controls.Add(Me.txtlblLastReport)
        Me.gboxHoursDependent.Controls.Add(Me.spinDueHours)
        Me.gboxHoursDependent.Location = New System.Drawing.Point(532, 32)
        Me.gboxHoursDependent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gboxHoursDependent.Name = "gboxHoursDependent"
        Me.gboxHoursDependent.Size = New System.Drawing.Size(379, 151)
        Me.gboxHoursDependent.TabIndex = 5
        Me.gboxHoursDependent.Text = "Hours dependent"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Options.UseTextOptions = True
        Me.LabelControl28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl28.Location = New System.Drawing.Point(188, 68)
        Me.LabelControl28.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(105, 16)
        Me.LabelControl28.TabIndex = 150
        Me.LabelControl28.Text = "Due window [%]:"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Options.UseTextOptions = True
        Me.LabelControl27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl27.Location = New System.Drawing.Point(175, 99)
        Me.LabelControl27.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(63, 16)
        Me.LabelControl27.TabIndex = 150
        Me.LabelControl27.Text = "with date:"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Options.UseTextOptions = True
        Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl26.Location = New System.Drawing.Point(9, 98)
        Me.LabelControl26.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl26.TabIndex = 149
        Me.LabelControl26.Text = "Last report:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Options.UseTextOptions = True
        Me.LabelControl25.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl25.Location = New System.Drawing.Point(9, 69)
        Me.LabelControl25.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl25.TabIndex = 149
        Me.LabelControl25.Text = "Due hours:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Options.UseTextOptions = True
        Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl24.Location = New System.Drawing.Point(181, 38)
        Me.LabelControl24.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl24.TabIndex = 154
        Me.LabelControl24.Text = "Hours:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl23.Location = New System.Drawing.Point(9, 39)
        Me.LabelControl23.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl23.TabIndex = 148
        Me.LabelControl23.Text = "Period:"
        '
        'spinPeriodHours
        '
        Me.spinPeriodHours.EditValue = New Decimal(New Integer() {500, 0, 0, 0})
        Me.spinPeriodHours.Location = New System.Drawing.Point(83, 34)
        Me.spinPeriodHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinPeriodHours.Name = "spinPeriodHours"
        Me.spinPeriodHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPeriodHours.Properties.IsFloatValue = False
        Me.spinPeriodHours.Properties.MaskSettings.Set("mask", "N00")
        Me.spinPeriodHours.Properties.MaxLength = 5
        Me.spinPeriodHours.Properties.MaxValue = New Decimal(New Integer() {90000, 0, 0, 0})
        Me.spinPeriodHours.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinPeriodHours.Size = New System.Drawing.Size(89, 24)
        Me.spinPeriodHours.TabIndex = 0
        '
        'dtpLastReportHours
        '
        Me.dtpLastReportHours.EditValue = Nothing
        Me.dtpLastReportHours.Location = New System.Drawing.Point(245, 97)
        Me.dtpLastReportHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpLastReportHours.Name = "dtpLastReportHours"
        Me.dtpLastReportHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dtpLastReportHours.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpLastReportHours.Properties.ReadOnly = True
        Me.dtpLastReportHours.Size = New System.Drawing.Size(128, 22)
        Me.dtpLastReportHours.TabIndex = 4
        '
        'spinRunHoursAlert
        '
        Me.spinRunHoursAlert.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHoursAlert.Location = New System.Drawing.Point(300, 64)
        Me.spinRunHoursAlert.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHoursAlert.Name = "spinRunHoursAlert"
        Me.spinRunHoursAlert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHoursAlert.Properties.IsFloatValue = False
        Me.spinRunHoursAlert.Properties.MaskSettings.Set("mask", "N00")
        Me.spinRunHoursAlert.Properties.MaxLength = 3
        Me.spinRunHoursAlert.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.spinRunHoursAlert.Size = New System.Drawing.Size(73, 24)
        Me.spinRunHoursAlert.TabIndex = 3
        '
        'txtlblLastReport
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblLastReport, False)
        Me.txtlblLastReport.EditValue = ""
        Me.txtlblLastReport.Location = New System.Drawing.Point(83, 96)
        Me.txtlblLastReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblLastReport.Name = "txtlblLastReport"
        Me.txtlblLastReport.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblLastReport.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtlblLastReport.Properties.MaxLength = 6
        Me.txtlblLastReport.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblLastReport, True)
        Me.txtlblLastReport.Size = New System.Drawing.Size(89, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblLastReport, OptionsSpelling2)
        Me.txtlblLastReport.TabIndex = 2
        '
        'spinDueHours
        '
        Me.spinDueHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinDueHours.Location = New System.Drawing.Point(83, 65)
        Me.spinDueHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinDueHours.Name = "spinDueHours"
        Me.spinDueHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinDueHours.Properties.IsFloatValue = False
        Me.spinDueHours.Properties.MaskSettings.Set("mask", "N00")
        Me.spinDueHours.Properties.MaxLength = 6
        Me.spinDueHours.Properties.MaxValue = New Decimal(New Integer() {90000, 0, 0, 0})
        Me.spinDueHours.Size = New System.Drawing.Size(89, 24)
        Me.spinDueHours.TabIndex = 1
        '
        'gboxDateDependent
        '
        Me.gboxDateDependent.Controls.Add(Me.lblPeriodType)
        Me.gboxDateDependent.Controls.Add(Me.LabelControl22)
        Me.gboxDateDependent.Controls.Add(Me.LabelControl21)
        Me.gboxDateDependent.Controls.Add(Me.LabelControl20)
        Me.gboxDateDependent.Controls.Add(Me.LabelControl19)
        Me.gboxDateDependent.Controls.Add(Me.gboxDueWindow)
        Me.gboxDateDependent.Controls.Add(Me.spinPeriodDate)
        Me.gboxDateDependent.Controls.Add(Me.dtpLastReportDateDate)
        Me.gboxDateDependent.Controls.Add(Me.txtlblWeekNumber)
        Me.gboxDateDependent.Controls.Add(Me.dtpDueDate)
        Me.gboxDateDependent.Location = New System.Drawing.Point(162, 32)
        Me.gboxDateDependent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gboxDateDependent.Name = "gboxDateDependent"
        Me.gboxDateDependent.Size = New System.Drawing.Size(365, 151)
        Me.gboxDateDependent.TabIndex = 4
        Me.gboxDateDependent.Text = "Date dependent"
        '
        'lblPeriodType
        '
        Me.lblPeriodType.Appearance.Options.UseTextOptions = True
        Me.lblPeriodType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblPeriodType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblPeriodType.Location = New System.Drawing.Point(139, 40)
        Me.lblPeriodType.Margin = New System.Windows.Forms.Padding(4)
        Me.lblPeriodType.Name = "lblPeriodType"
        Me.lblPeriodType.Size = New System.Drawing.Size(60, 16)
        Me.lblPeriodType.TabIndex = 154
        Me.lblPeriodType.Text = "Days"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl22.Location = New System.Drawing.Point(5, 126)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl22.TabIndex = 148
        Me.LabelControl22.Text = "Week:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl21.Location = New System.Drawing.Point(5, 98)
        Me.LabelControl21.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl21.TabIndex = 148
        Me.LabelControl21.Text = "Last report:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl20.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl20.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl20.TabIndex = 148
        Me.LabelControl20.Text = "Due date:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl19.Location = New System.Drawing.Point(5, 40)
        Me.LabelControl19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl19.TabIndex = 147
        Me.LabelControl19.Text = "Period:"
        '
        'gboxDueWindow
        '
        Me.gboxDueWindow.Controls.Add(Me.lblDueWindowPeriod)
        Me.gboxDueWindow.Controls.Add(Me.spinDueWindow)
        Me.gboxDueWindow.Controls.Add(Me.cmbDueWindowType)
        Me.gboxDueWindow.Controls.Add(Me.chkIsDueWindow)
        Me.gboxDueWindow.Location = New System.Drawing.Point(206, 30)
        Me.gboxDueWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDueWindow.Name = "gboxDueWindow"
        Me.gboxDueWindow.ShowCaption = False
        Me.gboxDueWindow.Size = New System.Drawing.Size(153, 115)
        Me.gboxDueWindow.TabIndex = 4
        Me.gboxDueWindow.Text = "Due window"
        '
        'lblDueWindowPeriod
        '
        Me.lblDueWindowPeriod.Appearance.Options.UseTextOptions = True
        Me.lblDueWindowPeriod.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDueWindowPeriod.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblDueWindowPeriod.Location = New System.Drawing.Point(85, 69)
        Me.lblDueWindowPeriod.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDueWindowPeriod.Name = "lblDueWindowPeriod"
        Me.lblDueWindowPeriod.Size = New System.Drawing.Size(60, 16)
        Me.lblDueWindowPeriod.TabIndex = 155
        Me.lblDueWindowPeriod.Text = "Days"
        '
        'spinDueWindow
        '
        Me.spinDueWindow.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinDueWindow.Location = New System.Drawing.Point(8, 65)
        Me.spinDueWindow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinDueWindow.Name = "spinDueWindow"
        Me.spinDueWindow.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinDueWindow.Properties.IsFloatValue = False
        Me.spinDueWindow.Properties.MaskSettings.Set("mask", "N00")
        Me.spinDueWindow.Properties.MaxLength = 4
        Me.spinDueWindow.Properties.MaxValue = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.spinDueWindow.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinDueWindow.Size = New System.Drawing.Size(71, 24)
        Me.spinDueWindow.TabIndex = 2
        '
        'cmbDueWindowType
        '
        Me.cmbDueWindowType.Location = New System.Drawing.Point(8, 35)
        Me.cmbDueWindowType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDueWindowType.Name = "cmbDueWindowType"
        Me.cmbDueWindowType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbDueWindowType.Properties.Items.AddRange(New Object() {"", "Days", "Weeks", "Months", "Years"})
        Me.cmbDueWindowType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDueWindowType.Size = New System.Drawing.Size(137, 22)
        Me.cmbDueWindowType.TabIndex = 1
        '
        'chkIsDueWindow
        '
        Me.chkIsDueWindow.Location = New System.Drawing.Point(6, 6)
        Me.chkIsDueWindow.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDueWindow.Name = "chkIsDueWindow"
        Me.chkIsDueWindow.Properties.Caption = "Due window"
        Me.chkIsDueWindow.Size = New System.Drawing.Size(122, 24)
        Me.chkIsDueWindow.TabIndex = 0
        '
        'spinPeriodDate
        '
        Me.spinPeriodDate.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Location = New System.Drawing.Point(77, 36)
        Me.spinPeriodDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinPeriodDate.Name = "spinPeriodDate"
        Me.spinPeriodDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinPeriodDate.Properties.IsFloatValue = False
        Me.spinPeriodDate.Properties.MaskSettings.Set("mask", "N00")
        Me.spinPeriodDate.Properties.MaxLength = 3
        Me.spinPeriodDate.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.spinPeriodDate.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinPeriodDate.Size = New System.Drawing.Size(56, 24)
        Me.spinPeriodDate.TabIndex = 0
        '
        'dtpLastReportDateDate
        '
        Me.dtpLastReportDateDate.EditValue = Nothing
        Me.dtpLastReportDateDate.Location = New System.Drawing.Point(77, 95)
        Me.dtpLastReportDateDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpLastReportDateDate.Name = "dtpLastReportDateDate"
        Me.dtpLastReportDateDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dtpLastReportDateDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpLastReportDateDate.Properties.ReadOnly = True
        Me.dtpLastReportDateDate.Size = New System.Drawing.Size(122, 22)
        Me.dtpLastReportDateDate.TabIndex = 2
        '
        'txtlblWeekNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblWeekNumber, False)
        Me.txtlblWeekNumber.EditValue = ""
        Me.txtlblWeekNumber.Location = New System.Drawing.Point(77, 123)
        Me.txtlblWeekNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblWeekNumber.Name = "txtlblWeekNumber"
        Me.txtlblWeekNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblWeekNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblWeekNumber.Properties.MaxLength = 2
        Me.txtlblWeekNumber.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblWeekNumber, True)
        Me.txtlblWeekNumber.Size = New System.Drawing.Size(35, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblWeekNumber, OptionsSpelling3)
        Me.txtlblWeekNumber.TabIndex = 3
        Me.txtlblWeekNumber.ToolTip = "Last report number of week"
        Me.txtlblWeekNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dtpDueDate
        '
        Me.dtpDueDate.EditValue = Nothing
        Me.dtpDueDate.Location = New System.Drawing.Point(77, 65)
        Me.dtpDueDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dtpDueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDueDate.Size = New System.Drawing.Size(122, 22)
        Me.dtpDueDate.TabIndex = 1
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Location = New System.Drawing.Point(7, 32)
        Me.cmbPeriod.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbPeriod.Properties.Items.AddRange(New Object() {"", "Hours", "Days", "Weeks", "Months", "Years"})
        Me.cmbPeriod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeriod.Size = New System.Drawing.Size(150, 22)
        Me.cmbPeriod.TabIndex = 0
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 80.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(918, 880)
        Me.tabpanBase.TabIndex = 15
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 46.79!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 13.21!)})
        Me.TablePanel2.Controls.Add(Me.StackPanel3)
        Me.TablePanel2.Controls.Add(Me.StackPanel2)
        Me.TablePanel2.Controls.Add(Me.StackPanel1)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 800)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 2)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 35.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 35.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(918, 80)
        Me.TablePanel2.TabIndex = 13
        '
        'StackPanel3
        '
        Me.TablePanel2.SetColumn(Me.StackPanel3, 0)
        Me.StackPanel3.Controls.Add(Me.cbtReportJob)
        Me.StackPanel3.Controls.Add(Me.cbtSaveLayout)
        Me.StackPanel3.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel3.Controls.Add(Me.cbtJobHistory)
        Me.StackPanel3.Controls.Add(Me.cbtTrendReportsValues)
        Me.StackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel3.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel3.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel3.Name = "StackPanel3"
        Me.TablePanel2.SetRow(Me.StackPanel3, 0)
        Me.StackPanel3.Size = New System.Drawing.Size(710, 34)
        Me.StackPanel3.TabIndex = 2
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(302, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(137, 23)
        Me.SeparatorControl1.TabIndex = 14
        '
        'StackPanel2
        '
        Me.TablePanel2.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtPrintJob)
        Me.StackPanel2.Controls.Add(Me.cbtWorkOrder)
        Me.StackPanel2.Controls.Add(Me.cbtReportsHistory)
        Me.StackPanel2.Controls.Add(Me.cbtWorkOrdersHistory)
        Me.StackPanel2.Controls.Add(Me.cbtTrendAdvancedReports)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 43)
        Me.StackPanel2.Name = "StackPanel2"
        Me.TablePanel2.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(710, 34)
        Me.StackPanel2.TabIndex = 1
        '
        'StackPanel1
        '
        Me.TablePanel2.SetColumn(Me.StackPanel1, 1)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(719, 43)
        Me.StackPanel1.Name = "StackPanel1"
        Me.TablePanel2.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(196, 34)
        Me.StackPanel1.TabIndex = 0
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxJobGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxPeriod)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 547.5987!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(918, 740)
        Me.TablePanel1.TabIndex = 12
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgJobNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(918, 880)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgJobNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dlgJobNewEdit"
        CType(Me.gboxJobGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobGeneral.ResumeLayout(False)
        CType(Me.cmbMultireportMasterJob.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCriticalEquipmentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxJobLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobLayout.ResumeLayout(False)
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveJob.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAutomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAutomation.ResumeLayout(False)
        CType(Me.cmbAPNCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAAutomationCodeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPNFunction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPNNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAPNRangeL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAPNRangeH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPNLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAPNUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLayoutTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLayoutNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConfirmedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJobType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurveyNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblComponent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblJobNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPeriod.ResumeLayout(False)
        CType(Me.txtlblDifferAdvance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progAlreadyGone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxHoursDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxHoursDependent.ResumeLayout(False)
        CType(Me.spinPeriodHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportHours.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHoursAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblLastReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinDueHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDateDependent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDateDependent.ResumeLayout(False)
        CType(Me.gboxDueWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDueWindow.ResumeLayout(False)
        CType(Me.spinDueWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDueWindowType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsDueWindow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinPeriodDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportDateDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastReportDateDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblWeekNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.StackPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel3.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
