<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTaskItemNewEdit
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTaskItemNewEdit))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.gboxTaskItemInformation = New DevExpress.XtraEditors.GroupControl()
        Me.cmbTaskOwnerPosition = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsPositionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbOwnerSignature = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsUserBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkMailNotification = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.lblTaskStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskRealizationKind = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxTaskItemCompletion = New DevExpress.XtraEditors.GroupControl()
        Me.txtTaskItemComments = New DevExpress.XtraEditors.MemoEdit()
        Me.dtpCompletionDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsCompleted = New DevExpress.XtraEditors.CheckEdit()
        Me.lblCompletedBy = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTaskItemInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTaskItemInformation.SuspendLayout()
        CType(Me.cmbTaskOwnerPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPositionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOwnerSignature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsUserBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMailNotification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTaskItemCompletion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTaskItemCompletion.SuspendLayout()
        CType(Me.txtTaskItemComments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpCompletionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpCompletionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(578, 56)
        Me.panHeader.TabIndex = 23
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
        Me.panCaptions.Size = New System.Drawing.Size(485, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(477, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select person data details for task item role. Complete realization information."
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(477, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage task item for role"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Tasks_32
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
        Me.btnHelp.Location = New System.Drawing.Point(541, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Task_FRM_16.ico")
        Me.imlIML.Images.SetKeyName(1, "Task_TOO_16.ico")
        Me.imlIML.Images.SetKeyName(2, "Task_NOT_16.ico")
        Me.imlIML.Images.SetKeyName(3, "Task_CON_16.ico")
        Me.imlIML.Images.SetKeyName(4, "Task_Back_16.ico")
        Me.imlIML.Images.SetKeyName(5, "Task_Forward_16.ico")
        Me.imlIML.Images.SetKeyName(6, "Doc_32_New.ico")
        Me.imlIML.Images.SetKeyName(7, "DocEdit_32_New.ico")
        Me.imlIML.Images.SetKeyName(8, "Ok_16.ico")
        Me.imlIML.Images.SetKeyName(9, "Forward_32.ico")
        Me.imlIML.Images.SetKeyName(10, "NetByte Design Studio - 0822.png")
        Me.imlIML.Images.SetKeyName(11, "Stoper_32.png")
        Me.imlIML.Images.SetKeyName(12, "Empty_16.png")
        '
        'ttInfo
        '
        Me.ttInfo.StripAmpersands = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttInfo.ToolTipTitle = "Managed task"
        '
        'gboxTaskItemInformation
        '
        Me.TablePanel1.SetColumn(Me.gboxTaskItemInformation, 0)
        Me.gboxTaskItemInformation.Controls.Add(Me.cmbTaskOwnerPosition)
        Me.gboxTaskItemInformation.Controls.Add(Me.cmbOwnerSignature)
        Me.gboxTaskItemInformation.Controls.Add(Me.chkMailNotification)
        Me.gboxTaskItemInformation.Controls.Add(Me.txtMailAddress)
        Me.gboxTaskItemInformation.Controls.Add(Me.lblTaskStatus)
        Me.gboxTaskItemInformation.Controls.Add(Me.lblTaskRealizationKind)
        Me.gboxTaskItemInformation.Controls.Add(Me.LabelControl3)
        Me.gboxTaskItemInformation.Controls.Add(Me.LabelControl1)
        Me.gboxTaskItemInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTaskItemInformation.Location = New System.Drawing.Point(4, 4)
        Me.gboxTaskItemInformation.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxTaskItemInformation.Name = "gboxTaskItemInformation"
        Me.TablePanel1.SetRow(Me.gboxTaskItemInformation, 0)
        Me.gboxTaskItemInformation.Size = New System.Drawing.Size(576, 245)
        Me.gboxTaskItemInformation.TabIndex = 0
        Me.gboxTaskItemInformation.Text = "Task item role information"
        '
        'cmbTaskOwnerPosition
        '
        Me.cmbTaskOwnerPosition.EditValue = ""
        Me.cmbTaskOwnerPosition.Location = New System.Drawing.Point(5, 79)
        Me.cmbTaskOwnerPosition.Name = "cmbTaskOwnerPosition"
        Me.cmbTaskOwnerPosition.Properties.AdvancedModeOptions.Label = "Role position"
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbTaskOwnerPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbTaskOwnerPosition.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("PositionPolish", "Position Polish", 92, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbTaskOwnerPosition.Properties.DataSource = Me.ClsPositionBindingSource
        Me.cmbTaskOwnerPosition.Properties.DisplayMember = "PositionPolish"
        Me.cmbTaskOwnerPosition.Properties.ShowHeader = False
        Me.cmbTaskOwnerPosition.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTaskOwnerPosition.Properties.ValueMember = "Prefix"
        Me.cmbTaskOwnerPosition.Size = New System.Drawing.Size(304, 40)
        Me.cmbTaskOwnerPosition.TabIndex = 0
        '
        'ClsPositionBindingSource
        '
        Me.ClsPositionBindingSource.DataSource = GetType(clsPosition)
        '
        'cmbOwnerSignature
        '
        Me.cmbOwnerSignature.EditValue = ""
        Me.cmbOwnerSignature.Location = New System.Drawing.Point(4, 125)
        Me.cmbOwnerSignature.Name = "cmbOwnerSignature"
        Me.cmbOwnerSignature.Properties.AdvancedModeOptions.Label = "Role signature"
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbOwnerSignature.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbOwnerSignature.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UserSignature", "User Signature", 5, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbOwnerSignature.Properties.DataSource = Me.ClsUserBindingSource
        Me.cmbOwnerSignature.Properties.DisplayMember = "UserSignature"
        Me.cmbOwnerSignature.Properties.ShowHeader = False
        Me.cmbOwnerSignature.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbOwnerSignature.Properties.ValueMember = "UserSignature"
        Me.cmbOwnerSignature.Size = New System.Drawing.Size(565, 40)
        Me.cmbOwnerSignature.TabIndex = 1
        '
        'ClsUserBindingSource
        '
        Me.ClsUserBindingSource.DataSource = GetType(clsUser)
        '
        'chkMailNotification
        '
        Me.chkMailNotification.Location = New System.Drawing.Point(5, 172)
        Me.chkMailNotification.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMailNotification.Name = "chkMailNotification"
        Me.chkMailNotification.Properties.Caption = "Mail notification"
        Me.chkMailNotification.Size = New System.Drawing.Size(136, 24)
        Me.chkMailNotification.TabIndex = 2
        '
        'txtMailAddress
        '
        Me.txtMailAddress.Location = New System.Drawing.Point(4, 200)
        Me.txtMailAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMailAddress.Name = "txtMailAddress"
        Me.txtMailAddress.Properties.AdvancedModeOptions.Label = "Mail address"
        Me.txtMailAddress.Properties.MaxLength = 100
        Me.txtMailAddress.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtMailAddress, True)
        Me.txtMailAddress.Size = New System.Drawing.Size(565, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtMailAddress, OptionsSpelling1)
        Me.txtMailAddress.TabIndex = 3
        '
        'lblTaskStatus
        '
        Me.lblTaskStatus.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskStatus.Appearance.Options.UseBackColor = True
        Me.lblTaskStatus.Appearance.Options.UseTextOptions = True
        Me.lblTaskStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblTaskStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTaskStatus.Location = New System.Drawing.Point(434, 176)
        Me.lblTaskStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTaskStatus.Name = "lblTaskStatus"
        Me.lblTaskStatus.Size = New System.Drawing.Size(135, 16)
        Me.lblTaskStatus.TabIndex = 26
        Me.lblTaskStatus.Text = "-"
        '
        'lblTaskRealizationKind
        '
        Me.lblTaskRealizationKind.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskRealizationKind.Appearance.Options.UseBackColor = True
        Me.lblTaskRealizationKind.Appearance.Options.UseTextOptions = True
        Me.lblTaskRealizationKind.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblTaskRealizationKind.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTaskRealizationKind.Location = New System.Drawing.Point(4, 56)
        Me.lblTaskRealizationKind.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTaskRealizationKind.Name = "lblTaskRealizationKind"
        Me.lblTaskRealizationKind.Size = New System.Drawing.Size(564, 16)
        Me.lblTaskRealizationKind.TabIndex = 25
        Me.lblTaskRealizationKind.Text = "-"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(372, 176)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(55, 16)
        Me.LabelControl3.TabIndex = 25
        Me.LabelControl3.Text = "Status:"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(4, 32)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl1.TabIndex = 24
        Me.LabelControl1.Text = "Realization:"
        '
        'gboxTaskItemCompletion
        '
        Me.TablePanel1.SetColumn(Me.gboxTaskItemCompletion, 0)
        Me.gboxTaskItemCompletion.Controls.Add(Me.txtTaskItemComments)
        Me.gboxTaskItemCompletion.Controls.Add(Me.dtpCompletionDate)
        Me.gboxTaskItemCompletion.Controls.Add(Me.chkIsCompleted)
        Me.gboxTaskItemCompletion.Controls.Add(Me.lblCompletedBy)
        Me.gboxTaskItemCompletion.Controls.Add(Me.LabelControl7)
        Me.gboxTaskItemCompletion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTaskItemCompletion.Location = New System.Drawing.Point(4, 257)
        Me.gboxTaskItemCompletion.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxTaskItemCompletion.Name = "gboxTaskItemCompletion"
        Me.TablePanel1.SetRow(Me.gboxTaskItemCompletion, 1)
        Me.gboxTaskItemCompletion.Size = New System.Drawing.Size(576, 256)
        Me.gboxTaskItemCompletion.TabIndex = 1
        Me.gboxTaskItemCompletion.Text = "Completion information"
        '
        'txtTaskItemComments
        '
        Me.txtTaskItemComments.EditValue = ""
        Me.txtTaskItemComments.Location = New System.Drawing.Point(5, 100)
        Me.txtTaskItemComments.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTaskItemComments.Name = "txtTaskItemComments"
        Me.txtTaskItemComments.Properties.AdvancedModeOptions.Label = "Comments"
        Me.txtTaskItemComments.Properties.MaxLength = 8000
        Me.txtTaskItemComments.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTaskItemComments, True)
        Me.txtTaskItemComments.Size = New System.Drawing.Size(565, 151)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskItemComments, OptionsSpelling2)
        Me.txtTaskItemComments.TabIndex = 2
        '
        'dtpCompletionDate
        '
        Me.dtpCompletionDate.EditValue = Nothing
        Me.dtpCompletionDate.Location = New System.Drawing.Point(110, 30)
        Me.dtpCompletionDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpCompletionDate.Name = "dtpCompletionDate"
        Me.dtpCompletionDate.Properties.AdvancedModeOptions.Label = "Completion date"
        Me.dtpCompletionDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpCompletionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCompletionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpCompletionDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpCompletionDate.Size = New System.Drawing.Size(130, 40)
        Me.dtpCompletionDate.TabIndex = 1
        '
        'chkIsCompleted
        '
        Me.chkIsCompleted.Location = New System.Drawing.Point(5, 32)
        Me.chkIsCompleted.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsCompleted.Name = "chkIsCompleted"
        Me.chkIsCompleted.Properties.Caption = "Completed"
        Me.chkIsCompleted.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkIsCompleted.Size = New System.Drawing.Size(98, 24)
        Me.chkIsCompleted.TabIndex = 0
        '
        'lblCompletedBy
        '
        Me.lblCompletedBy.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblCompletedBy.Appearance.Options.UseBackColor = True
        Me.lblCompletedBy.Appearance.Options.UseTextOptions = True
        Me.lblCompletedBy.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblCompletedBy.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblCompletedBy.Location = New System.Drawing.Point(5, 78)
        Me.lblCompletedBy.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCompletedBy.Name = "lblCompletedBy"
        Me.lblCompletedBy.Size = New System.Drawing.Size(565, 16)
        Me.lblCompletedBy.TabIndex = 26
        Me.lblCompletedBy.Text = "-"
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(4, 54)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl7.TabIndex = 25
        Me.LabelControl7.Text = "Completed by:"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(394, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(488, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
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
        Me.tabpanBase.Size = New System.Drawing.Size(584, 627)
        Me.tabpanBase.TabIndex = 24
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxTaskItemInformation)
        Me.TablePanel1.Controls.Add(Me.gboxTaskItemCompletion)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 253.2003!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(584, 517)
        Me.TablePanel1.TabIndex = 24
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 577)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(584, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'dlgTaskItemNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 627)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTaskItemNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage task item"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTaskItemInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTaskItemInformation.ResumeLayout(False)
        CType(Me.cmbTaskOwnerPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPositionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOwnerSignature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsUserBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMailNotification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTaskItemCompletion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTaskItemCompletion.ResumeLayout(False)
        CType(Me.txtTaskItemComments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCompletionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCompletionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents imlIML As System.Windows.Forms.ImageList
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents gboxTaskItemInformation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxTaskItemCompletion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompletedBy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTaskStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTaskRealizationKind As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMailAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkMailNotification As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsCompleted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtpCompletionDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTaskItemComments As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents cmbOwnerSignature As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsUserBindingSource As BindingSource
    Friend WithEvents cmbTaskOwnerPosition As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsPositionBindingSource As BindingSource
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
End Class
