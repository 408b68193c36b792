<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUserNewEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgUserNewEdit))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgSaveExportUser = New System.Windows.Forms.SaveFileDialog()
        Me.gboxNames = New DevExpress.XtraEditors.GroupControl()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.gboxUserSettings = New DevExpress.XtraEditors.GroupControl()
        Me.chkDeleted = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSuspended = New DevExpress.XtraEditors.CheckEdit()
        Me.chkActivated = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMailAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtLogin = New DevExpress.XtraEditors.TextEdit()
        Me.cmbDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtChangePassword = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSeePassword = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbAccessLevel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxNames.SuspendLayout()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxUserSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxUserSettings.SuspendLayout()
        CType(Me.chkDeleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSuspended.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActivated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMailAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAccessLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(425, 56)
        Me.panHeader.TabIndex = 3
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
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(332, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(324, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(324, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage user of the system"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Visit_32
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
        Me.btnHelp.Location = New System.Drawing.Point(388, 5)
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
        Me.imlIML.Images.SetKeyName(0, "WaitAnim_32_1.gif")
        Me.imlIML.Images.SetKeyName(1, "Printer_16_1.png")
        Me.imlIML.Images.SetKeyName(2, "EnvBlueClosed_16.png")
        Me.imlIML.Images.SetKeyName(3, "eye_16.png")
        '
        'dlgSaveExportUser
        '
        Me.dlgSaveExportUser.Filter = "Voyager user | *.ucfg"
        Me.dlgSaveExportUser.Title = "Export voyager user"
        '
        'gboxNames
        '
        Me.TablePanel1.SetColumn(Me.gboxNames, 0)
        Me.gboxNames.Controls.Add(Me.txtLastName)
        Me.gboxNames.Controls.Add(Me.txtFirstName)
        Me.gboxNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxNames.Location = New System.Drawing.Point(4, 4)
        Me.gboxNames.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxNames.Name = "gboxNames"
        Me.TablePanel1.SetRow(Me.gboxNames, 0)
        Me.gboxNames.Size = New System.Drawing.Size(423, 120)
        Me.gboxNames.TabIndex = 0
        Me.gboxNames.Text = "User names (must be defined)"
        '
        'txtLastName
        '
        Me.txtLastName.EditValue = ""
        Me.txtLastName.Location = New System.Drawing.Point(5, 74)
        Me.txtLastName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Properties.AdvancedModeOptions.Label = "Last name"
        Me.txtLastName.Properties.MaxLength = 30
        Me.txtLastName.Properties.NullValuePrompt = "Input last name"
        Me.txtLastName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtLastName.Size = New System.Drawing.Size(410, 40)
        Me.txtLastName.TabIndex = 1
        '
        'txtFirstName
        '
        Me.txtFirstName.EditValue = ""
        Me.txtFirstName.Location = New System.Drawing.Point(5, 30)
        Me.txtFirstName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Properties.AdvancedModeOptions.Label = "First name"
        Me.txtFirstName.Properties.MaxLength = 30
        Me.txtFirstName.Properties.NullValuePrompt = "Input first name"
        Me.txtFirstName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtFirstName.Size = New System.Drawing.Size(410, 40)
        Me.txtFirstName.TabIndex = 0
        '
        'gboxUserSettings
        '
        Me.TablePanel1.SetColumn(Me.gboxUserSettings, 0)
        Me.gboxUserSettings.Controls.Add(Me.chkDeleted)
        Me.gboxUserSettings.Controls.Add(Me.chkSuspended)
        Me.gboxUserSettings.Controls.Add(Me.chkActivated)
        Me.gboxUserSettings.Controls.Add(Me.txtMailAddress)
        Me.gboxUserSettings.Controls.Add(Me.txtPassword)
        Me.gboxUserSettings.Controls.Add(Me.txtLogin)
        Me.gboxUserSettings.Controls.Add(Me.cmbDepartment)
        Me.gboxUserSettings.Controls.Add(Me.cbtChangePassword)
        Me.gboxUserSettings.Controls.Add(Me.cbtSeePassword)
        Me.gboxUserSettings.Controls.Add(Me.cmbAccessLevel)
        Me.gboxUserSettings.Controls.Add(Me.cmbPosition)
        Me.gboxUserSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxUserSettings.Location = New System.Drawing.Point(4, 132)
        Me.gboxUserSettings.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxUserSettings.Name = "gboxUserSettings"
        Me.TablePanel1.SetRow(Me.gboxUserSettings, 1)
        Me.gboxUserSettings.Size = New System.Drawing.Size(423, 308)
        Me.gboxUserSettings.TabIndex = 1
        Me.gboxUserSettings.Text = "User settings"
        '
        'chkDeleted
        '
        Me.chkDeleted.Location = New System.Drawing.Point(292, 194)
        Me.chkDeleted.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeleted.Name = "chkDeleted"
        Me.chkDeleted.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDeleted.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDeleted.Properties.Caption = "User deleted"
        Me.chkDeleted.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDeleted.Size = New System.Drawing.Size(122, 24)
        Me.chkDeleted.TabIndex = 10
        '
        'chkSuspended
        '
        Me.chkSuspended.Location = New System.Drawing.Point(292, 172)
        Me.chkSuspended.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuspended.Name = "chkSuspended"
        Me.chkSuspended.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSuspended.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSuspended.Properties.Caption = "User suspended"
        Me.chkSuspended.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSuspended.Size = New System.Drawing.Size(122, 24)
        Me.chkSuspended.TabIndex = 9
        '
        'chkActivated
        '
        Me.chkActivated.Location = New System.Drawing.Point(292, 150)
        Me.chkActivated.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivated.Name = "chkActivated"
        Me.chkActivated.Properties.Appearance.Options.UseTextOptions = True
        Me.chkActivated.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkActivated.Properties.Caption = "User activated"
        Me.chkActivated.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkActivated.Size = New System.Drawing.Size(122, 24)
        Me.chkActivated.TabIndex = 8
        '
        'txtMailAddress
        '
        Me.txtMailAddress.EditValue = ""
        Me.txtMailAddress.Location = New System.Drawing.Point(5, 259)
        Me.txtMailAddress.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMailAddress.Name = "txtMailAddress"
        Me.txtMailAddress.Properties.AdvancedModeOptions.Label = "Mail address"
        Me.txtMailAddress.Properties.MaxLength = 100
        Me.txtMailAddress.Properties.NullValuePrompt = "Input valid mail address"
        Me.txtMailAddress.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtMailAddress.Size = New System.Drawing.Size(409, 40)
        Me.txtMailAddress.TabIndex = 7
        '
        'txtPassword
        '
        Me.txtPassword.EditValue = ""
        Me.txtPassword.Location = New System.Drawing.Point(5, 168)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.AdvancedModeOptions.Label = "Password"
        Me.txtPassword.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPassword.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtPassword.Properties.MaxLength = 10
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtPassword.Size = New System.Drawing.Size(99, 40)
        Me.txtPassword.TabIndex = 3
        '
        'txtLogin
        '
        Me.txtLogin.EditValue = ""
        Me.txtLogin.Location = New System.Drawing.Point(5, 123)
        Me.txtLogin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Properties.AdvancedModeOptions.Label = "Login"
        Me.txtLogin.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLogin.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtLogin.Properties.MaxLength = 4
        Me.txtLogin.Properties.ReadOnly = True
        Me.txtLogin.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtLogin.Size = New System.Drawing.Size(99, 40)
        Me.txtLogin.TabIndex = 2
        '
        'cmbDepartment
        '
        Me.cmbDepartment.Location = New System.Drawing.Point(5, 77)
        Me.cmbDepartment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDepartment.Name = "cmbDepartment"
        Me.cmbDepartment.Properties.AdvancedModeOptions.Label = "Department"
        Me.cmbDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDepartment.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDepartment.Size = New System.Drawing.Size(409, 40)
        Me.cmbDepartment.TabIndex = 1
        '
        'cbtChangePassword
        '
        Me.cbtChangePassword.ImageOptions.Image = My.Resources.Resources.Wheel_16
        Me.cbtChangePassword.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtChangePassword.Location = New System.Drawing.Point(120, 174)
        Me.cbtChangePassword.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtChangePassword.Name = "cbtChangePassword"
        Me.cbtChangePassword.Size = New System.Drawing.Size(27, 28)
        Me.cbtChangePassword.TabIndex = 4
        Me.cbtChangePassword.ToolTip = "Change password not activated user only"
        Me.cbtChangePassword.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtSeePassword
        '
        Me.cbtSeePassword.ImageOptions.ImageIndex = 3
        Me.cbtSeePassword.ImageOptions.ImageList = Me.imlIML
        Me.cbtSeePassword.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSeePassword.Location = New System.Drawing.Point(151, 174)
        Me.cbtSeePassword.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtSeePassword.Name = "cbtSeePassword"
        Me.cbtSeePassword.Size = New System.Drawing.Size(27, 28)
        Me.cbtSeePassword.TabIndex = 5
        Me.cbtSeePassword.ToolTip = "See password not activated user only"
        Me.cbtSeePassword.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cmbAccessLevel
        '
        Me.cmbAccessLevel.Location = New System.Drawing.Point(5, 213)
        Me.cmbAccessLevel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAccessLevel.Name = "cmbAccessLevel"
        Me.cmbAccessLevel.Properties.AdvancedModeOptions.Label = "Access level"
        Me.cmbAccessLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAccessLevel.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbAccessLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAccessLevel.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbAccessLevel.Size = New System.Drawing.Size(99, 40)
        Me.cmbAccessLevel.TabIndex = 6
        '
        'cmbPosition
        '
        Me.cmbPosition.Location = New System.Drawing.Point(5, 32)
        Me.cmbPosition.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Properties.AdvancedModeOptions.Label = "Position"
        Me.cmbPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPosition.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbPosition.Size = New System.Drawing.Size(409, 40)
        Me.cmbPosition.TabIndex = 0
        '
        'cbtExport
        '
        Me.cbtExport.ImageOptions.ImageIndex = 2
        Me.cbtExport.ImageOptions.ImageList = Me.imlIML
        Me.cbtExport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtExport.Location = New System.Drawing.Point(89, 7)
        Me.cbtExport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExport.Name = "cbtExport"
        Me.cbtExport.Size = New System.Drawing.Size(109, 28)
        Me.cbtExport.TabIndex = 8
        Me.cbtExport.Text = "Export user"
        Me.cbtExport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.ImageIndex = 1
        Me.cbtPrint.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrint.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtPrint.Location = New System.Drawing.Point(3, 7)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(78, 28)
        Me.cbtPrint.TabIndex = 3
        Me.cbtPrint.Text = "Print"
        Me.cbtPrint.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(239, 7)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(333, 7)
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
        Me.tabpanBase.Size = New System.Drawing.Size(431, 554)
        Me.tabpanBase.TabIndex = 9
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxNames)
        Me.TablePanel1.Controls.Add(Me.gboxUserSettings)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 128.4002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(431, 444)
        Me.TablePanel1.TabIndex = 4
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 504)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(431, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtExport)
        Me.StackPanel2.Controls.Add(Me.cbtPrint)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(5, 4)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(423, 42)
        Me.StackPanel2.TabIndex = 2
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(205, 9)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(27, 23)
        Me.SeparatorControl1.TabIndex = 9
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgUserNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(431, 554)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUserNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage user"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxNames.ResumeLayout(False)
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxUserSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxUserSettings.ResumeLayout(False)
        CType(Me.chkDeleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSuspended.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActivated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMailAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAccessLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As Windows.Forms.Label
    Friend WithEvents lblHeader As Windows.Forms.Label
    Friend WithEvents picHeader As Windows.Forms.PictureBox
    Friend WithEvents btnHelp As Windows.Forms.Button
    Friend WithEvents imlIML As Windows.Forms.ImageList
    Friend WithEvents dlgSaveExportUser As Windows.Forms.SaveFileDialog
    Friend WithEvents gboxNames As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxUserSettings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbAccessLevel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtChangePassword As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSeePassword As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents txtFirstName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLastName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLogin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMailAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkSuspended As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkActivated As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents chkDeleted As DevExpress.XtraEditors.CheckEdit
End Class
