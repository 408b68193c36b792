<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgPrintoutTransactions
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
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.rbtgroupFilter = New DevExpress.XtraEditors.RadioGroup()
        Me.panPartsListForComponents = New DevExpress.XtraEditors.PanelControl()
        Me.chkWithSubcomponents = New DevExpress.XtraEditors.CheckEdit()
        Me.txtlblComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.panPartsListForNumbers = New DevExpress.XtraEditors.PanelControl()
        Me.cmbNumberTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNumberFrom = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxFilterDetails = New DevExpress.XtraEditors.GroupControl()
        Me.cmbPrintoutType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.panUsers = New DevExpress.XtraEditors.PanelControl()
        Me.rbtgroupUsers = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbchkUsers = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.dtpDateTo = New DevExpress.XtraEditors.DateEdit()
        Me.dtpDateFrom = New DevExpress.XtraEditors.DateEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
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
        CType(Me.rbtgroupFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panPartsListForComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPartsListForComponents.SuspendLayout()
        CType(Me.chkWithSubcomponents.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panPartsListForNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPartsListForNumbers.SuspendLayout()
        CType(Me.cmbNumberTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumberFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxFilterDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFilterDetails.SuspendLayout()
        CType(Me.cmbPrintoutType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panUsers.SuspendLayout()
        CType(Me.rbtgroupUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtpDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateTo.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDateFrom.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(596, 56)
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
        Me.panCaptions.Size = New System.Drawing.Size(510, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(504, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Choose parts, and additional criteria to printous stock quantities and transactio" &
    "ns detalis"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(502, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Parts transaction/stock report"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.TransactionsPrintout_32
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
        Me.btnHelp.Location = New System.Drawing.Point(564, 4)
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
        Me.gboxGeneral.Controls.Add(Me.rbtgroupFilter)
        Me.gboxGeneral.Controls.Add(Me.panPartsListForComponents)
        Me.gboxGeneral.Controls.Add(Me.panPartsListForNumbers)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(594, 216)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "Parts list/parts for component"
        '
        'rbtgroupFilter
        '
        Me.rbtgroupFilter.Location = New System.Drawing.Point(3, 30)
        Me.rbtgroupFilter.Name = "rbtgroupFilter"
        Me.rbtgroupFilter.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Parts list for component", True, Nothing, "rbtListComponents"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Parts list (from/to)", True, Nothing, "rbtPartsFromTo")})
        Me.rbtgroupFilter.Size = New System.Drawing.Size(584, 76)
        Me.rbtgroupFilter.TabIndex = 0
        '
        'panPartsListForComponents
        '
        Me.panPartsListForComponents.Controls.Add(Me.chkWithSubcomponents)
        Me.panPartsListForComponents.Controls.Add(Me.txtlblComponentNumber)
        Me.panPartsListForComponents.Location = New System.Drawing.Point(284, 111)
        Me.panPartsListForComponents.Margin = New System.Windows.Forms.Padding(4)
        Me.panPartsListForComponents.Name = "panPartsListForComponents"
        Me.panPartsListForComponents.Size = New System.Drawing.Size(303, 99)
        Me.panPartsListForComponents.TabIndex = 2
        '
        'chkWithSubcomponents
        '
        Me.chkWithSubcomponents.EditValue = True
        Me.chkWithSubcomponents.Location = New System.Drawing.Point(108, 61)
        Me.chkWithSubcomponents.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWithSubcomponents.Name = "chkWithSubcomponents"
        Me.chkWithSubcomponents.Properties.Appearance.Options.UseTextOptions = True
        Me.chkWithSubcomponents.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkWithSubcomponents.Properties.Caption = "Enclose subcomponents"
        Me.chkWithSubcomponents.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkWithSubcomponents.Size = New System.Drawing.Size(188, 24)
        Me.chkWithSubcomponents.TabIndex = 1
        '
        'txtlblComponentNumber
        '
        Me.txtlblComponentNumber.Location = New System.Drawing.Point(6, 6)
        Me.txtlblComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblComponentNumber.Name = "txtlblComponentNumber"
        Me.txtlblComponentNumber.Properties.AdvancedModeOptions.Label = "Component number"
        Me.txtlblComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblComponentNumber, True)
        Me.txtlblComponentNumber.Size = New System.Drawing.Size(291, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblComponentNumber, OptionsSpelling3)
        Me.txtlblComponentNumber.TabIndex = 0
        '
        'panPartsListForNumbers
        '
        Me.panPartsListForNumbers.Controls.Add(Me.cmbNumberTo)
        Me.panPartsListForNumbers.Controls.Add(Me.cmbNumberFrom)
        Me.panPartsListForNumbers.Enabled = False
        Me.panPartsListForNumbers.Location = New System.Drawing.Point(3, 111)
        Me.panPartsListForNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.panPartsListForNumbers.Name = "panPartsListForNumbers"
        Me.panPartsListForNumbers.Size = New System.Drawing.Size(275, 99)
        Me.panPartsListForNumbers.TabIndex = 1
        '
        'cmbNumberTo
        '
        Me.cmbNumberTo.Location = New System.Drawing.Point(8, 53)
        Me.cmbNumberTo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbNumberTo.Name = "cmbNumberTo"
        Me.cmbNumberTo.Properties.AdvancedModeOptions.Label = "To part number"
        Me.cmbNumberTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumberTo.Properties.CaseSensitiveSearch = True
        Me.cmbNumberTo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbNumberTo.Size = New System.Drawing.Size(261, 40)
        Me.cmbNumberTo.TabIndex = 1
        '
        'cmbNumberFrom
        '
        Me.cmbNumberFrom.Location = New System.Drawing.Point(8, 6)
        Me.cmbNumberFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbNumberFrom.Name = "cmbNumberFrom"
        Me.cmbNumberFrom.Properties.AdvancedModeOptions.Label = "From part number"
        Me.cmbNumberFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumberFrom.Properties.CaseSensitiveSearch = True
        Me.cmbNumberFrom.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbNumberFrom.Size = New System.Drawing.Size(261, 40)
        Me.cmbNumberFrom.TabIndex = 0
        '
        'gboxFilterDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxFilterDetails, 0)
        Me.gboxFilterDetails.Controls.Add(Me.cmbPrintoutType)
        Me.gboxFilterDetails.Controls.Add(Me.panUsers)
        Me.gboxFilterDetails.Controls.Add(Me.PanelControl1)
        Me.gboxFilterDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFilterDetails.Location = New System.Drawing.Point(4, 228)
        Me.gboxFilterDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFilterDetails.Name = "gboxFilterDetails"
        Me.TablePanel1.SetRow(Me.gboxFilterDetails, 1)
        Me.gboxFilterDetails.Size = New System.Drawing.Size(594, 181)
        Me.gboxFilterDetails.TabIndex = 2
        Me.gboxFilterDetails.Text = "Filter details"
        '
        'cmbPrintoutType
        '
        Me.cmbPrintoutType.EditValue = "Summary printout (with transaction summary for part)"
        Me.cmbPrintoutType.Location = New System.Drawing.Point(6, 134)
        Me.cmbPrintoutType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPrintoutType.Name = "cmbPrintoutType"
        Me.cmbPrintoutType.Properties.AdvancedModeOptions.Label = "Transactions printout"
        Me.cmbPrintoutType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPrintoutType.Properties.CaseSensitiveSearch = True
        Me.cmbPrintoutType.Properties.Items.AddRange(New Object() {"Detailed printout (with transactions statement for part)", "Summary printout (with transaction summary for part)"})
        Me.cmbPrintoutType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPrintoutType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbPrintoutType.Size = New System.Drawing.Size(582, 40)
        Me.cmbPrintoutType.TabIndex = 2
        '
        'panUsers
        '
        Me.panUsers.Controls.Add(Me.rbtgroupUsers)
        Me.panUsers.Controls.Add(Me.cmbchkUsers)
        Me.panUsers.Location = New System.Drawing.Point(221, 31)
        Me.panUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.panUsers.Name = "panUsers"
        Me.panUsers.Size = New System.Drawing.Size(368, 95)
        Me.panUsers.TabIndex = 1
        '
        'rbtgroupUsers
        '
        Me.rbtgroupUsers.Location = New System.Drawing.Point(5, 5)
        Me.rbtgroupUsers.Name = "rbtgroupUsers"
        Me.rbtgroupUsers.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All users", True, Nothing, "rbtAllUsers"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected users", True, Nothing, "rbtSelectedUsers")})
        Me.rbtgroupUsers.Size = New System.Drawing.Size(354, 32)
        Me.rbtgroupUsers.TabIndex = 0
        '
        'cmbchkUsers
        '
        Me.cmbchkUsers.Enabled = False
        Me.cmbchkUsers.Location = New System.Drawing.Point(5, 44)
        Me.cmbchkUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkUsers.Name = "cmbchkUsers"
        Me.cmbchkUsers.Properties.AdvancedModeOptions.Label = "Selected users"
        Me.cmbchkUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkUsers.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbchkUsers.Size = New System.Drawing.Size(354, 40)
        Me.cmbchkUsers.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.dtpDateTo)
        Me.PanelControl1.Controls.Add(Me.dtpDateFrom)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 31)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(209, 95)
        Me.PanelControl1.TabIndex = 0
        '
        'dtpDateTo
        '
        Me.dtpDateTo.EditValue = New Date(2020, 1, 9, 0, 0, 0, 0)
        Me.dtpDateTo.Location = New System.Drawing.Point(5, 48)
        Me.dtpDateTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateTo.Name = "dtpDateTo"
        Me.dtpDateTo.Properties.AdvancedModeOptions.Label = "Date to"
        Me.dtpDateTo.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateTo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateTo.Size = New System.Drawing.Size(113, 40)
        Me.dtpDateTo.TabIndex = 1
        '
        'dtpDateFrom
        '
        Me.dtpDateFrom.EditValue = New Date(2020, 1, 9, 0, 0, 0, 0)
        Me.dtpDateFrom.Location = New System.Drawing.Point(5, 4)
        Me.dtpDateFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDateFrom.Name = "dtpDateFrom"
        Me.dtpDateFrom.Properties.AdvancedModeOptions.Label = "Date from"
        Me.dtpDateFrom.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDateFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDateFrom.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDateFrom.Size = New System.Drawing.Size(113, 40)
        Me.dtpDateFrom.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(415, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Print"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(507, 11)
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
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(602, 523)
        Me.tabpanBase.TabIndex = 4
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxFilterDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 224.4003!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(602, 413)
        Me.TablePanel1.TabIndex = 1
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 473)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(602, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgPrintoutTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 523)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPrintoutTransactions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts transaction/stock - report"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.rbtgroupFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panPartsListForComponents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPartsListForComponents.ResumeLayout(False)
        CType(Me.chkWithSubcomponents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panPartsListForNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPartsListForNumbers.ResumeLayout(False)
        CType(Me.cmbNumberTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumberFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxFilterDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFilterDetails.ResumeLayout(False)
        CType(Me.cmbPrintoutType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panUsers.ResumeLayout(False)
        CType(Me.rbtgroupUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.dtpDateTo.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateFrom.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents panPartsListForComponents As DevExpress.XtraEditors.PanelControl
    Friend WithEvents panPartsListForNumbers As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbNumberTo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbNumberFrom As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtlblComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxFilterDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpDateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDateFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents panUsers As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbchkUsers As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbPrintoutType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents rbtgroupFilter As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rbtgroupUsers As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkWithSubcomponents As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
