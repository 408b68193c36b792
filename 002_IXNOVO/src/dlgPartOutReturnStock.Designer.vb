<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPartOutReturnStock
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
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPartOutReturnStock))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtlblCatalogueNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblOwnerNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleUni = New DevExpress.XtraEditors.MemoEdit()
        Me.gboxOperationDetails = New DevExpress.XtraEditors.GroupControl()
        Me.memoRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.cmbOperationType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpOperationDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtlblUnit = New DevExpress.XtraEditors.TextEdit()
        Me.spinQuantity = New DevExpress.XtraEditors.SpinEdit()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.imlHeader = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtlblCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxOperationDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOperationDetails.SuspendLayout()
        CType(Me.memoRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOperationType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOperationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOperationDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(556, 55)
        Me.panHeader.TabIndex = 0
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
        Me.panCaptions.Size = New System.Drawing.Size(470, 55)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 27)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(464, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Input quantity, date and comments"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(462, 19)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Out of stock"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.OutOfStock_32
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
        Me.btnHelp.Location = New System.Drawing.Point(524, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(375, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(467, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtlblCatalogueNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblComponentNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblOwnerNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblCodeNumber)
        Me.gboxGeneral.Controls.Add(Me.memoComponentTitleUni)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(554, 172)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Part details"
        '
        'txtlblCatalogueNumber
        '
        Me.txtlblCatalogueNumber.Location = New System.Drawing.Point(273, 30)
        Me.txtlblCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblCatalogueNumber.Name = "txtlblCatalogueNumber"
        Me.txtlblCatalogueNumber.Properties.AdvancedModeOptions.Label = "Catalogue number"
        Me.txtlblCatalogueNumber.Properties.ReadOnly = True
        Me.txtlblCatalogueNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblCatalogueNumber, True)
        Me.txtlblCatalogueNumber.Size = New System.Drawing.Size(276, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblCatalogueNumber, OptionsSpelling1)
        Me.txtlblCatalogueNumber.TabIndex = 1
        Me.txtlblCatalogueNumber.TabStop = False
        Me.txtlblCatalogueNumber.ToolTip = "Catalogue number"
        Me.txtlblCatalogueNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblComponentNumber
        '
        Me.txtlblComponentNumber.Location = New System.Drawing.Point(5, 30)
        Me.txtlblComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblComponentNumber.Name = "txtlblComponentNumber"
        Me.txtlblComponentNumber.Properties.AdvancedModeOptions.Label = "Part number"
        Me.txtlblComponentNumber.Properties.ReadOnly = True
        Me.txtlblComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblComponentNumber, True)
        Me.txtlblComponentNumber.Size = New System.Drawing.Size(260, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblComponentNumber, OptionsSpelling2)
        Me.txtlblComponentNumber.TabIndex = 0
        Me.txtlblComponentNumber.TabStop = False
        '
        'txtlblOwnerNumber
        '
        Me.txtlblOwnerNumber.Location = New System.Drawing.Point(273, 78)
        Me.txtlblOwnerNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblOwnerNumber.Name = "txtlblOwnerNumber"
        Me.txtlblOwnerNumber.Properties.AdvancedModeOptions.Label = "Company number"
        Me.txtlblOwnerNumber.Properties.ReadOnly = True
        Me.txtlblOwnerNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblOwnerNumber, True)
        Me.txtlblOwnerNumber.Size = New System.Drawing.Size(276, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblOwnerNumber, OptionsSpelling3)
        Me.txtlblOwnerNumber.TabIndex = 3
        Me.txtlblOwnerNumber.TabStop = False
        Me.txtlblOwnerNumber.ToolTip = "Owner number"
        Me.txtlblOwnerNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblCodeNumber
        '
        Me.txtlblCodeNumber.Location = New System.Drawing.Point(5, 78)
        Me.txtlblCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblCodeNumber.Name = "txtlblCodeNumber"
        Me.txtlblCodeNumber.Properties.AdvancedModeOptions.Label = "Reference number"
        Me.txtlblCodeNumber.Properties.ReadOnly = True
        Me.txtlblCodeNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblCodeNumber, True)
        Me.txtlblCodeNumber.Size = New System.Drawing.Size(260, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblCodeNumber, OptionsSpelling4)
        Me.txtlblCodeNumber.TabIndex = 2
        Me.txtlblCodeNumber.TabStop = False
        Me.txtlblCodeNumber.ToolTip = "Manufacturer reference number"
        Me.txtlblCodeNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'memoComponentTitleUni
        '
        Me.memoComponentTitleUni.EditValue = ""
        Me.memoComponentTitleUni.Location = New System.Drawing.Point(5, 126)
        Me.memoComponentTitleUni.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleUni.Name = "memoComponentTitleUni"
        Me.memoComponentTitleUni.Properties.AdvancedModeOptions.Label = "Title"
        Me.memoComponentTitleUni.Properties.ReadOnly = True
        Me.memoComponentTitleUni.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoComponentTitleUni, True)
        Me.memoComponentTitleUni.Size = New System.Drawing.Size(544, 42)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoComponentTitleUni, OptionsSpelling5)
        Me.memoComponentTitleUni.TabIndex = 4
        Me.memoComponentTitleUni.TabStop = False
        '
        'gboxOperationDetails
        '
        Me.gboxOperationDetails.CaptionImageOptions.Image = My.Resources.Resources.OutOfStock_16
        Me.TablePanel1.SetColumn(Me.gboxOperationDetails, 0)
        Me.gboxOperationDetails.Controls.Add(Me.memoRemarks)
        Me.gboxOperationDetails.Controls.Add(Me.cmbOperationType)
        Me.gboxOperationDetails.Controls.Add(Me.dtpOperationDate)
        Me.gboxOperationDetails.Controls.Add(Me.txtlblUnit)
        Me.gboxOperationDetails.Controls.Add(Me.spinQuantity)
        Me.gboxOperationDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOperationDetails.Location = New System.Drawing.Point(4, 184)
        Me.gboxOperationDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxOperationDetails.Name = "gboxOperationDetails"
        Me.TablePanel1.SetRow(Me.gboxOperationDetails, 1)
        Me.gboxOperationDetails.Size = New System.Drawing.Size(554, 246)
        Me.gboxOperationDetails.TabIndex = 1
        Me.gboxOperationDetails.Text = "Operation details"
        '
        'memoRemarks
        '
        Me.memoRemarks.EditValue = ""
        Me.memoRemarks.Location = New System.Drawing.Point(5, 120)
        Me.memoRemarks.Margin = New System.Windows.Forms.Padding(4)
        Me.memoRemarks.Name = "memoRemarks"
        Me.memoRemarks.Properties.AdvancedModeOptions.Label = "Remarks"
        Me.memoRemarks.Properties.MaxLength = 30000
        Me.memoRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoRemarks, True)
        Me.memoRemarks.Size = New System.Drawing.Size(544, 121)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoRemarks, OptionsSpelling6)
        Me.memoRemarks.TabIndex = 4
        '
        'cmbOperationType
        '
        Me.cmbOperationType.Location = New System.Drawing.Point(142, 30)
        Me.cmbOperationType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOperationType.Name = "cmbOperationType"
        Me.cmbOperationType.Properties.AdvancedModeOptions.Label = "Operation type"
        Me.cmbOperationType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOperationType.Properties.DropDownRows = 3
        Me.cmbOperationType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOperationType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbOperationType.Size = New System.Drawing.Size(407, 40)
        Me.cmbOperationType.TabIndex = 1
        '
        'dtpOperationDate
        '
        Me.dtpOperationDate.EditValue = Nothing
        Me.dtpOperationDate.Location = New System.Drawing.Point(5, 30)
        Me.dtpOperationDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpOperationDate.Name = "dtpOperationDate"
        Me.dtpOperationDate.Properties.AdvancedModeOptions.Label = "Operation date"
        Me.dtpOperationDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpOperationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpOperationDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpOperationDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpOperationDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpOperationDate.Size = New System.Drawing.Size(133, 40)
        Me.dtpOperationDate.TabIndex = 0
        '
        'txtlblUnit
        '
        Me.txtlblUnit.Location = New System.Drawing.Point(142, 74)
        Me.txtlblUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblUnit.Name = "txtlblUnit"
        Me.txtlblUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.txtlblUnit.Properties.ReadOnly = True
        Me.txtlblUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblUnit, True)
        Me.txtlblUnit.Size = New System.Drawing.Size(407, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblUnit, OptionsSpelling7)
        Me.txtlblUnit.TabIndex = 3
        Me.txtlblUnit.TabStop = False
        '
        'spinQuantity
        '
        Me.spinQuantity.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Location = New System.Drawing.Point(5, 74)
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
        Me.spinQuantity.Size = New System.Drawing.Size(133, 40)
        Me.spinQuantity.TabIndex = 2
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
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
        '
        'imlHeader
        '
        Me.imlHeader.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlHeader.ImageStream = CType(resources.GetObject("imlHeader.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlHeader.InsertImage(My.Resources.Resources.OutOfStock_32, "OutOfStock_32", GetType(My.Resources.Resources), 0)
        Me.imlHeader.Images.SetKeyName(0, "OutOfStock_32")
        Me.imlHeader.InsertImage(My.Resources.Resources.InventarisationOperation_32, "InventarisationOperation_32", GetType(My.Resources.Resources), 1)
        Me.imlHeader.Images.SetKeyName(1, "InventarisationOperation_32")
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
        Me.tabpanBase.Size = New System.Drawing.Size(562, 544)
        Me.tabpanBase.TabIndex = 21
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxOperationDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 180.4002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(562, 434)
        Me.TablePanel1.TabIndex = 1
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 494)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(562, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgPartOutReturnStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 544)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPartOutReturnStock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Part stock opertions"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtlblCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxOperationDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOperationDetails.ResumeLayout(False)
        CType(Me.memoRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOperationType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOperationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOperationDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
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
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtlblComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblOwnerNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblCodeNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents memoComponentTitleUni As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents gboxOperationDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtlblUnit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinQuantity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents dtpOperationDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents memoRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents cmbOperationType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents imlHeader As DevExpress.Utils.ImageCollection
    Friend WithEvents txtlblCatalogueNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
