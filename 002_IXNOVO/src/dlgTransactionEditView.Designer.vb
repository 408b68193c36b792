<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgTransactionEditView
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SpellCheckerOptions1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTransactionEditView))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SpellCheckerOptions8 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions9 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim SpellCheckerOptions10 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtlblCatalogueNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblOwnerNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleUni = New DevExpress.XtraEditors.MemoEdit()
        Me.gboxOperationDetails = New DevExpress.XtraEditors.GroupControl()
        Me.txtlblRequisitionOrder = New DevExpress.XtraEditors.TextEdit()
        Me.dtpOperationDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbOperationType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtlblUnit = New DevExpress.XtraEditors.TextEdit()
        Me.spinQuantity = New DevExpress.XtraEditors.SpinEdit()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmbgridDeliveryPlace = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbgridDeliverer = New DevExpress.XtraEditors.LookUpEdit()
        Me.memoRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.txtInvoice = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtUser = New DevExpress.XtraEditors.TextEdit()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.cbtTransactionLog = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtlblCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOperationDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOperationDetails.SuspendLayout()
        CType(Me.txtlblRequisitionOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOperationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOperationDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOperationType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridDeliverer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(626, 56)
        Me.panHeader.TabIndex = 0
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
        Me.panCaptions.Size = New System.Drawing.Size(540, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(534, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Edit date, quantity, invoice, remarks for transaction"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(532, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Transaction part/consumable edition"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.LogTransactions_32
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
        Me.btnHelp.Location = New System.Drawing.Point(594, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtlblCatalogueNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblOwnerNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblComponentNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblCodeNumber)
        Me.gboxGeneral.Controls.Add(Me.memoComponentTitleUni)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(624, 176)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "Part/consumable details"
        '
        'txtlblCatalogueNumber
        '
        Me.txtlblCatalogueNumber.Location = New System.Drawing.Point(377, 32)
        Me.txtlblCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblCatalogueNumber.Name = "txtlblCatalogueNumber"
        Me.txtlblCatalogueNumber.Properties.AdvancedModeOptions.Label = "Catalogue number"
        Me.txtlblCatalogueNumber.Properties.ReadOnly = True
        Me.txtlblCatalogueNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblCatalogueNumber, True)
        Me.txtlblCatalogueNumber.Size = New System.Drawing.Size(239, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblCatalogueNumber, SpellCheckerOptions1)
        Me.txtlblCatalogueNumber.TabIndex = 2
        Me.txtlblCatalogueNumber.TabStop = False
        Me.txtlblCatalogueNumber.ToolTip = "Catalogue number"
        Me.txtlblCatalogueNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblOwnerNumber
        '
        Me.txtlblOwnerNumber.Location = New System.Drawing.Point(377, 80)
        Me.txtlblOwnerNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblOwnerNumber.Name = "txtlblOwnerNumber"
        Me.txtlblOwnerNumber.Properties.AdvancedModeOptions.Label = "Company number"
        Me.txtlblOwnerNumber.Properties.ReadOnly = True
        Me.txtlblOwnerNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblOwnerNumber, True)
        Me.txtlblOwnerNumber.Size = New System.Drawing.Size(239, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblOwnerNumber, SpellCheckerOptions3)
        Me.txtlblOwnerNumber.TabIndex = 3
        Me.txtlblOwnerNumber.TabStop = False
        Me.txtlblOwnerNumber.ToolTip = "Owner number"
        Me.txtlblOwnerNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblComponentNumber
        '
        Me.txtlblComponentNumber.Location = New System.Drawing.Point(6, 32)
        Me.txtlblComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblComponentNumber.Name = "txtlblComponentNumber"
        Me.txtlblComponentNumber.Properties.AdvancedModeOptions.Label = "Position number"
        Me.txtlblComponentNumber.Properties.ReadOnly = True
        Me.txtlblComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblComponentNumber, True)
        Me.txtlblComponentNumber.Size = New System.Drawing.Size(220, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblComponentNumber, SpellCheckerOptions4)
        Me.txtlblComponentNumber.TabIndex = 0
        Me.txtlblComponentNumber.TabStop = False
        '
        'txtlblCodeNumber
        '
        Me.txtlblCodeNumber.Location = New System.Drawing.Point(6, 80)
        Me.txtlblCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblCodeNumber.Name = "txtlblCodeNumber"
        Me.txtlblCodeNumber.Properties.AdvancedModeOptions.Label = "Reference number"
        Me.txtlblCodeNumber.Properties.ReadOnly = True
        Me.txtlblCodeNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblCodeNumber, True)
        Me.txtlblCodeNumber.Size = New System.Drawing.Size(220, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblCodeNumber, SpellCheckerOptions5)
        Me.txtlblCodeNumber.TabIndex = 1
        Me.txtlblCodeNumber.TabStop = False
        '
        'memoComponentTitleUni
        '
        Me.memoComponentTitleUni.EditValue = ""
        Me.memoComponentTitleUni.Location = New System.Drawing.Point(6, 128)
        Me.memoComponentTitleUni.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleUni.Name = "memoComponentTitleUni"
        Me.memoComponentTitleUni.Properties.AdvancedModeOptions.Label = "Title"
        Me.memoComponentTitleUni.Properties.ReadOnly = True
        Me.memoComponentTitleUni.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoComponentTitleUni, True)
        Me.memoComponentTitleUni.Size = New System.Drawing.Size(610, 42)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoComponentTitleUni, SpellCheckerOptions6)
        Me.memoComponentTitleUni.TabIndex = 4
        Me.memoComponentTitleUni.TabStop = False
        '
        'gboxOperationDetails
        '
        Me.gboxOperationDetails.CaptionImageOptions.Image = My.Resources.Resources.OutOfStock_16
        Me.TablePanel1.SetColumn(Me.gboxOperationDetails, 0)
        Me.gboxOperationDetails.Controls.Add(Me.txtlblRequisitionOrder)
        Me.gboxOperationDetails.Controls.Add(Me.dtpOperationDate)
        Me.gboxOperationDetails.Controls.Add(Me.cmbOperationType)
        Me.gboxOperationDetails.Controls.Add(Me.txtlblUnit)
        Me.gboxOperationDetails.Controls.Add(Me.spinQuantity)
        Me.gboxOperationDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOperationDetails.Location = New System.Drawing.Point(4, 188)
        Me.gboxOperationDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOperationDetails.Name = "gboxOperationDetails"
        Me.TablePanel1.SetRow(Me.gboxOperationDetails, 1)
        Me.gboxOperationDetails.Size = New System.Drawing.Size(624, 126)
        Me.gboxOperationDetails.TabIndex = 2
        Me.gboxOperationDetails.Text = "Operation details"
        '
        'txtlblRequisitionOrder
        '
        Me.txtlblRequisitionOrder.Location = New System.Drawing.Point(6, 32)
        Me.txtlblRequisitionOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblRequisitionOrder.Name = "txtlblRequisitionOrder"
        Me.txtlblRequisitionOrder.Properties.AdvancedModeOptions.Label = "Order number"
        Me.txtlblRequisitionOrder.Properties.ReadOnly = True
        Me.txtlblRequisitionOrder.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblRequisitionOrder, True)
        Me.txtlblRequisitionOrder.Size = New System.Drawing.Size(164, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblRequisitionOrder, SpellCheckerOptions7)
        Me.txtlblRequisitionOrder.TabIndex = 137
        Me.txtlblRequisitionOrder.TabStop = False
        '
        'dtpOperationDate
        '
        Me.dtpOperationDate.EditValue = New Date(2013, 12, 7, 20, 48, 56, 0)
        Me.dtpOperationDate.Location = New System.Drawing.Point(177, 32)
        Me.dtpOperationDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpOperationDate.Name = "dtpOperationDate"
        Me.dtpOperationDate.Properties.AdvancedModeOptions.Label = "Operation date"
        Me.dtpOperationDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpOperationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpOperationDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpOperationDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpOperationDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpOperationDate.Size = New System.Drawing.Size(120, 40)
        Me.dtpOperationDate.TabIndex = 0
        '
        'cmbOperationType
        '
        Me.cmbOperationType.Location = New System.Drawing.Point(304, 32)
        Me.cmbOperationType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOperationType.Name = "cmbOperationType"
        Me.cmbOperationType.Properties.AdvancedModeOptions.Label = "Operation type"
        Me.cmbOperationType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOperationType.Properties.DropDownRows = 3
        Me.cmbOperationType.Properties.Items.AddRange(New Object() {"Delivery", "Out of stock", "Out of stock - inventarisation", "Out of stock - transfer", "Return to stock - inventarisation", "Return to stock - transfer"})
        Me.cmbOperationType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbOperationType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbOperationType.Size = New System.Drawing.Size(312, 40)
        Me.cmbOperationType.TabIndex = 1
        '
        'txtlblUnit
        '
        Me.txtlblUnit.Location = New System.Drawing.Point(115, 78)
        Me.txtlblUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblUnit.Name = "txtlblUnit"
        Me.txtlblUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.txtlblUnit.Properties.ReadOnly = True
        Me.txtlblUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblUnit, True)
        Me.txtlblUnit.Size = New System.Drawing.Size(501, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblUnit, SpellCheckerOptions8)
        Me.txtlblUnit.TabIndex = 3
        Me.txtlblUnit.TabStop = False
        '
        'spinQuantity
        '
        Me.spinQuantity.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Location = New System.Drawing.Point(6, 78)
        Me.spinQuantity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinQuantity.Name = "spinQuantity"
        Me.spinQuantity.Properties.AdvancedModeOptions.Label = "Quantity"
        Me.spinQuantity.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinQuantity.Properties.Appearance.Options.UseTextOptions = True
        Me.spinQuantity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinQuantity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantity.Properties.IsFloatValue = False
        Me.spinQuantity.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinQuantity.Properties.MaskSettings.Set("mask", "N0")
        Me.spinQuantity.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinQuantity.Properties.MaxLength = 6
        Me.spinQuantity.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinQuantity.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinQuantity.Size = New System.Drawing.Size(102, 40)
        Me.spinQuantity.TabIndex = 2
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Info_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.OutOfStock_16, "OutOfStock_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "OutOfStock_16")
        Me.imlIML.InsertImage(My.Resources.Resources.InventarisationOperation_16, "InventarisationOperation_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "InventarisationOperation_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Consumables_16, "Consumables_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Consumables_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Tools_32, "Tools_32", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Tools_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "LogChanges_32")
        '
        'cmbgridDeliveryPlace
        '
        Me.cmbgridDeliveryPlace.Location = New System.Drawing.Point(7, 198)
        Me.cmbgridDeliveryPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridDeliveryPlace.Name = "cmbgridDeliveryPlace"
        Me.cmbgridDeliveryPlace.Properties.AdvancedModeOptions.Label = "Delivery place"
        Me.cmbgridDeliveryPlace.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbgridDeliveryPlace.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbgridDeliveryPlace.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridDeliveryPlace.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridDeliveryPlace.Properties.NullText = ""
        Me.cmbgridDeliveryPlace.Properties.NullValuePrompt = "Select delivery palce for item transaction"
        Me.cmbgridDeliveryPlace.Properties.ShowFooter = False
        Me.cmbgridDeliveryPlace.Properties.ShowLines = False
        Me.cmbgridDeliveryPlace.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridDeliveryPlace.Properties.ValueMember = "AddressTitle"
        Me.cmbgridDeliveryPlace.Size = New System.Drawing.Size(610, 40)
        Me.cmbgridDeliveryPlace.TabIndex = 3
        '
        'cmbgridDeliverer
        '
        Me.cmbgridDeliverer.Location = New System.Drawing.Point(7, 150)
        Me.cmbgridDeliverer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridDeliverer.Name = "cmbgridDeliverer"
        Me.cmbgridDeliverer.Properties.AdvancedModeOptions.Label = "Deliverer"
        Me.cmbgridDeliverer.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbgridDeliverer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbgridDeliverer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridDeliverer.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridDeliverer.Properties.NullText = ""
        Me.cmbgridDeliverer.Properties.NullValuePrompt = "Select deliverer for item transaction"
        Me.cmbgridDeliverer.Properties.ShowFooter = False
        Me.cmbgridDeliverer.Properties.ShowLines = False
        Me.cmbgridDeliverer.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridDeliverer.Properties.ValueMember = "AddressTitle"
        Me.cmbgridDeliverer.Size = New System.Drawing.Size(610, 40)
        Me.cmbgridDeliverer.TabIndex = 2
        '
        'memoRemarks
        '
        Me.memoRemarks.EditValue = ""
        Me.memoRemarks.Location = New System.Drawing.Point(7, 52)
        Me.memoRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memoRemarks.Name = "memoRemarks"
        Me.memoRemarks.Properties.AdvancedModeOptions.Label = "Remarks"
        Me.memoRemarks.Properties.MaxLength = 30000
        Me.memoRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoRemarks, True)
        Me.memoRemarks.Size = New System.Drawing.Size(610, 92)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoRemarks, SpellCheckerOptions9)
        Me.memoRemarks.TabIndex = 1
        '
        'txtInvoice
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtInvoice, False)
        Me.txtInvoice.Location = New System.Drawing.Point(7, 6)
        Me.txtInvoice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Properties.AdvancedModeOptions.Label = "Invoice number"
        Me.txtInvoice.Properties.MaxLength = 50
        Me.txtInvoice.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtInvoice, True)
        Me.txtInvoice.Size = New System.Drawing.Size(610, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtInvoice, SpellCheckerOptions10)
        Me.txtInvoice.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(434, 7)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(87, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(527, 7)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(7, 246)
        Me.txtUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Properties.AdvancedModeOptions.Label = "User"
        Me.txtUser.Properties.ReadOnly = True
        Me.txtUser.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtUser, True)
        Me.txtUser.Size = New System.Drawing.Size(610, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtUser, SpellCheckerOptions2)
        Me.txtUser.TabIndex = 4
        Me.txtUser.TabStop = False
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'cbtTransactionLog
        '
        Me.cbtTransactionLog.Appearance.Options.UseTextOptions = True
        Me.cbtTransactionLog.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtTransactionLog.ImageOptions.ImageIndex = 7
        Me.cbtTransactionLog.ImageOptions.ImageList = Me.imlIML
        Me.cbtTransactionLog.Location = New System.Drawing.Point(173, 7)
        Me.cbtTransactionLog.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtTransactionLog.Name = "cbtTransactionLog"
        Me.cbtTransactionLog.Size = New System.Drawing.Size(174, 28)
        Me.cbtTransactionLog.TabIndex = 151
        Me.cbtTransactionLog.Text = "Transaction changes log"
        Me.cbtTransactionLog.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        Me.tabpanBase.Size = New System.Drawing.Size(632, 727)
        Me.tabpanBase.TabIndex = 152
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxOperationDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 184.4002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 133.9999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(632, 617)
        Me.TablePanel1.TabIndex = 1
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.txtInvoice)
        Me.PanelControl1.Controls.Add(Me.txtUser)
        Me.PanelControl1.Controls.Add(Me.memoRemarks)
        Me.PanelControl1.Controls.Add(Me.cmbgridDeliveryPlace)
        Me.PanelControl1.Controls.Add(Me.cmbgridDeliverer)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 321)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 2)
        Me.PanelControl1.Size = New System.Drawing.Size(626, 293)
        Me.PanelControl1.TabIndex = 3
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 677)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(632, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtTransactionLog)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(7, 4)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(622, 42)
        Me.StackPanel2.TabIndex = 2
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(353, 9)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 152
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgTransactionEditView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 727)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTransactionEditView"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction part/consumable - [Edit]"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtlblCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOperationDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOperationDetails.ResumeLayout(False)
        CType(Me.txtlblRequisitionOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOperationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOperationDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOperationType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridDeliverer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtlblComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblCodeNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents memoComponentTitleUni As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtlblCatalogueNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblOwnerNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxOperationDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbOperationType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtlblUnit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinQuantity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents cmbgridDeliveryPlace As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbgridDeliverer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents memoRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtInvoice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents dtpOperationDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtlblRequisitionOrder As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtTransactionLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
