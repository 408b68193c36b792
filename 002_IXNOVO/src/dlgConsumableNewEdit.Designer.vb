<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConsumableNewEdit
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
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.txtConsumableTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtConsumableNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cmbUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCurrency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkIsOriginal = New DevExpress.XtraEditors.CheckEdit()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtUnitDescription = New DevExpress.XtraEditors.TextEdit()
        Me.cmbConsumableGroupNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtUnitPrice = New DevExpress.XtraEditors.TextEdit()
        Me.chkIsOrderingReasonRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbConsumableGroupTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsumableTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsumableNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOriginal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtUnitDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConsumableGroupNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOrderingReasonRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConsumableGroupTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(704, 56)
        Me.panHeader.TabIndex = 13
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
        Me.panCaptions.Size = New System.Drawing.Size(618, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.AutoSize = True
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(612, 28)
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
        Me.lblHeader.Size = New System.Drawing.Size(610, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage consumable"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Consumables_32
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
        Me.btnHelp.Location = New System.Drawing.Point(672, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(206, 126)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.MaxLength = 30000
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(488, 283)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtRemarks, OptionsSpelling1)
        Me.txtRemarks.TabIndex = 6
        '
        'txtConsumableTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtConsumableTitle, False)
        Me.txtConsumableTitle.EditValue = ""
        Me.txtConsumableTitle.Location = New System.Drawing.Point(206, 37)
        Me.txtConsumableTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtConsumableTitle.Name = "txtConsumableTitle"
        Me.txtConsumableTitle.Properties.MaxLength = 255
        Me.txtConsumableTitle.Properties.NullValuePrompt = "Input consumable title"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtConsumableTitle, True)
        Me.txtConsumableTitle.Size = New System.Drawing.Size(488, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtConsumableTitle, OptionsSpelling2)
        Me.txtConsumableTitle.TabIndex = 1
        Me.txtConsumableTitle.ToolTip = "Consumable title"
        Me.txtConsumableTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtConsumableNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtConsumableNumber, False)
        Me.txtConsumableNumber.EditValue = ""
        Me.txtConsumableNumber.Location = New System.Drawing.Point(94, 37)
        Me.txtConsumableNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtConsumableNumber.Name = "txtConsumableNumber"
        Me.txtConsumableNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtConsumableNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtConsumableNumber.Properties.MaxLength = 5
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtConsumableNumber, True)
        Me.txtConsumableNumber.Size = New System.Drawing.Size(66, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtConsumableNumber, OptionsSpelling3)
        Me.txtConsumableNumber.TabIndex = 0
        Me.txtConsumableNumber.TabStop = False
        Me.txtConsumableNumber.ToolTip = "Consumable number dependent on consumable group"
        Me.txtConsumableNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cmbUnit
        '
        Me.cmbUnit.Location = New System.Drawing.Point(206, 96)
        Me.cmbUnit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUnit.Properties.DropDownRows = 10
        Me.cmbUnit.Properties.Items.AddRange(New Object() {"-", "Checking", "Inspection", "Overhaul", "Renewal", "Training", "Survey"})
        Me.cmbUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbUnit.Size = New System.Drawing.Size(112, 22)
        Me.cmbUnit.TabIndex = 4
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Location = New System.Drawing.Point(113, 310)
        Me.cmbCurrency.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCurrency.Properties.DropDownRows = 10
        Me.cmbCurrency.Properties.Items.AddRange(New Object() {"", "USD", "PLN", "EUR", "GBP", "SEK", "DKK", "NOK", "CHF"})
        Me.cmbCurrency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbCurrency.Size = New System.Drawing.Size(87, 22)
        Me.cmbCurrency.TabIndex = 8
        '
        'chkIsOriginal
        '
        Me.chkIsOriginal.Location = New System.Drawing.Point(7, 348)
        Me.chkIsOriginal.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsOriginal.Name = "chkIsOriginal"
        Me.chkIsOriginal.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsOriginal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOriginal.Properties.Caption = "Is original consumable"
        Me.chkIsOriginal.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOriginal.Size = New System.Drawing.Size(196, 24)
        Me.chkIsOriginal.TabIndex = 9
        Me.chkIsOriginal.ToolTip = "Consumable predefined for all vessels"
        Me.chkIsOriginal.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxGeneral
        '
        Me.gboxGeneral.CaptionImageOptions.Image = My.Resources.Resources.Consumables_16
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.LabelControl7)
        Me.gboxGeneral.Controls.Add(Me.LabelControl6)
        Me.gboxGeneral.Controls.Add(Me.LabelControl5)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.txtUnitDescription)
        Me.gboxGeneral.Controls.Add(Me.cmbConsumableGroupNumber)
        Me.gboxGeneral.Controls.Add(Me.txtUnitPrice)
        Me.gboxGeneral.Controls.Add(Me.chkIsOrderingReasonRequired)
        Me.gboxGeneral.Controls.Add(Me.chkIsOriginal)
        Me.gboxGeneral.Controls.Add(Me.cmbCurrency)
        Me.gboxGeneral.Controls.Add(Me.cmbUnit)
        Me.gboxGeneral.Controls.Add(Me.txtConsumableNumber)
        Me.gboxGeneral.Controls.Add(Me.txtConsumableTitle)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Controls.Add(Me.cmbConsumableGroupTitle)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(702, 420)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(13, 313)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl7.TabIndex = 60
        Me.LabelControl7.Text = "Unit currency:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(8, 284)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl6.TabIndex = 59
        Me.LabelControl6.Text = "Unit price:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(94, 128)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(106, 16)
        Me.LabelControl5.TabIndex = 58
        Me.LabelControl5.Text = "Remarks:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(132, 100)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl4.TabIndex = 57
        Me.LabelControl4.Text = "Unit:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(34, 69)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(166, 16)
        Me.LabelControl3.TabIndex = 56
        Me.LabelControl3.Text = "Consumable group:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(20, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl1.TabIndex = 54
        Me.LabelControl1.Text = "Number:"
        '
        'txtUnitDescription
        '
        Me.txtUnitDescription.EditValue = ""
        Me.txtUnitDescription.Location = New System.Drawing.Point(323, 96)
        Me.txtUnitDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtUnitDescription.Name = "txtUnitDescription"
        Me.txtUnitDescription.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtUnitDescription, True)
        Me.txtUnitDescription.Size = New System.Drawing.Size(371, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtUnitDescription, OptionsSpelling4)
        Me.txtUnitDescription.TabIndex = 5
        Me.txtUnitDescription.TabStop = False
        Me.txtUnitDescription.ToolTip = "Consumable number dependent on consumable group"
        Me.txtUnitDescription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cmbConsumableGroupNumber
        '
        Me.cmbConsumableGroupNumber.EditValue = ""
        Me.cmbConsumableGroupNumber.Location = New System.Drawing.Point(206, 66)
        Me.cmbConsumableGroupNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbConsumableGroupNumber.Name = "cmbConsumableGroupNumber"
        Me.cmbConsumableGroupNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConsumableGroupNumber.Properties.DropDownRows = 8
        Me.cmbConsumableGroupNumber.Properties.ImmediatePopup = True
        Me.cmbConsumableGroupNumber.Properties.MaxLength = 255
        Me.cmbConsumableGroupNumber.Properties.Sorted = True
        Me.cmbConsumableGroupNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbConsumableGroupNumber.Size = New System.Drawing.Size(88, 22)
        Me.cmbConsumableGroupNumber.TabIndex = 2
        Me.cmbConsumableGroupNumber.ToolTip = "Consumable group number"
        Me.cmbConsumableGroupNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtUnitPrice
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtUnitPrice, False)
        Me.txtUnitPrice.EditValue = ""
        Me.txtUnitPrice.Location = New System.Drawing.Point(113, 281)
        Me.txtUnitPrice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Properties.DisplayFormat.FormatString = "n2"
        Me.txtUnitPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUnitPrice.Properties.Mask.EditMask = "n2"
        Me.txtUnitPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUnitPrice.Properties.MaxLength = 10
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtUnitPrice, True)
        Me.txtUnitPrice.Size = New System.Drawing.Size(87, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtUnitPrice, OptionsSpelling5)
        Me.txtUnitPrice.TabIndex = 7
        Me.txtUnitPrice.ToolTip = "Consumable unit price"
        Me.txtUnitPrice.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'chkIsOrderingReasonRequired
        '
        Me.chkIsOrderingReasonRequired.Location = New System.Drawing.Point(6, 380)
        Me.chkIsOrderingReasonRequired.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsOrderingReasonRequired.Name = "chkIsOrderingReasonRequired"
        Me.chkIsOrderingReasonRequired.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsOrderingReasonRequired.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderingReasonRequired.Properties.Caption = "Is ordering reason required"
        Me.chkIsOrderingReasonRequired.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderingReasonRequired.Size = New System.Drawing.Size(197, 24)
        Me.chkIsOrderingReasonRequired.TabIndex = 10
        Me.chkIsOrderingReasonRequired.ToolTip = "Is ordering reason required for consumable"
        Me.chkIsOrderingReasonRequired.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cmbConsumableGroupTitle
        '
        Me.cmbConsumableGroupTitle.EditValue = ""
        Me.cmbConsumableGroupTitle.Location = New System.Drawing.Point(298, 66)
        Me.cmbConsumableGroupTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbConsumableGroupTitle.Name = "cmbConsumableGroupTitle"
        Me.cmbConsumableGroupTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConsumableGroupTitle.Properties.DropDownRows = 8
        Me.cmbConsumableGroupTitle.Properties.ImmediatePopup = True
        Me.cmbConsumableGroupTitle.Properties.MaxLength = 255
        Me.cmbConsumableGroupTitle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbConsumableGroupTitle.Size = New System.Drawing.Size(396, 22)
        Me.cmbConsumableGroupTitle.TabIndex = 3
        Me.cmbConsumableGroupTitle.ToolTip = "Consumable group title"
        Me.cmbConsumableGroupTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(158, 40)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(42, 16)
        Me.LabelControl2.TabIndex = 55
        Me.LabelControl2.Text = "Title:"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(517, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(609, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(710, 538)
        Me.tabpanBase.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 491)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(704, 44)
        Me.StackPanel1.TabIndex = 14
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgConsumableNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 538)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgConsumableNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgConsumableNewEdit"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        Me.panCaptions.PerformLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsumableTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsumableNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOriginal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtUnitDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConsumableGroupNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOrderingReasonRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConsumableGroupTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtConsumableTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConsumableNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbUnit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbCurrency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkIsOriginal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkIsOrderingReasonRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtUnitPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbConsumableGroupTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbConsumableGroupNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtUnitDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
