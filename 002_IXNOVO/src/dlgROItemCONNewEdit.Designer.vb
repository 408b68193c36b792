<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgROItemCONNewEdit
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
        Dim StyleFormatCondition1 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition = New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgROItemCONNewEdit))
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.myColGCNumberLenght = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cmbConsumableMode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxPredefinedConsumable = New DevExpress.XtraEditors.GroupControl()
        Me.treelistCG = New DevExpress.XtraTreeList.TreeList()
        Me.colItemStamp = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colGroupNumber = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colGroupTitle = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colRemarks = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.myColCGNumberName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.mycolIsLoaded = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.memtxtGroupRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.spinConsumableNumber = New DevExpress.XtraEditors.SpinEdit()
        Me.memtxtOrderingReason = New DevExpress.XtraEditors.MemoEdit()
        Me.memtxtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbgridUnit = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMAUnitBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.spinQuantity = New DevExpress.XtraEditors.SpinEdit()
        Me.cmbgridConsumableTitle = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsPOConsumableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConsumableMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPredefinedConsumable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPredefinedConsumable.SuspendLayout()
        CType(Me.treelistCG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtGroupRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinConsumableNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtOrderingReason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbgridUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAUnitBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridConsumableTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPOConsumableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myColGCNumberLenght
        '
        Me.myColGCNumberLenght.Caption = " "
        Me.myColGCNumberLenght.FieldName = "myColGCNumberLenght"
        Me.myColGCNumberLenght.MinWidth = 24
        Me.myColGCNumberLenght.Name = "myColGCNumberLenght"
        Me.myColGCNumberLenght.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.Integer
        Me.myColGCNumberLenght.Width = 87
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
        Me.panHeader.Size = New System.Drawing.Size(671, 56)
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
        Me.panCaptions.Size = New System.Drawing.Size(585, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(579, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select predefined consumable or define new consumable"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(577, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Add consumable to requisition order"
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
        Me.btnHelp.Location = New System.Drawing.Point(639, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cmbConsumableMode
        '
        Me.cmbConsumableMode.EditValue = ""
        Me.cmbConsumableMode.Location = New System.Drawing.Point(7, 4)
        Me.cmbConsumableMode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbConsumableMode.Name = "cmbConsumableMode"
        Me.cmbConsumableMode.Properties.AdvancedModeOptions.Label = "Component type"
        Me.cmbConsumableMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConsumableMode.Properties.DropDownRows = 2
        Me.cmbConsumableMode.Properties.ImmediatePopup = True
        Me.cmbConsumableMode.Properties.Items.AddRange(New Object() {"Predefined consumable (recommended)", "Define new consumable (not predefined)"})
        Me.cmbConsumableMode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbConsumableMode.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbConsumableMode.Size = New System.Drawing.Size(659, 40)
        Me.cmbConsumableMode.TabIndex = 0
        Me.cmbConsumableMode.ToolTip = "Select predefined consumable or define new consumable"
        Me.cmbConsumableMode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxPredefinedConsumable
        '
        Me.TablePanel1.SetColumn(Me.gboxPredefinedConsumable, 0)
        Me.gboxPredefinedConsumable.Controls.Add(Me.treelistCG)
        Me.gboxPredefinedConsumable.Controls.Add(Me.memtxtGroupRemarks)
        Me.gboxPredefinedConsumable.Controls.Add(Me.spinConsumableNumber)
        Me.gboxPredefinedConsumable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPredefinedConsumable.Location = New System.Drawing.Point(4, 60)
        Me.gboxPredefinedConsumable.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPredefinedConsumable.Name = "gboxPredefinedConsumable"
        Me.TablePanel1.SetRow(Me.gboxPredefinedConsumable, 1)
        Me.gboxPredefinedConsumable.Size = New System.Drawing.Size(669, 244)
        Me.gboxPredefinedConsumable.TabIndex = 3
        Me.gboxPredefinedConsumable.Text = "Predefined consumables (input number or select from group)"
        '
        'treelistCG
        '
        Me.treelistCG.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colItemStamp, Me.colGroupNumber, Me.colGroupTitle, Me.colRemarks, Me.colVesselsConnectionString, Me.myColCGNumberName, Me.myColGCNumberLenght, Me.mycolIsLoaded})
        Me.treelistCG.FixedLineWidth = 3
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.myColGCNumberLenght
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = CType(1, Short)
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.myColGCNumberLenght
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = CType(5, Short)
        Me.treelistCG.FormatConditions.AddRange(New DevExpress.XtraTreeList.StyleFormatConditions.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.treelistCG.Location = New System.Drawing.Point(5, 76)
        Me.treelistCG.Margin = New System.Windows.Forms.Padding(4)
        Me.treelistCG.MinWidth = 24
        Me.treelistCG.Name = "treelistCG"
        Me.treelistCG.OptionsBehavior.PopulateServiceColumns = True
        Me.treelistCG.OptionsBehavior.ResizeNodes = False
        Me.treelistCG.OptionsFilter.ShowAllValuesInFilterPopup = True
        Me.treelistCG.OptionsPrint.PrintHorzLines = False
        Me.treelistCG.OptionsPrint.PrintVertLines = False
        Me.treelistCG.OptionsView.AutoCalcPreviewLineCount = True
        Me.treelistCG.OptionsView.EnableAppearanceOddRow = True
        Me.treelistCG.OptionsView.ShowColumns = False
        Me.treelistCG.OptionsView.ShowHorzLines = False
        Me.treelistCG.OptionsView.ShowIndentAsRowStyle = True
        Me.treelistCG.OptionsView.ShowIndicator = False
        Me.treelistCG.OptionsView.ShowPreview = True
        Me.treelistCG.OptionsView.ShowVertLines = False
        Me.treelistCG.SelectImageList = Me.imlIML
        Me.treelistCG.Size = New System.Drawing.Size(660, 162)
        Me.treelistCG.StateImageList = Me.imlIML
        Me.treelistCG.TabIndex = 2
        Me.treelistCG.TreeLevelWidth = 21
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 106
        '
        'colGroupNumber
        '
        Me.colGroupNumber.FieldName = "GroupNumber"
        Me.colGroupNumber.MinWidth = 24
        Me.colGroupNumber.Name = "colGroupNumber"
        Me.colGroupNumber.Width = 67
        '
        'colGroupTitle
        '
        Me.colGroupTitle.FieldName = "GroupTitle"
        Me.colGroupTitle.MinWidth = 24
        Me.colGroupTitle.Name = "colGroupTitle"
        Me.colGroupTitle.Width = 67
        '
        'colRemarks
        '
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 24
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.Width = 67
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 69
        '
        'myColCGNumberName
        '
        Me.myColCGNumberName.Caption = " "
        Me.myColCGNumberName.FieldName = "myColCGNumberName"
        Me.myColCGNumberName.MinWidth = 57
        Me.myColCGNumberName.Name = "myColCGNumberName"
        Me.myColCGNumberName.OptionsColumn.AllowEdit = False
        Me.myColCGNumberName.OptionsColumn.AllowFocus = False
        Me.myColCGNumberName.OptionsColumn.AllowMove = False
        Me.myColCGNumberName.OptionsColumn.ReadOnly = True
        Me.myColCGNumberName.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.[String]
        Me.myColCGNumberName.Visible = True
        Me.myColCGNumberName.VisibleIndex = 0
        Me.myColCGNumberName.Width = 87
        '
        'mycolIsLoaded
        '
        Me.mycolIsLoaded.Caption = " "
        Me.mycolIsLoaded.FieldName = " "
        Me.mycolIsLoaded.MinWidth = 24
        Me.mycolIsLoaded.Name = "mycolIsLoaded"
        Me.mycolIsLoaded.UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.Boolean
        Me.mycolIsLoaded.Width = 87
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Info_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ConsumGroups_32, "ConsumGroups_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "ConsumGroups_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Consumables_32, "Consumables_32", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Consumables_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Padlock_32, "Padlock_32", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Padlock_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Pen_16, "Pen_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "Pen_16")
        '
        'memtxtGroupRemarks
        '
        Me.memtxtGroupRemarks.EditValue = ""
        Me.memtxtGroupRemarks.Location = New System.Drawing.Point(82, 30)
        Me.memtxtGroupRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memtxtGroupRemarks.Name = "memtxtGroupRemarks"
        Me.memtxtGroupRemarks.Properties.AdvancedModeOptions.Label = "Consumable group remarks"
        Me.memtxtGroupRemarks.Properties.MaxLength = 30000
        Me.memtxtGroupRemarks.Properties.ReadOnly = True
        Me.memtxtGroupRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memtxtGroupRemarks, True)
        Me.memtxtGroupRemarks.Size = New System.Drawing.Size(583, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memtxtGroupRemarks, OptionsSpelling1)
        Me.memtxtGroupRemarks.TabIndex = 1
        '
        'spinConsumableNumber
        '
        Me.spinConsumableNumber.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinConsumableNumber.Location = New System.Drawing.Point(6, 30)
        Me.spinConsumableNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinConsumableNumber.Name = "spinConsumableNumber"
        Me.spinConsumableNumber.Properties.AdvancedModeOptions.Label = "Number"
        Me.spinConsumableNumber.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinConsumableNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.spinConsumableNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinConsumableNumber.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinConsumableNumber.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinConsumableNumber.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.spinConsumableNumber.Properties.IsFloatValue = False
        Me.spinConsumableNumber.Properties.MaskSettings.Set("mask", "N0")
        Me.spinConsumableNumber.Properties.MaxLength = 5
        Me.spinConsumableNumber.Properties.MaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.spinConsumableNumber.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinConsumableNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinConsumableNumber.Size = New System.Drawing.Size(70, 40)
        Me.spinConsumableNumber.TabIndex = 0
        '
        'memtxtOrderingReason
        '
        Me.memtxtOrderingReason.EditValue = ""
        Me.memtxtOrderingReason.Location = New System.Drawing.Point(5, 187)
        Me.memtxtOrderingReason.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memtxtOrderingReason.Name = "memtxtOrderingReason"
        Me.memtxtOrderingReason.Properties.AdvancedModeOptions.Label = "Ordering reason (required)"
        Me.memtxtOrderingReason.Properties.MaxLength = 30000
        Me.memtxtOrderingReason.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memtxtOrderingReason, True)
        Me.memtxtOrderingReason.Size = New System.Drawing.Size(658, 88)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memtxtOrderingReason, OptionsSpelling2)
        Me.memtxtOrderingReason.TabIndex = 4
        '
        'memtxtRemarks
        '
        Me.memtxtRemarks.EditValue = ""
        Me.memtxtRemarks.Location = New System.Drawing.Point(6, 95)
        Me.memtxtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memtxtRemarks.Name = "memtxtRemarks"
        Me.memtxtRemarks.Properties.AdvancedModeOptions.Label = "Remarks"
        Me.memtxtRemarks.Properties.MaxLength = 30000
        Me.memtxtRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memtxtRemarks, True)
        Me.memtxtRemarks.Size = New System.Drawing.Size(658, 88)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memtxtRemarks, OptionsSpelling3)
        Me.memtxtRemarks.TabIndex = 3
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.memtxtRemarks)
        Me.PanelControl1.Controls.Add(Me.cmbgridUnit)
        Me.PanelControl1.Controls.Add(Me.spinQuantity)
        Me.PanelControl1.Controls.Add(Me.memtxtOrderingReason)
        Me.PanelControl1.Controls.Add(Me.cmbgridConsumableTitle)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(4, 312)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 2)
        Me.PanelControl1.Size = New System.Drawing.Size(669, 281)
        Me.PanelControl1.TabIndex = 0
        '
        'cmbgridUnit
        '
        Me.cmbgridUnit.Location = New System.Drawing.Point(81, 49)
        Me.cmbgridUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridUnit.Name = "cmbgridUnit"
        Me.cmbgridUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.cmbgridUnit.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbgridUnit.Properties.CaseSensitiveSearch = True
        Me.cmbgridUnit.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitTitle", "Title", 52, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitTitleEng", "Title"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitDescription", "Description", 85, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridUnit.Properties.DataSource = Me.ClsMAUnitBindingSource
        Me.cmbgridUnit.Properties.DisplayMember = "UnitTitle"
        Me.cmbgridUnit.Properties.NullText = ""
        Me.cmbgridUnit.Properties.ShowFooter = False
        Me.cmbgridUnit.Properties.ShowLines = False
        Me.cmbgridUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridUnit.Properties.ValueMember = "ItemStamp"
        Me.cmbgridUnit.Size = New System.Drawing.Size(583, 40)
        Me.cmbgridUnit.TabIndex = 2
        Me.cmbgridUnit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'spinQuantity
        '
        Me.spinQuantity.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Location = New System.Drawing.Point(6, 49)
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
        Me.spinQuantity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinQuantity.Size = New System.Drawing.Size(68, 40)
        Me.spinQuantity.TabIndex = 1
        '
        'cmbgridConsumableTitle
        '
        Me.cmbgridConsumableTitle.Location = New System.Drawing.Point(8, 5)
        Me.cmbgridConsumableTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbgridConsumableTitle.Name = "cmbgridConsumableTitle"
        Me.cmbgridConsumableTitle.Properties.AdvancedModeOptions.Label = "Name"
        Me.cmbgridConsumableTitle.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridConsumableTitle.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbgridConsumableTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Define new consumable for selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Search consumable in all database", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbgridConsumableTitle.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsOrderReasonRequired", "Is Order Reason Required", 135, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsOriginalConsumable", "Is Original Consumable", 119, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsNew", "Is New", 43, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConsumableNumber", "Consumable Number", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConsumableTitle", "Title", 91, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConsumableGroupNumber", "Consumable Group Number", 140, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConsumableGroupTitle", "Consumable Group Title", 123, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Remarks", "Remarks", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitItemStamp", "Unit Item Stamp", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitTitle", "Unit", 52, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitDescription", "Unit Description", 85, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitPrice", "Unit Price", 55, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitPriceCurrency", "Unit Price Currency", 102, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridConsumableTitle.Properties.DataSource = Me.ClsPOConsumableBindingSource
        Me.cmbgridConsumableTitle.Properties.DisplayMember = "ConsumableTitle"
        Me.cmbgridConsumableTitle.Properties.DropDownRows = 8
        Me.cmbgridConsumableTitle.Properties.ImmediatePopup = True
        Me.cmbgridConsumableTitle.Properties.MaxLength = 255
        Me.cmbgridConsumableTitle.Properties.NullText = ""
        Me.cmbgridConsumableTitle.Properties.PopupSizeable = False
        Me.cmbgridConsumableTitle.Properties.ShowFooter = False
        Me.cmbgridConsumableTitle.Properties.ShowLines = False
        Me.cmbgridConsumableTitle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbgridConsumableTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridConsumableTitle.Properties.ValueMember = "ItemStamp"
        Me.cmbgridConsumableTitle.Size = New System.Drawing.Size(656, 40)
        Me.cmbgridConsumableTitle.TabIndex = 0
        Me.cmbgridConsumableTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.cmbgridConsumableTitle.ToolTipTitle = "Consumable name"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(489, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(581, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(87, 27)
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
        Me.tabpanBase.Size = New System.Drawing.Size(677, 707)
        Me.tabpanBase.TabIndex = 6
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl2)
        Me.TablePanel1.Controls.Add(Me.gboxPredefinedConsumable)
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.59997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 251.6004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(677, 597)
        Me.TablePanel1.TabIndex = 1
        '
        'PanelControl2
        '
        Me.TablePanel1.SetColumn(Me.PanelControl2, 0)
        Me.PanelControl2.Controls.Add(Me.cmbConsumableMode)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.TablePanel1.SetRow(Me.PanelControl2, 0)
        Me.PanelControl2.Size = New System.Drawing.Size(671, 50)
        Me.PanelControl2.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 657)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(677, 50)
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
        'dlgROItemCONNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 707)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgROItemCONNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add consumable position to requisition order"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConsumableMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPredefinedConsumable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPredefinedConsumable.ResumeLayout(False)
        CType(Me.treelistCG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtGroupRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinConsumableNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtOrderingReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbgridUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAUnitBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridConsumableTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPOConsumableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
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
    Friend WithEvents cmbConsumableMode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gboxPredefinedConsumable As DevExpress.XtraEditors.GroupControl
    Friend WithEvents spinConsumableNumber As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents memtxtGroupRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents treelistCG As DevExpress.XtraTreeList.TreeList
    Friend WithEvents colItemStamp As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colGroupNumber As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colGroupTitle As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colRemarks As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents myColCGNumberName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents myColGCNumberLenght As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents memtxtOrderingReason As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents spinQuantity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cmbgridUnit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents memtxtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents ClsMAUnitBindingSource As BindingSource
    Friend WithEvents mycolIsLoaded As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents ClsPOConsumableBindingSource As BindingSource
    Friend WithEvents cmbgridConsumableTitle As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
End Class
