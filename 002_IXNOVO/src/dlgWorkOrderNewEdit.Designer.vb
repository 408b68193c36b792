Partial Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'VYPOŽADOVÁNO PRO DESIGNÉR WINDOWS FORM
    'K modifikaci použijte Designér Windows Form.  
    'Neupravujte v editoru kódu.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim OptionsSpelling8 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgWorkOrderNewEdit))
    Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
    Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
    Me.lblSubheader = New System.Windows.Forms.Label()
    Me.lblHeader = New System.Windows.Forms.Label()
    Me.picHeader = New System.Windows.Forms.PictureBox()
    Me.btnHelp = New System.Windows.Forms.Button()
    Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
    Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
    Me.txtlblWorkOrderNumber = New DevExpress.XtraEditors.TextEdit()
    Me.txtWorkOrderTitle = New DevExpress.XtraEditors.TextEdit()
    Me.cmbWorkOrderGroup = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbWorkOrderSource = New DevExpress.XtraEditors.CheckedComboBoxEdit()
    Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
    Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
    Me.cmbCompanyDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.txtlblIssuedBy = New DevExpress.XtraEditors.TextEdit()
    Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
    Me.cmbTechnicalManager = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
    Me.cmbContractorType = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cmbWorkType = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
    Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
    Me.cmbchkRequisitionOrders = New DevExpress.XtraEditors.CheckedComboBoxEdit()
    Me.cmbgridLocation = New DevExpress.XtraEditors.LookUpEdit()
    Me.ClsMALocationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.cbtReason = New DevExpress.XtraEditors.SimpleButton()
    Me.memtxtDescription = New DevExpress.XtraEditors.MemoEdit()
    Me.chkRequisitionOrdersEnclosed = New DevExpress.XtraEditors.CheckEdit()
    Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
    Me.cmbgridContractorDetails = New DevExpress.XtraEditors.LookUpEdit()
    Me.ClsMAAddressBindingSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
    Me.txtlblRescheduling = New DevExpress.XtraEditors.TextEdit()
    Me.txtlblOrderStatus = New DevExpress.XtraEditors.TextEdit()
    Me.txtApprovedBySignature = New DevExpress.XtraEditors.TextEdit()
    Me.txtMonitBySignature = New DevExpress.XtraEditors.TextEdit()
    Me.cmbPriority = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
    Me.dtplblIssueDate = New DevExpress.XtraEditors.DateEdit()
    Me.dtpDueDateBegin = New DevExpress.XtraEditors.DateEdit()
    Me.dtpDueDateEnd = New DevExpress.XtraEditors.DateEdit()
    Me.cbtReschedule = New DevExpress.XtraEditors.SimpleButton()
    Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
    Me.progAlreadyCompleted = New DevExpress.XtraEditors.ProgressBarControl()
    Me.cmbgridComponentManufacturer = New DevExpress.XtraEditors.LookUpEdit()
    Me.ClsMAAddressBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
    Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
    Me.chkEncloseComponentTechnicalDescription = New DevExpress.XtraEditors.CheckEdit()
    Me.cbtRemarks = New DevExpress.XtraEditors.SimpleButton()
    Me.cbtDrawings = New DevExpress.XtraEditors.SimpleButton()
    Me.cbtPrintWorkOrder = New DevExpress.XtraEditors.SimpleButton()
    Me.cbtReportOrder = New DevExpress.XtraEditors.SimpleButton()
    Me.cbtSendOrder = New DevExpress.XtraEditors.SimpleButton()
    Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
    Me.cbtNotes = New DevExpress.XtraEditors.SimpleButton()
    Me.cmbgridComponentTechnicalDesription = New DevExpress.XtraEditors.LookUpEdit()
    Me.ClsMAComponentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.chkCancelOrder = New DevExpress.XtraEditors.CheckEdit()
    Me.chkCompleteOrder = New DevExpress.XtraEditors.CheckEdit()
    Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
    Me.cbtReportsHistory = New DevExpress.XtraEditors.SimpleButton()
    Me.cbtJobHistory = New DevExpress.XtraEditors.SimpleButton()
    Me.lstComponentsTree = New DevExpress.XtraEditors.ListBoxControl()
    Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
    Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
    Me.panMonit = New DevExpress.XtraEditors.PanelControl()
    Me.dtpMonitDate = New DevExpress.XtraEditors.DateEdit()
    Me.chkMonitOrder = New DevExpress.XtraEditors.CheckEdit()
    Me.chkApproveOrder = New DevExpress.XtraEditors.CheckEdit()
    Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
    Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
    Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
    Me.panHeader.SuspendLayout()
    Me.panCaptions.SuspendLayout()
    CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtlblWorkOrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtWorkOrderTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbWorkOrderGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbWorkOrderSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelControl3.SuspendLayout()
    CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbContractorType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbWorkType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelControl1.SuspendLayout()
    CType(Me.cmbchkRequisitionOrders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbgridLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ClsMALocationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.memtxtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkRequisitionOrdersEnclosed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbgridContractorDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ClsMAAddressBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtlblRescheduling.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtlblOrderStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtApprovedBySignature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMonitBySignature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtplblIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpDueDateBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpDueDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpDueDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpDueDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.progAlreadyCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ClsMAAddressBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkEncloseComponentTechnicalDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ClsMAComponentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkCancelOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkCompleteOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tabpanBase.SuspendLayout()
    CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelControl2.SuspendLayout()
    CType(Me.panMonit, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.panMonit.SuspendLayout()
    CType(Me.dtpMonitDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpMonitDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkMonitOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkApproveOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.StackPanel1.SuspendLayout()
    CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'panHeader
    '
    Me.panHeader.BackColor = System.Drawing.Color.Silver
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
    Me.panHeader.RowCount = 1
    Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.panHeader.Size = New System.Drawing.Size(873, 56)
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
    Me.panCaptions.Size = New System.Drawing.Size(787, 56)
    Me.panCaptions.TabIndex = 7
    '
    'lblSubheader
    '
    Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
    Me.lblSubheader.Name = "lblSubheader"
    Me.lblSubheader.Size = New System.Drawing.Size(781, 28)
    Me.lblSubheader.TabIndex = 6
    '
    'lblHeader
    '
    Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.lblHeader.Location = New System.Drawing.Point(4, 4)
    Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
    Me.lblHeader.Name = "lblHeader"
    Me.lblHeader.Size = New System.Drawing.Size(779, 20)
    Me.lblHeader.TabIndex = 5
    Me.lblHeader.Text = "Manage work order"
    '
    'picHeader
    '
    Me.picHeader.Image = My.Resources.Resources.WOSingle_32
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
    Me.btnHelp.Location = New System.Drawing.Point(841, 4)
    Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
    Me.btnHelp.Name = "btnHelp"
    Me.btnHelp.Size = New System.Drawing.Size(28, 33)
    Me.btnHelp.TabIndex = 10
    Me.btnHelp.TabStop = False
    Me.btnHelp.UseVisualStyleBackColor = True
    '
    'cbtOK
    '
    Me.cbtOK.Location = New System.Drawing.Point(692, 11)
    Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtOK.Name = "cbtOK"
    Me.cbtOK.Size = New System.Drawing.Size(86, 27)
    Me.cbtOK.TabIndex = 0
    Me.cbtOK.Text = "Update"
    '
    'cbtCancel
    '
    Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cbtCancel.Location = New System.Drawing.Point(784, 11)
    Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtCancel.Name = "cbtCancel"
    Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
    Me.cbtCancel.TabIndex = 1
    Me.cbtCancel.Text = "Cancel"
    '
    'txtlblWorkOrderNumber
    '
    Me.txtlblWorkOrderNumber.EditValue = ""
    Me.txtlblWorkOrderNumber.Location = New System.Drawing.Point(87, 4)
    Me.txtlblWorkOrderNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtlblWorkOrderNumber.Name = "txtlblWorkOrderNumber"
    Me.txtlblWorkOrderNumber.Properties.ReadOnly = True
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblWorkOrderNumber, False)
    Me.txtlblWorkOrderNumber.Size = New System.Drawing.Size(125, 22)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblWorkOrderNumber, OptionsSpelling1)
    Me.txtlblWorkOrderNumber.TabIndex = 26
    Me.txtlblWorkOrderNumber.TabStop = False
    Me.txtlblWorkOrderNumber.ToolTip = "Work order number dependent on company and general department"
    Me.txtlblWorkOrderNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'txtWorkOrderTitle
    '
    Me.txtWorkOrderTitle.EditValue = ""
    Me.txtWorkOrderTitle.Location = New System.Drawing.Point(257, 4)
    Me.txtWorkOrderTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtWorkOrderTitle.Name = "txtWorkOrderTitle"
    Me.txtWorkOrderTitle.Properties.MaxLength = 255
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtWorkOrderTitle, True)
    Me.txtWorkOrderTitle.Size = New System.Drawing.Size(610, 22)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtWorkOrderTitle, OptionsSpelling2)
    Me.txtWorkOrderTitle.TabIndex = 0
    Me.txtWorkOrderTitle.ToolTip = "Work order title"
    Me.txtWorkOrderTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbWorkOrderGroup
    '
    Me.cmbWorkOrderGroup.EditValue = ""
    Me.cmbWorkOrderGroup.Location = New System.Drawing.Point(256, 122)
    Me.cmbWorkOrderGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cmbWorkOrderGroup.Name = "cmbWorkOrderGroup"
    Me.cmbWorkOrderGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbWorkOrderGroup.Properties.DropDownRows = 10
    Me.cmbWorkOrderGroup.Properties.ImmediatePopup = True
    Me.cmbWorkOrderGroup.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
    Me.cmbWorkOrderGroup.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
    Me.cmbWorkOrderGroup.Properties.Sorted = True
    Me.cmbWorkOrderGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbWorkOrderGroup.Size = New System.Drawing.Size(611, 22)
    Me.cmbWorkOrderGroup.TabIndex = 1
    Me.cmbWorkOrderGroup.ToolTip = "Work order group which order belongs to"
    Me.cmbWorkOrderGroup.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbWorkOrderSource
    '
    Me.cmbWorkOrderSource.EditValue = ""
    Me.cmbWorkOrderSource.Location = New System.Drawing.Point(87, 122)
    Me.cmbWorkOrderSource.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cmbWorkOrderSource.Name = "cmbWorkOrderSource"
    Me.cmbWorkOrderSource.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
    Me.cmbWorkOrderSource.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.cmbWorkOrderSource.Properties.Appearance.Options.UseFont = True
    Me.cmbWorkOrderSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbWorkOrderSource.Properties.PopupSizeable = False
    Me.cmbWorkOrderSource.Properties.ReadOnly = True
    Me.cmbWorkOrderSource.Properties.SelectAllItemVisible = False
    Me.cmbWorkOrderSource.Properties.ShowButtons = False
    Me.cmbWorkOrderSource.Size = New System.Drawing.Size(109, 24)
    Me.cmbWorkOrderSource.TabIndex = 33
    Me.cmbWorkOrderSource.ToolTip = "Source jobs for work order"
    Me.cmbWorkOrderSource.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'PanelControl3
    '
    Me.PanelControl3.Controls.Add(Me.cmbGeneralDepartment)
    Me.PanelControl3.Controls.Add(Me.LabelControl2)
    Me.PanelControl3.Controls.Add(Me.LabelControl1)
    Me.PanelControl3.Controls.Add(Me.cmbCompanyDepartment)
    Me.PanelControl3.Location = New System.Drawing.Point(5, 153)
    Me.PanelControl3.Margin = New System.Windows.Forms.Padding(4)
    Me.PanelControl3.Name = "PanelControl3"
    Me.PanelControl3.Size = New System.Drawing.Size(339, 66)
    Me.PanelControl3.TabIndex = 2
    '
    'cmbGeneralDepartment
    '
    Me.cmbGeneralDepartment.Location = New System.Drawing.Point(144, 38)
    Me.cmbGeneralDepartment.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
    Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbGeneralDepartment.Properties.Sorted = True
    Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbGeneralDepartment.Size = New System.Drawing.Size(189, 22)
    Me.cmbGeneralDepartment.TabIndex = 1
    '
    'LabelControl2
    '
    Me.LabelControl2.Appearance.Options.UseTextOptions = True
    Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl2.Location = New System.Drawing.Point(4, 41)
    Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl2.Name = "LabelControl2"
    Me.LabelControl2.Size = New System.Drawing.Size(132, 16)
    Me.LabelControl2.TabIndex = 10
    Me.LabelControl2.Text = "General department:"
    '
    'LabelControl1
    '
    Me.LabelControl1.Appearance.Options.UseTextOptions = True
    Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl1.Location = New System.Drawing.Point(0, 10)
    Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl1.Name = "LabelControl1"
    Me.LabelControl1.Size = New System.Drawing.Size(136, 16)
    Me.LabelControl1.TabIndex = 9
    Me.LabelControl1.Text = "Company department:"
    '
    'cmbCompanyDepartment
    '
    Me.cmbCompanyDepartment.Location = New System.Drawing.Point(144, 6)
    Me.cmbCompanyDepartment.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbCompanyDepartment.Name = "cmbCompanyDepartment"
    Me.cmbCompanyDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbCompanyDepartment.Properties.Items.AddRange(New Object() {"Office", "Ship"})
    Me.cmbCompanyDepartment.Properties.Sorted = True
    Me.cmbCompanyDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbCompanyDepartment.Size = New System.Drawing.Size(189, 22)
    Me.cmbCompanyDepartment.TabIndex = 0
    '
    'txtlblIssuedBy
    '
    Me.txtlblIssuedBy.EditValue = ""
    Me.txtlblIssuedBy.Location = New System.Drawing.Point(149, 252)
    Me.txtlblIssuedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtlblIssuedBy.Name = "txtlblIssuedBy"
    Me.txtlblIssuedBy.Properties.NullText = "Component number, title"
    Me.txtlblIssuedBy.Properties.ReadOnly = True
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblIssuedBy, True)
    Me.txtlblIssuedBy.Size = New System.Drawing.Size(382, 22)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblIssuedBy, OptionsSpelling3)
    Me.txtlblIssuedBy.TabIndex = 4
    Me.txtlblIssuedBy.ToolTip = "Work order issued by user"
    '
    'LabelControl3
    '
    Me.LabelControl3.Appearance.Options.UseTextOptions = True
    Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl3.Location = New System.Drawing.Point(10, 255)
    Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl3.Name = "LabelControl3"
    Me.LabelControl3.Size = New System.Drawing.Size(132, 16)
    Me.LabelControl3.TabIndex = 39
    Me.LabelControl3.Text = "Issued by:"
    '
    'cmbTechnicalManager
    '
    Me.cmbTechnicalManager.EditValue = ""
    Me.cmbTechnicalManager.Location = New System.Drawing.Point(149, 283)
    Me.cmbTechnicalManager.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cmbTechnicalManager.Name = "cmbTechnicalManager"
    Me.cmbTechnicalManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbTechnicalManager.Properties.DropDownRows = 10
    Me.cmbTechnicalManager.Properties.ImmediatePopup = True
    Me.cmbTechnicalManager.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
    Me.cmbTechnicalManager.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
    Me.cmbTechnicalManager.Properties.Sorted = True
    Me.cmbTechnicalManager.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbTechnicalManager.Size = New System.Drawing.Size(382, 22)
    Me.cmbTechnicalManager.TabIndex = 5
    Me.cmbTechnicalManager.ToolTip = "Technical manager designed to send to"
    Me.cmbTechnicalManager.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbIncharged
    '
    Me.cmbIncharged.Location = New System.Drawing.Point(149, 224)
    Me.cmbIncharged.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbIncharged.Name = "cmbIncharged"
    Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbIncharged.Properties.Sorted = True
    Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbIncharged.Size = New System.Drawing.Size(189, 22)
    Me.cmbIncharged.TabIndex = 3
    '
    'LabelControl4
    '
    Me.LabelControl4.Appearance.Options.UseTextOptions = True
    Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl4.Location = New System.Drawing.Point(10, 227)
    Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl4.Name = "LabelControl4"
    Me.LabelControl4.Size = New System.Drawing.Size(132, 16)
    Me.LabelControl4.TabIndex = 42
    Me.LabelControl4.Text = "Incharged:"
    '
    'cmbContractorType
    '
    Me.cmbContractorType.EditValue = ""
    Me.cmbContractorType.Location = New System.Drawing.Point(149, 313)
    Me.cmbContractorType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cmbContractorType.Name = "cmbContractorType"
    Me.cmbContractorType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbContractorType.Properties.Items.AddRange(New Object() {"Service", "Ship"})
    Me.cmbContractorType.Properties.Sorted = True
    Me.cmbContractorType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbContractorType.Size = New System.Drawing.Size(99, 22)
    Me.cmbContractorType.TabIndex = 6
    Me.cmbContractorType.ToolTip = "Contractor for work order"
    Me.cmbContractorType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbWorkType
    '
    Me.cmbWorkType.Location = New System.Drawing.Point(144, 6)
    Me.cmbWorkType.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbWorkType.Name = "cmbWorkType"
    Me.cmbWorkType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbWorkType.Properties.Items.AddRange(New Object() {"Breakdown", "Maintenance", "Other", "Overhaul"})
    Me.cmbWorkType.Properties.Sorted = True
    Me.cmbWorkType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbWorkType.Size = New System.Drawing.Size(167, 22)
    Me.cmbWorkType.TabIndex = 0
    Me.cmbWorkType.ToolTip = "Work type of work order"
    Me.cmbWorkType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'LabelControl5
    '
    Me.LabelControl5.Appearance.Options.UseTextOptions = True
    Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl5.Location = New System.Drawing.Point(8, 11)
    Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl5.Name = "LabelControl5"
    Me.LabelControl5.Size = New System.Drawing.Size(129, 16)
    Me.LabelControl5.TabIndex = 46
    Me.LabelControl5.Text = "Work type:"
    '
    'PanelControl1
    '
    Me.PanelControl1.Controls.Add(Me.cmbchkRequisitionOrders)
    Me.PanelControl1.Controls.Add(Me.cmbgridLocation)
    Me.PanelControl1.Controls.Add(Me.cbtReason)
    Me.PanelControl1.Controls.Add(Me.memtxtDescription)
    Me.PanelControl1.Controls.Add(Me.chkRequisitionOrdersEnclosed)
    Me.PanelControl1.Controls.Add(Me.LabelControl6)
    Me.PanelControl1.Controls.Add(Me.cmbWorkType)
    Me.PanelControl1.Controls.Add(Me.LabelControl5)
    Me.PanelControl1.Location = New System.Drawing.Point(5, 343)
    Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
    Me.PanelControl1.Name = "PanelControl1"
    Me.PanelControl1.Size = New System.Drawing.Size(525, 325)
    Me.PanelControl1.TabIndex = 21
    '
    'cmbchkRequisitionOrders
    '
    Me.cmbchkRequisitionOrders.EditValue = ""
    Me.cmbchkRequisitionOrders.Location = New System.Drawing.Point(318, 73)
    Me.cmbchkRequisitionOrders.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbchkRequisitionOrders.Name = "cmbchkRequisitionOrders"
    Me.cmbchkRequisitionOrders.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
    Me.cmbchkRequisitionOrders.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbchkRequisitionOrders.Properties.NullValuePrompt = "Select spare parts orders"
    Me.cmbchkRequisitionOrders.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
    Me.cmbchkRequisitionOrders.Size = New System.Drawing.Size(203, 22)
    Me.cmbchkRequisitionOrders.TabIndex = 4
    Me.cmbchkRequisitionOrders.ToolTip = "Spare parts orders"
    Me.cmbchkRequisitionOrders.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbgridLocation
    '
    Me.cmbgridLocation.Location = New System.Drawing.Point(144, 37)
    Me.cmbgridLocation.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbgridLocation.Name = "cmbgridLocation"
    Me.cmbgridLocation.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
    EditorButtonImageOptions1.Image = My.Resources.Resources.Cross_16
    Me.cmbgridLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clear location selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
    Me.cmbgridLocation.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationTitle", "Title", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GeneralDepartment", "General Department", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationIncharged", "Location Incharged", 102, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationDescription", "Description", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
    Me.cmbgridLocation.Properties.DataSource = Me.ClsMALocationBindingSource
    Me.cmbgridLocation.Properties.DisplayMember = "LocationTitle"
    Me.cmbgridLocation.Properties.NullText = ""
    Me.cmbgridLocation.Properties.NullValuePrompt = "Select location"
    Me.cmbgridLocation.Properties.ShowFooter = False
    Me.cmbgridLocation.Properties.ShowLines = False
    Me.cmbgridLocation.Properties.ValueMember = "ItemStamp"
    Me.cmbgridLocation.Size = New System.Drawing.Size(376, 26)
    Me.cmbgridLocation.TabIndex = 1
    Me.cmbgridLocation.ToolTip = "Location details"
    Me.cmbgridLocation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'ClsMALocationBindingSource
    '
    Me.ClsMALocationBindingSource.DataSource = GetType(ZALVINIAData.clsMALocation)
    '
    'cbtReason
    '
    Me.cbtReason.Appearance.Options.UseTextOptions = True
    Me.cbtReason.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtReason.ImageOptions.ImageIndex = 5
    Me.cbtReason.Location = New System.Drawing.Point(318, 3)
    Me.cbtReason.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtReason.Name = "cbtReason"
    Me.cbtReason.Size = New System.Drawing.Size(202, 28)
    Me.cbtReason.TabIndex = 2
    Me.cbtReason.Text = "Reason/breakdown reason"
    Me.cbtReason.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'memtxtDescription
    '
    Me.memtxtDescription.EditValue = ""
    Me.memtxtDescription.Location = New System.Drawing.Point(4, 100)
    Me.memtxtDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.memtxtDescription.Name = "memtxtDescription"
    Me.memtxtDescription.Properties.AdvancedModeOptions.Label = "Description"
    Me.memtxtDescription.Properties.MaxLength = 30000
    Me.memtxtDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memtxtDescription, True)
    Me.memtxtDescription.Size = New System.Drawing.Size(516, 221)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memtxtDescription, OptionsSpelling4)
    Me.memtxtDescription.TabIndex = 5
    '
    'chkRequisitionOrdersEnclosed
    '
    Me.chkRequisitionOrdersEnclosed.Location = New System.Drawing.Point(85, 73)
    Me.chkRequisitionOrdersEnclosed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.chkRequisitionOrdersEnclosed.Name = "chkRequisitionOrdersEnclosed"
    Me.chkRequisitionOrdersEnclosed.Properties.Appearance.Options.UseTextOptions = True
    Me.chkRequisitionOrdersEnclosed.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkRequisitionOrdersEnclosed.Properties.Caption = "Required spare parts/materials"
    Me.chkRequisitionOrdersEnclosed.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkRequisitionOrdersEnclosed.Size = New System.Drawing.Size(225, 24)
    Me.chkRequisitionOrdersEnclosed.TabIndex = 3
    '
    'LabelControl6
    '
    Me.LabelControl6.Appearance.Options.UseTextOptions = True
    Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl6.Location = New System.Drawing.Point(8, 43)
    Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl6.Name = "LabelControl6"
    Me.LabelControl6.Size = New System.Drawing.Size(129, 16)
    Me.LabelControl6.TabIndex = 48
    Me.LabelControl6.Text = "Location:"
    '
    'cmbgridContractorDetails
    '
    Me.cmbgridContractorDetails.Location = New System.Drawing.Point(254, 313)
    Me.cmbgridContractorDetails.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbgridContractorDetails.Name = "cmbgridContractorDetails"
    Me.cmbgridContractorDetails.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
    EditorButtonImageOptions2.Image = My.Resources.Resources.Cross_16
    Me.cmbgridContractorDetails.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clear contractor details selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
    Me.cmbgridContractorDetails.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
    Me.cmbgridContractorDetails.Properties.DataSource = Me.ClsMAAddressBindingSource
    Me.cmbgridContractorDetails.Properties.DisplayMember = "AddressTitle"
    Me.cmbgridContractorDetails.Properties.DropDownItemHeight = 50
    Me.cmbgridContractorDetails.Properties.DropDownRows = 6
    Me.cmbgridContractorDetails.Properties.NullText = ""
    Me.cmbgridContractorDetails.Properties.NullValuePrompt = "Select contractor"
    Me.cmbgridContractorDetails.Properties.ShowFooter = False
    Me.cmbgridContractorDetails.Properties.ShowLines = False
    Me.cmbgridContractorDetails.Properties.ValueMember = "ItemStamp"
    Me.cmbgridContractorDetails.Size = New System.Drawing.Size(276, 26)
    Me.cmbgridContractorDetails.TabIndex = 7
    Me.cmbgridContractorDetails.ToolTip = "Contractor details"
    Me.cmbgridContractorDetails.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'ClsMAAddressBindingSource
    '
    Me.ClsMAAddressBindingSource.DataSource = GetType(ZALVINIAData.clsMAAddress)
    '
    'SpellCheckerPOL
    '
    Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
    Me.SpellCheckerPOL.ParentContainer = Nothing
    '
    'txtlblRescheduling
    '
    Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblRescheduling, False)
    Me.txtlblRescheduling.EditValue = ""
    Me.txtlblRescheduling.Location = New System.Drawing.Point(669, 444)
    Me.txtlblRescheduling.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtlblRescheduling.Name = "txtlblRescheduling"
    Me.txtlblRescheduling.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.txtlblRescheduling.Properties.Appearance.Options.UseFont = True
    Me.txtlblRescheduling.Properties.Appearance.Options.UseTextOptions = True
    Me.txtlblRescheduling.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtlblRescheduling.Properties.MaxLength = 20
    Me.txtlblRescheduling.Properties.ReadOnly = True
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblRescheduling, True)
    Me.txtlblRescheduling.Size = New System.Drawing.Size(74, 24)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblRescheduling, OptionsSpelling5)
    Me.txtlblRescheduling.TabIndex = 16
    Me.txtlblRescheduling.ToolTip = "Rescheduling of due dates"
    Me.txtlblRescheduling.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'txtlblOrderStatus
    '
    Me.SpellCheckerPOL.SetCanCheckText(Me.txtlblOrderStatus, False)
    Me.txtlblOrderStatus.EditValue = ""
    Me.txtlblOrderStatus.Location = New System.Drawing.Point(669, 475)
    Me.txtlblOrderStatus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtlblOrderStatus.Name = "txtlblOrderStatus"
    Me.txtlblOrderStatus.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.txtlblOrderStatus.Properties.Appearance.Options.UseFont = True
    Me.txtlblOrderStatus.Properties.Appearance.Options.UseTextOptions = True
    Me.txtlblOrderStatus.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.txtlblOrderStatus.Properties.MaxLength = 20
    Me.txtlblOrderStatus.Properties.ReadOnly = True
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblOrderStatus, True)
    Me.txtlblOrderStatus.Size = New System.Drawing.Size(74, 24)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblOrderStatus, OptionsSpelling6)
    Me.txtlblOrderStatus.TabIndex = 17
    Me.txtlblOrderStatus.ToolTip = "Order sending status"
    Me.txtlblOrderStatus.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'txtApprovedBySignature
    '
    Me.txtApprovedBySignature.EditValue = ""
    Me.txtApprovedBySignature.Location = New System.Drawing.Point(572, 223)
    Me.txtApprovedBySignature.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtApprovedBySignature.Name = "txtApprovedBySignature"
    Me.txtApprovedBySignature.Properties.NullText = "Component number, title"
    Me.txtApprovedBySignature.Properties.ReadOnly = True
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtApprovedBySignature, False)
    Me.txtApprovedBySignature.Size = New System.Drawing.Size(294, 22)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtApprovedBySignature, OptionsSpelling7)
    Me.txtApprovedBySignature.TabIndex = 98
    Me.txtApprovedBySignature.TabStop = False
    Me.txtApprovedBySignature.ToolTip = "Requisition order approved by user"
    '
    'txtMonitBySignature
    '
    Me.txtMonitBySignature.EditValue = ""
    Me.txtMonitBySignature.Location = New System.Drawing.Point(10, 32)
    Me.txtMonitBySignature.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.txtMonitBySignature.Name = "txtMonitBySignature"
    Me.txtMonitBySignature.Properties.NullText = "Component number, title"
    Me.txtMonitBySignature.Properties.ReadOnly = True
    Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtMonitBySignature, False)
    Me.txtMonitBySignature.Size = New System.Drawing.Size(279, 22)
    Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtMonitBySignature, OptionsSpelling8)
    Me.txtMonitBySignature.TabIndex = 2
    Me.txtMonitBySignature.TabStop = False
    Me.txtMonitBySignature.ToolTip = "Requisition order approved by user"
    '
    'cmbPriority
    '
    Me.cmbPriority.Location = New System.Drawing.Point(716, 314)
    Me.cmbPriority.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbPriority.Name = "cmbPriority"
    Me.cmbPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbPriority.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
    Me.cmbPriority.Properties.Sorted = True
    Me.cmbPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.cmbPriority.Size = New System.Drawing.Size(121, 22)
    Me.cmbPriority.TabIndex = 13
    '
    'LabelControl8
    '
    Me.LabelControl8.Appearance.Options.UseTextOptions = True
    Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl8.Location = New System.Drawing.Point(644, 317)
    Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl8.Name = "LabelControl8"
    Me.LabelControl8.Size = New System.Drawing.Size(65, 16)
    Me.LabelControl8.TabIndex = 53
    Me.LabelControl8.Text = "Priority:"
    '
    'dtplblIssueDate
    '
    Me.dtplblIssueDate.EditValue = Nothing
    Me.dtplblIssueDate.Location = New System.Drawing.Point(716, 345)
    Me.dtplblIssueDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.dtplblIssueDate.Name = "dtplblIssueDate"
    Me.dtplblIssueDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
    Me.dtplblIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtplblIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtplblIssueDate.Properties.ReadOnly = True
    Me.dtplblIssueDate.Size = New System.Drawing.Size(149, 22)
    Me.dtplblIssueDate.TabIndex = 12
    Me.dtplblIssueDate.TabStop = False
    '
    'dtpDueDateBegin
    '
    Me.dtpDueDateBegin.EditValue = Nothing
    Me.dtpDueDateBegin.Location = New System.Drawing.Point(716, 377)
    Me.dtpDueDateBegin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.dtpDueDateBegin.Name = "dtpDueDateBegin"
    Me.dtpDueDateBegin.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
    Me.dtpDueDateBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtpDueDateBegin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtpDueDateBegin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.dtpDueDateBegin.Size = New System.Drawing.Size(149, 22)
    Me.dtpDueDateBegin.TabIndex = 14
    '
    'dtpDueDateEnd
    '
    Me.dtpDueDateEnd.EditValue = Nothing
    Me.dtpDueDateEnd.Location = New System.Drawing.Point(716, 407)
    Me.dtpDueDateEnd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.dtpDueDateEnd.Name = "dtpDueDateEnd"
    Me.dtpDueDateEnd.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
    Me.dtpDueDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtpDueDateEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtpDueDateEnd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
    Me.dtpDueDateEnd.Size = New System.Drawing.Size(149, 22)
    Me.dtpDueDateEnd.TabIndex = 15
    '
    'cbtReschedule
    '
    Me.cbtReschedule.Appearance.Options.UseTextOptions = True
    Me.cbtReschedule.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtReschedule.ImageOptions.ImageIndex = 0
    Me.cbtReschedule.ImageOptions.ImageList = Me.imlIML
    Me.cbtReschedule.Location = New System.Drawing.Point(749, 504)
    Me.cbtReschedule.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtReschedule.Name = "cbtReschedule"
    Me.cbtReschedule.Size = New System.Drawing.Size(116, 28)
    Me.cbtReschedule.TabIndex = 21
    Me.cbtReschedule.Text = "Reschedule"
    Me.cbtReschedule.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
    Me.imlIML.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 6)
    Me.imlIML.Images.SetKeyName(6, "Cross_32")
    Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 7)
    Me.imlIML.Images.SetKeyName(7, "Ok_24")
    Me.imlIML.InsertImage(My.Resources.Resources.Send_16, "Send_16", GetType(My.Resources.Resources), 8)
    Me.imlIML.Images.SetKeyName(8, "Send_16")
    Me.imlIML.InsertImage(My.Resources.Resources.WOReport_16, "WOReport_16", GetType(My.Resources.Resources), 9)
    Me.imlIML.Images.SetKeyName(9, "WOReport_16")
    Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 10)
    Me.imlIML.Images.SetKeyName(10, "LogComponents_16")
    Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 11)
    Me.imlIML.Images.SetKeyName(11, "LogReports_16")
    Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 12)
    Me.imlIML.Images.SetKeyName(12, "LogRequisitionOrders_16")
    Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 13)
    Me.imlIML.Images.SetKeyName(13, "LogTransactions_16")
    Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 14)
    Me.imlIML.Images.SetKeyName(14, "LogWorkOrders_16")
    '
    'progAlreadyCompleted
    '
    Me.progAlreadyCompleted.EditValue = "50"
    Me.progAlreadyCompleted.Location = New System.Drawing.Point(669, 506)
    Me.progAlreadyCompleted.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.progAlreadyCompleted.Name = "progAlreadyCompleted"
    Me.progAlreadyCompleted.Properties.AllowFocused = False
    Me.progAlreadyCompleted.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
    Me.progAlreadyCompleted.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
    Me.progAlreadyCompleted.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
    Me.progAlreadyCompleted.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.progAlreadyCompleted.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
    Me.progAlreadyCompleted.Properties.LookAndFeel.UseDefaultLookAndFeel = False
    Me.progAlreadyCompleted.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
    Me.progAlreadyCompleted.Properties.ShowTitle = True
    Me.progAlreadyCompleted.Properties.StartColor = System.Drawing.Color.Green
    Me.progAlreadyCompleted.Properties.Step = 1
    Me.progAlreadyCompleted.Size = New System.Drawing.Size(74, 22)
    Me.progAlreadyCompleted.TabIndex = 18
    Me.progAlreadyCompleted.ToolTip = "Percent value already gone for due range"
    Me.progAlreadyCompleted.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbgridComponentManufacturer
    '
    Me.cmbgridComponentManufacturer.Location = New System.Drawing.Point(572, 158)
    Me.cmbgridComponentManufacturer.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbgridComponentManufacturer.Name = "cmbgridComponentManufacturer"
    Me.cmbgridComponentManufacturer.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
    EditorButtonImageOptions3.Image = My.Resources.Resources.Cross_16
    Me.cmbgridComponentManufacturer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
    Me.cmbgridComponentManufacturer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
    Me.cmbgridComponentManufacturer.Properties.DataSource = Me.ClsMAAddressBindingSource1
    Me.cmbgridComponentManufacturer.Properties.DisplayMember = "AddressTitle"
    Me.cmbgridComponentManufacturer.Properties.DropDownItemHeight = 50
    Me.cmbgridComponentManufacturer.Properties.DropDownRows = 6
    Me.cmbgridComponentManufacturer.Properties.NullText = ""
    Me.cmbgridComponentManufacturer.Properties.NullValuePrompt = "Select component manufacturer"
    Me.cmbgridComponentManufacturer.Properties.ShowFooter = False
    Me.cmbgridComponentManufacturer.Properties.ShowLines = False
    Me.cmbgridComponentManufacturer.Properties.ValueMember = "ItemStamp"
    Me.cmbgridComponentManufacturer.Size = New System.Drawing.Size(294, 26)
    Me.cmbgridComponentManufacturer.TabIndex = 8
    Me.cmbgridComponentManufacturer.ToolTip = "Component manufacturer details"
    Me.cmbgridComponentManufacturer.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'ClsMAAddressBindingSource1
    '
    Me.ClsMAAddressBindingSource1.DataSource = GetType(ZALVINIAData.clsMAAddress)
    '
    'LabelControl9
    '
    Me.LabelControl9.Appearance.Options.UseTextOptions = True
    Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl9.Location = New System.Drawing.Point(355, 163)
    Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl9.Name = "LabelControl9"
    Me.LabelControl9.Size = New System.Drawing.Size(210, 16)
    Me.LabelControl9.TabIndex = 70
    Me.LabelControl9.Text = "Component manufacturer:"
    '
    'chkEncloseComponentTechnicalDescription
    '
    Me.chkEncloseComponentTechnicalDescription.Location = New System.Drawing.Point(355, 192)
    Me.chkEncloseComponentTechnicalDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.chkEncloseComponentTechnicalDescription.Name = "chkEncloseComponentTechnicalDescription"
    Me.chkEncloseComponentTechnicalDescription.Properties.Appearance.Options.UseTextOptions = True
    Me.chkEncloseComponentTechnicalDescription.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkEncloseComponentTechnicalDescription.Properties.Caption = "Enclose technical description"
    Me.chkEncloseComponentTechnicalDescription.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkEncloseComponentTechnicalDescription.Size = New System.Drawing.Size(210, 24)
    Me.chkEncloseComponentTechnicalDescription.TabIndex = 9
    '
    'cbtRemarks
    '
    Me.cbtRemarks.Appearance.Options.UseTextOptions = True
    Me.cbtRemarks.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtRemarks.ImageOptions.ImageIndex = 5
    Me.cbtRemarks.Location = New System.Drawing.Point(531, 541)
    Me.cbtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtRemarks.Name = "cbtRemarks"
    Me.cbtRemarks.Size = New System.Drawing.Size(158, 28)
    Me.cbtRemarks.TabIndex = 22
    Me.cbtRemarks.Text = "Work order remarks"
    Me.cbtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cbtDrawings
    '
    Me.cbtDrawings.Appearance.Options.UseTextOptions = True
    Me.cbtDrawings.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtDrawings.ImageOptions.ImageIndex = 5
    Me.cbtDrawings.Location = New System.Drawing.Point(531, 608)
    Me.cbtDrawings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtDrawings.Name = "cbtDrawings"
    Me.cbtDrawings.Size = New System.Drawing.Size(158, 28)
    Me.cbtDrawings.TabIndex = 24
    Me.cbtDrawings.Text = "Enclosed drawings"
    Me.cbtDrawings.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cbtPrintWorkOrder
    '
    Me.cbtPrintWorkOrder.Appearance.Options.UseTextOptions = True
    Me.cbtPrintWorkOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtPrintWorkOrder.ImageOptions.ImageIndex = 2
    Me.cbtPrintWorkOrder.ImageOptions.ImageList = Me.imlIML
    Me.cbtPrintWorkOrder.Location = New System.Drawing.Point(698, 608)
    Me.cbtPrintWorkOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtPrintWorkOrder.Name = "cbtPrintWorkOrder"
    Me.cbtPrintWorkOrder.Size = New System.Drawing.Size(167, 28)
    Me.cbtPrintWorkOrder.TabIndex = 27
    Me.cbtPrintWorkOrder.Text = "Print work order"
    Me.cbtPrintWorkOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cbtReportOrder
    '
    Me.cbtReportOrder.Appearance.Options.UseTextOptions = True
    Me.cbtReportOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtReportOrder.ImageOptions.ImageIndex = 9
    Me.cbtReportOrder.ImageOptions.ImageList = Me.imlIML
    Me.cbtReportOrder.Location = New System.Drawing.Point(698, 574)
    Me.cbtReportOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtReportOrder.Name = "cbtReportOrder"
    Me.cbtReportOrder.Size = New System.Drawing.Size(167, 28)
    Me.cbtReportOrder.TabIndex = 26
    Me.cbtReportOrder.Text = "Report work order"
    Me.cbtReportOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cbtSendOrder
    '
    Me.cbtSendOrder.Appearance.Options.UseTextOptions = True
    Me.cbtSendOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtSendOrder.ImageOptions.ImageIndex = 8
    Me.cbtSendOrder.ImageOptions.ImageList = Me.imlIML
    Me.cbtSendOrder.Location = New System.Drawing.Point(698, 541)
    Me.cbtSendOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtSendOrder.Name = "cbtSendOrder"
    Me.cbtSendOrder.Size = New System.Drawing.Size(167, 28)
    Me.cbtSendOrder.TabIndex = 25
    Me.cbtSendOrder.Text = "Send work order"
    Me.cbtSendOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'LabelControl10
    '
    Me.LabelControl10.Appearance.Options.UseTextOptions = True
    Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl10.Location = New System.Drawing.Point(570, 348)
    Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl10.Name = "LabelControl10"
    Me.LabelControl10.Size = New System.Drawing.Size(139, 16)
    Me.LabelControl10.TabIndex = 78
    Me.LabelControl10.Text = "Date issue:"
    '
    'LabelControl11
    '
    Me.LabelControl11.Appearance.Options.UseTextOptions = True
    Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl11.Location = New System.Drawing.Point(570, 380)
    Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl11.Name = "LabelControl11"
    Me.LabelControl11.Size = New System.Drawing.Size(139, 16)
    Me.LabelControl11.TabIndex = 79
    Me.LabelControl11.Text = "Due date begin:"
    '
    'LabelControl12
    '
    Me.LabelControl12.Appearance.Options.UseTextOptions = True
    Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl12.Location = New System.Drawing.Point(572, 410)
    Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl12.Name = "LabelControl12"
    Me.LabelControl12.Size = New System.Drawing.Size(137, 16)
    Me.LabelControl12.TabIndex = 80
    Me.LabelControl12.Text = "Due date end:"
    '
    'LabelControl13
    '
    Me.LabelControl13.Appearance.Options.UseTextOptions = True
    Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl13.Location = New System.Drawing.Point(10, 286)
    Me.LabelControl13.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl13.Name = "LabelControl13"
    Me.LabelControl13.Size = New System.Drawing.Size(132, 16)
    Me.LabelControl13.TabIndex = 81
    Me.LabelControl13.Text = "Technical manager:"
    '
    'LabelControl14
    '
    Me.LabelControl14.Appearance.Options.UseTextOptions = True
    Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl14.Location = New System.Drawing.Point(10, 316)
    Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl14.Name = "LabelControl14"
    Me.LabelControl14.Size = New System.Drawing.Size(132, 16)
    Me.LabelControl14.TabIndex = 82
    Me.LabelControl14.Text = "Contractor:"
    '
    'LabelControl15
    '
    Me.LabelControl15.Appearance.Options.UseTextOptions = True
    Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl15.Location = New System.Drawing.Point(535, 448)
    Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl15.Name = "LabelControl15"
    Me.LabelControl15.Size = New System.Drawing.Size(129, 16)
    Me.LabelControl15.TabIndex = 83
    Me.LabelControl15.Text = "Rescheduling [days]:"
    '
    'LabelControl16
    '
    Me.LabelControl16.Appearance.Options.UseTextOptions = True
    Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl16.Location = New System.Drawing.Point(535, 479)
    Me.LabelControl16.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl16.Name = "LabelControl16"
    Me.LabelControl16.Size = New System.Drawing.Size(129, 16)
    Me.LabelControl16.TabIndex = 84
    Me.LabelControl16.Text = "Order status:"
    '
    'LabelControl17
    '
    Me.LabelControl17.Appearance.Options.UseTextOptions = True
    Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl17.Location = New System.Drawing.Point(537, 509)
    Me.LabelControl17.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl17.Name = "LabelControl17"
    Me.LabelControl17.Size = New System.Drawing.Size(126, 16)
    Me.LabelControl17.TabIndex = 85
    Me.LabelControl17.Text = "Already completed:"
    '
    'cbtNotes
    '
    Me.cbtNotes.Appearance.Options.UseTextOptions = True
    Me.cbtNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtNotes.ImageOptions.ImageIndex = 5
    Me.cbtNotes.Location = New System.Drawing.Point(531, 574)
    Me.cbtNotes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtNotes.Name = "cbtNotes"
    Me.cbtNotes.Size = New System.Drawing.Size(158, 28)
    Me.cbtNotes.TabIndex = 23
    Me.cbtNotes.Text = "Work order notes"
    Me.cbtNotes.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cmbgridComponentTechnicalDesription
    '
    Me.cmbgridComponentTechnicalDesription.Location = New System.Drawing.Point(572, 191)
    Me.cmbgridComponentTechnicalDesription.Margin = New System.Windows.Forms.Padding(4)
    Me.cmbgridComponentTechnicalDesription.Name = "cmbgridComponentTechnicalDesription"
    Me.cmbgridComponentTechnicalDesription.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
    EditorButtonImageOptions4.Image = My.Resources.Resources.Cross_16
    Me.cmbgridComponentTechnicalDesription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "Clear technical description selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
    Me.cmbgridComponentTechnicalDesription.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsLocked", "Is Locked", 55, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsPart", "Is Part", 42, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsRunHours", "Is Run Hours", 72, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsExpiryDate", "Is Expiry Date", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsCriticalEquipment", "Is Critical Equipment", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsUsed", "Is Used", 46, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsReportRequired", "Is Report Required", 101, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsSpareComponent", "Is Spare Component", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumber", "Number", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberOwner", "Component Number Owner", 140, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberDefault", "Component Number Default", 143, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleUni", "Title", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleEng", "Component Title Eng", 109, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DeviceTitle", "Device Title", 65, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Remarks", "Remarks", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OwnerCodeNumber", "Owner Code Number", 110, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CodeNumber", "Code Number", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RunHours", "Run Hours", 60, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Notes", "Notes", 38, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitItemStamp", "Unit Item Stamp", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationItemStamp", "Location Item Stamp", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MinInStock", "Min In Stock", 68, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaxInStock", "Max In Stock", 72, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("InStock", "In Stock", 49, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ExpiryDate", "Expiry Date", 66, DevExpress.Utils.FormatType.DateTime, "yyyy-MM-dd", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogNumber", "Catalog Number", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPrice", "Catalog Price", 73, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPartDetails", "Catalog Part Details", 105, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RequiredToStock", "Required To Stock", 97, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderedToStock", "Ordered To Stock", 94, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ManufacturerItemStamp", "Manufacturer Item Stamp", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingItemStamp", "Drawing Item Stamp", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Replaced", "Replaced", 54, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentType", "Component Type", 92, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
    Me.cmbgridComponentTechnicalDesription.Properties.DataSource = Me.ClsMAComponentBindingSource
    Me.cmbgridComponentTechnicalDesription.Properties.DisplayMember = "ComponentTitleUni"
    Me.cmbgridComponentTechnicalDesription.Properties.DropDownItemHeight = 50
    Me.cmbgridComponentTechnicalDesription.Properties.DropDownRows = 6
    Me.cmbgridComponentTechnicalDesription.Properties.NullText = ""
    Me.cmbgridComponentTechnicalDesription.Properties.NullValuePrompt = "Technical description from component"
    Me.cmbgridComponentTechnicalDesription.Properties.ShowFooter = False
    Me.cmbgridComponentTechnicalDesription.Properties.ShowLines = False
    Me.cmbgridComponentTechnicalDesription.Properties.ValueMember = "ItemStamp"
    Me.cmbgridComponentTechnicalDesription.Size = New System.Drawing.Size(294, 26)
    Me.cmbgridComponentTechnicalDesription.TabIndex = 10
    Me.cmbgridComponentTechnicalDesription.ToolTip = "Component technical desription enclosed"
    Me.cmbgridComponentTechnicalDesription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'ClsMAComponentBindingSource
    '
    Me.ClsMAComponentBindingSource.DataSource = GetType(ZALVINIAData.clsMAComponent)
    '
    'chkCancelOrder
    '
    Me.chkCancelOrder.Location = New System.Drawing.Point(748, 444)
    Me.chkCancelOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.chkCancelOrder.Name = "chkCancelOrder"
    Me.chkCancelOrder.Properties.Appearance.Options.UseTextOptions = True
    Me.chkCancelOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.chkCancelOrder.Properties.Caption = "Cancel order"
    Me.chkCancelOrder.Size = New System.Drawing.Size(119, 24)
    Me.chkCancelOrder.TabIndex = 19
    Me.chkCancelOrder.ToolTip = "Mark work order as canceled"
    Me.chkCancelOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'chkCompleteOrder
    '
    Me.chkCompleteOrder.Location = New System.Drawing.Point(748, 474)
    Me.chkCompleteOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.chkCompleteOrder.Name = "chkCompleteOrder"
    Me.chkCompleteOrder.Properties.Appearance.Options.UseTextOptions = True
    Me.chkCompleteOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.chkCompleteOrder.Properties.Caption = "Complete order"
    Me.chkCompleteOrder.Size = New System.Drawing.Size(119, 24)
    Me.chkCompleteOrder.TabIndex = 20
    Me.chkCompleteOrder.ToolTip = "Mark work order as completed and filed"
    Me.chkCompleteOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'LabelControl18
    '
    Me.LabelControl18.Appearance.Options.UseTextOptions = True
    Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl18.Location = New System.Drawing.Point(-1, 125)
    Me.LabelControl18.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl18.Name = "LabelControl18"
    Me.LabelControl18.Size = New System.Drawing.Size(80, 16)
    Me.LabelControl18.TabIndex = 91
    Me.LabelControl18.Text = "Source jobs:"
    '
    'LabelControl19
    '
    Me.LabelControl19.Appearance.Options.UseTextOptions = True
    Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl19.Location = New System.Drawing.Point(-1, 39)
    Me.LabelControl19.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl19.Name = "LabelControl19"
    Me.LabelControl19.Size = New System.Drawing.Size(80, 16)
    Me.LabelControl19.TabIndex = 92
    Me.LabelControl19.Text = "Component:"
    '
    'LabelControl20
    '
    Me.LabelControl20.Appearance.Options.UseTextOptions = True
    Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl20.Location = New System.Drawing.Point(3, 6)
    Me.LabelControl20.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl20.Name = "LabelControl20"
    Me.LabelControl20.Size = New System.Drawing.Size(77, 16)
    Me.LabelControl20.TabIndex = 93
    Me.LabelControl20.Text = "Number:"
    '
    'LabelControl21
    '
    Me.LabelControl21.Appearance.Options.UseTextOptions = True
    Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl21.Location = New System.Drawing.Point(212, 7)
    Me.LabelControl21.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl21.Name = "LabelControl21"
    Me.LabelControl21.Size = New System.Drawing.Size(39, 16)
    Me.LabelControl21.TabIndex = 94
    Me.LabelControl21.Text = "Title:"
    '
    'LabelControl22
    '
    Me.LabelControl22.Appearance.Options.UseTextOptions = True
    Me.LabelControl22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
    Me.LabelControl22.Location = New System.Drawing.Point(202, 125)
    Me.LabelControl22.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelControl22.Name = "LabelControl22"
    Me.LabelControl22.Size = New System.Drawing.Size(49, 16)
    Me.LabelControl22.TabIndex = 95
    Me.LabelControl22.Text = "Group:"
    '
    'cbtReportsHistory
    '
    Me.cbtReportsHistory.Appearance.Options.UseTextOptions = True
    Me.cbtReportsHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtReportsHistory.ImageOptions.ImageIndex = 11
    Me.cbtReportsHistory.ImageOptions.ImageList = Me.imlIML
    Me.cbtReportsHistory.Location = New System.Drawing.Point(698, 640)
    Me.cbtReportsHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtReportsHistory.Name = "cbtReportsHistory"
    Me.cbtReportsHistory.Size = New System.Drawing.Size(167, 28)
    Me.cbtReportsHistory.TabIndex = 29
    Me.cbtReportsHistory.Text = "Reports history"
    Me.cbtReportsHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'cbtJobHistory
    '
    Me.cbtJobHistory.Appearance.Options.UseTextOptions = True
    Me.cbtJobHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
    Me.cbtJobHistory.ImageOptions.ImageIndex = 10
    Me.cbtJobHistory.ImageOptions.ImageList = Me.imlIML
    Me.cbtJobHistory.Location = New System.Drawing.Point(531, 640)
    Me.cbtJobHistory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.cbtJobHistory.Name = "cbtJobHistory"
    Me.cbtJobHistory.Size = New System.Drawing.Size(158, 28)
    Me.cbtJobHistory.TabIndex = 28
    Me.cbtJobHistory.Text = "Changes history"
    Me.cbtJobHistory.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'lstComponentsTree
    '
    Me.lstComponentsTree.Location = New System.Drawing.Point(87, 35)
    Me.lstComponentsTree.Margin = New System.Windows.Forms.Padding(4)
    Me.lstComponentsTree.Name = "lstComponentsTree"
    Me.lstComponentsTree.Size = New System.Drawing.Size(780, 81)
    Me.lstComponentsTree.TabIndex = 97
    Me.lstComponentsTree.ToolTip = "Select component to find it in component manager"
    '
    'tabpanBase
    '
    Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
    Me.tabpanBase.Controls.Add(Me.PanelControl2)
    Me.tabpanBase.Controls.Add(Me.StackPanel1)
    Me.tabpanBase.Controls.Add(Me.panHeader)
    Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
    Me.tabpanBase.Name = "tabpanBase"
    Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
    Me.tabpanBase.Size = New System.Drawing.Size(879, 789)
    Me.tabpanBase.TabIndex = 98
    '
    'PanelControl2
    '
    Me.tabpanBase.SetColumn(Me.PanelControl2, 0)
    Me.PanelControl2.Controls.Add(Me.panMonit)
    Me.PanelControl2.Controls.Add(Me.txtApprovedBySignature)
    Me.PanelControl2.Controls.Add(Me.chkApproveOrder)
    Me.PanelControl2.Controls.Add(Me.txtlblWorkOrderNumber)
    Me.PanelControl2.Controls.Add(Me.lstComponentsTree)
    Me.PanelControl2.Controls.Add(Me.cmbWorkOrderSource)
    Me.PanelControl2.Controls.Add(Me.cbtJobHistory)
    Me.PanelControl2.Controls.Add(Me.cbtReportsHistory)
    Me.PanelControl2.Controls.Add(Me.txtWorkOrderTitle)
    Me.PanelControl2.Controls.Add(Me.LabelControl22)
    Me.PanelControl2.Controls.Add(Me.cmbWorkOrderGroup)
    Me.PanelControl2.Controls.Add(Me.LabelControl21)
    Me.PanelControl2.Controls.Add(Me.PanelControl3)
    Me.PanelControl2.Controls.Add(Me.LabelControl20)
    Me.PanelControl2.Controls.Add(Me.txtlblIssuedBy)
    Me.PanelControl2.Controls.Add(Me.LabelControl19)
    Me.PanelControl2.Controls.Add(Me.LabelControl3)
    Me.PanelControl2.Controls.Add(Me.LabelControl18)
    Me.PanelControl2.Controls.Add(Me.cmbTechnicalManager)
    Me.PanelControl2.Controls.Add(Me.chkCompleteOrder)
    Me.PanelControl2.Controls.Add(Me.LabelControl4)
    Me.PanelControl2.Controls.Add(Me.chkCancelOrder)
    Me.PanelControl2.Controls.Add(Me.cmbIncharged)
    Me.PanelControl2.Controls.Add(Me.cmbgridComponentTechnicalDesription)
    Me.PanelControl2.Controls.Add(Me.cmbContractorType)
    Me.PanelControl2.Controls.Add(Me.cbtNotes)
    Me.PanelControl2.Controls.Add(Me.PanelControl1)
    Me.PanelControl2.Controls.Add(Me.LabelControl17)
    Me.PanelControl2.Controls.Add(Me.cmbgridContractorDetails)
    Me.PanelControl2.Controls.Add(Me.LabelControl16)
    Me.PanelControl2.Controls.Add(Me.LabelControl8)
    Me.PanelControl2.Controls.Add(Me.LabelControl15)
    Me.PanelControl2.Controls.Add(Me.cmbPriority)
    Me.PanelControl2.Controls.Add(Me.LabelControl14)
    Me.PanelControl2.Controls.Add(Me.dtplblIssueDate)
    Me.PanelControl2.Controls.Add(Me.LabelControl13)
    Me.PanelControl2.Controls.Add(Me.dtpDueDateBegin)
    Me.PanelControl2.Controls.Add(Me.LabelControl12)
    Me.PanelControl2.Controls.Add(Me.dtpDueDateEnd)
    Me.PanelControl2.Controls.Add(Me.LabelControl11)
    Me.PanelControl2.Controls.Add(Me.txtlblRescheduling)
    Me.PanelControl2.Controls.Add(Me.LabelControl10)
    Me.PanelControl2.Controls.Add(Me.cbtReschedule)
    Me.PanelControl2.Controls.Add(Me.cbtSendOrder)
    Me.PanelControl2.Controls.Add(Me.txtlblOrderStatus)
    Me.PanelControl2.Controls.Add(Me.cbtReportOrder)
    Me.PanelControl2.Controls.Add(Me.progAlreadyCompleted)
    Me.PanelControl2.Controls.Add(Me.cbtPrintWorkOrder)
    Me.PanelControl2.Controls.Add(Me.cmbgridComponentManufacturer)
    Me.PanelControl2.Controls.Add(Me.cbtDrawings)
    Me.PanelControl2.Controls.Add(Me.LabelControl9)
    Me.PanelControl2.Controls.Add(Me.cbtRemarks)
    Me.PanelControl2.Controls.Add(Me.chkEncloseComponentTechnicalDescription)
    Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelControl2.Location = New System.Drawing.Point(3, 63)
    Me.PanelControl2.Name = "PanelControl2"
    Me.tabpanBase.SetRow(Me.PanelControl2, 1)
    Me.PanelControl2.Size = New System.Drawing.Size(873, 673)
    Me.PanelControl2.TabIndex = 13
    '
    'panMonit
    '
    Me.panMonit.Controls.Add(Me.dtpMonitDate)
    Me.panMonit.Controls.Add(Me.txtMonitBySignature)
    Me.panMonit.Controls.Add(Me.chkMonitOrder)
    Me.panMonit.Location = New System.Drawing.Point(572, 250)
    Me.panMonit.Name = "panMonit"
    Me.panMonit.Size = New System.Drawing.Size(294, 60)
    Me.panMonit.TabIndex = 12
    '
    'dtpMonitDate
    '
    Me.dtpMonitDate.EditValue = Nothing
    Me.dtpMonitDate.Location = New System.Drawing.Point(144, 6)
    Me.dtpMonitDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.dtpMonitDate.Name = "dtpMonitDate"
    Me.dtpMonitDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
    Me.dtpMonitDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtpMonitDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtpMonitDate.Size = New System.Drawing.Size(145, 22)
    Me.dtpMonitDate.TabIndex = 1
    Me.dtpMonitDate.ToolTip = "Date when order is valid"
    Me.dtpMonitDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
    '
    'chkMonitOrder
    '
    Me.chkMonitOrder.Location = New System.Drawing.Point(6, 4)
    Me.chkMonitOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.chkMonitOrder.Name = "chkMonitOrder"
    Me.chkMonitOrder.Properties.Appearance.Options.UseTextOptions = True
    Me.chkMonitOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkMonitOrder.Properties.Caption = "Send monit"
    Me.chkMonitOrder.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkMonitOrder.Size = New System.Drawing.Size(124, 24)
    Me.chkMonitOrder.TabIndex = 0
    Me.chkMonitOrder.ToolTip = "Select by autorized person to approve requisition order"
    '
    'chkApproveOrder
    '
    Me.chkApproveOrder.Location = New System.Drawing.Point(441, 222)
    Me.chkApproveOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.chkApproveOrder.Name = "chkApproveOrder"
    Me.chkApproveOrder.Properties.Appearance.Options.UseTextOptions = True
    Me.chkApproveOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkApproveOrder.Properties.Caption = "Approve order:"
    Me.chkApproveOrder.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.chkApproveOrder.Size = New System.Drawing.Size(124, 24)
    Me.chkApproveOrder.TabIndex = 11
    Me.chkApproveOrder.ToolTip = "Select by autorized person to approve requisition order"
    '
    'StackPanel1
    '
    Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
    Me.StackPanel1.Controls.Add(Me.cbtCancel)
    Me.StackPanel1.Controls.Add(Me.cbtOK)
    Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
    Me.StackPanel1.Location = New System.Drawing.Point(0, 739)
    Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
    Me.StackPanel1.Name = "StackPanel1"
    Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
    Me.tabpanBase.SetRow(Me.StackPanel1, 2)
    Me.StackPanel1.Size = New System.Drawing.Size(879, 50)
    Me.StackPanel1.TabIndex = 0
    '
    'provErrEntry
    '
    Me.provErrEntry.ContainerControl = Me
    '
    'dlgWorkOrderNewEdit
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(879, 789)
    Me.Controls.Add(Me.tabpanBase)
    Me.IconOptions.Icon = CType(resources.GetObject("dlgWorkOrderNewEdit.IconOptions.Icon"), System.Drawing.Icon)
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "dlgWorkOrderNewEdit"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "dlgWorkOrderNewEdit"
    Me.panHeader.ResumeLayout(False)
    Me.panCaptions.ResumeLayout(False)
    CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtlblWorkOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtWorkOrderTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbWorkOrderGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbWorkOrderSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelControl3.ResumeLayout(False)
    CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbContractorType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbWorkType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelControl1.ResumeLayout(False)
    CType(Me.cmbchkRequisitionOrders.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbgridLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ClsMALocationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.memtxtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkRequisitionOrdersEnclosed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbgridContractorDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ClsMAAddressBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtlblRescheduling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtlblOrderStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtApprovedBySignature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMonitBySignature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtplblIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpDueDateBegin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpDueDateBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpDueDateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpDueDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.progAlreadyCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ClsMAAddressBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkEncloseComponentTechnicalDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ClsMAComponentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkCancelOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkCompleteOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tabpanBase.ResumeLayout(False)
    CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelControl2.ResumeLayout(False)
    CType(Me.panMonit, System.ComponentModel.ISupportInitialize).EndInit()
    Me.panMonit.ResumeLayout(False)
    CType(Me.dtpMonitDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpMonitDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkMonitOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkApproveOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.StackPanel1.ResumeLayout(False)
    CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
