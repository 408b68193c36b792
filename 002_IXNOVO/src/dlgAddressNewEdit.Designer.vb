<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAddressNewEdit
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
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.cbtChangeNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTitle = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVATNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCRMNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbAddressGroup = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.txtAddressLine = New DevExpress.XtraEditors.MemoEdit()
        Me.gboxDetails = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtContactPerson = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCountry = New DevExpress.XtraEditors.TextEdit()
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
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVATNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCRMNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAddressGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDetails.SuspendLayout()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(440, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(532, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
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
        Me.panHeader.Location = New System.Drawing.Point(3, 4)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(627, 51)
        Me.panHeader.TabIndex = 10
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
        Me.panCaptions.Size = New System.Drawing.Size(541, 51)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 25)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(535, 26)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "   "
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(533, 17)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage address"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Address_32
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
        Me.btnHelp.Location = New System.Drawing.Point(595, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        CType(Me.gboxGeneral.CaptionImageOptions, DevExpress.Utils.ImageCollectionImageOptions).Image = My.Resources.Resources.Address_16
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.cbtChangeNumber)
        Me.gboxGeneral.Controls.Add(Me.txtTitle)
        Me.gboxGeneral.Controls.Add(Me.LabelControl6)
        Me.gboxGeneral.Controls.Add(Me.LabelControl5)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.txtVATNumber)
        Me.gboxGeneral.Controls.Add(Me.txtCRMNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblNumber)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.cmbAddressGroup)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(619, 240)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        '
        'cbtChangeNumber
        '
        Me.cbtChangeNumber.ImageOptions.Image = My.Resources.Resources.Wheel_16
        Me.cbtChangeNumber.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtChangeNumber.Location = New System.Drawing.Point(214, 36)
        Me.cbtChangeNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtChangeNumber.Name = "cbtChangeNumber"
        Me.cbtChangeNumber.Size = New System.Drawing.Size(27, 28)
        Me.cbtChangeNumber.TabIndex = 5
        Me.cbtChangeNumber.ToolTip = "Change address number"
        Me.cbtChangeNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtTitle
        '
        Me.txtTitle.EditValue = ""
        Me.txtTitle.Location = New System.Drawing.Point(115, 98)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.MaxLength = 255
        Me.txtTitle.Size = New System.Drawing.Size(493, 106)
        Me.txtTitle.TabIndex = 3
        Me.txtTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(18, 100)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl6.TabIndex = 64
        Me.LabelControl6.Text = "Title:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(18, 71)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl5.TabIndex = 63
        Me.LabelControl5.Text = "VAT number:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(18, 41)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl4.TabIndex = 62
        Me.LabelControl4.Text = "Number:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(248, 42)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl3.TabIndex = 61
        Me.LabelControl3.Text = "CRM number:"
        '
        'txtVATNumber
        '
        Me.txtVATNumber.EditValue = ""
        Me.txtVATNumber.Location = New System.Drawing.Point(115, 68)
        Me.txtVATNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtVATNumber.Name = "txtVATNumber"
        Me.txtVATNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVATNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtVATNumber.Properties.MaxLength = 100
        Me.txtVATNumber.Size = New System.Drawing.Size(493, 22)
        Me.txtVATNumber.TabIndex = 2
        Me.txtVATNumber.ToolTip = "VAT number"
        Me.txtVATNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtCRMNumber
        '
        Me.txtCRMNumber.EditValue = ""
        Me.txtCRMNumber.Location = New System.Drawing.Point(348, 38)
        Me.txtCRMNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCRMNumber.Name = "txtCRMNumber"
        Me.txtCRMNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCRMNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCRMNumber.Properties.MaxLength = 50
        Me.txtCRMNumber.Size = New System.Drawing.Size(260, 22)
        Me.txtCRMNumber.TabIndex = 1
        Me.txtCRMNumber.ToolTip = "Address number"
        Me.txtCRMNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblNumber
        '
        Me.txtlblNumber.EditValue = ""
        Me.txtlblNumber.Location = New System.Drawing.Point(115, 38)
        Me.txtlblNumber.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtlblNumber.Name = "txtlblNumber"
        Me.txtlblNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtlblNumber.Properties.Appearance.Options.UseFont = True
        Me.txtlblNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtlblNumber.Properties.MaxLength = 10
        Me.txtlblNumber.Properties.ReadOnly = True
        Me.txtlblNumber.Size = New System.Drawing.Size(94, 24)
        Me.txtlblNumber.TabIndex = 0
        Me.txtlblNumber.ToolTip = "Address number"
        Me.txtlblNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(17, 213)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl2.TabIndex = 53
        Me.LabelControl2.Text = "Address group:"
        '
        'cmbAddressGroup
        '
        Me.cmbAddressGroup.EditValue = ""
        Me.cmbAddressGroup.Location = New System.Drawing.Point(115, 210)
        Me.cmbAddressGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAddressGroup.Name = "cmbAddressGroup"
        Me.cmbAddressGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAddressGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Agent", "Agent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Vendor", "Vendor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Manufacturer", "Manufacturer"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Technical manager", "Technical manager"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Invoicing address", "Invoicing address"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Delivery address", "Delivery address")})
        Me.cmbAddressGroup.Properties.NullValuePrompt = "Select address group"
        Me.cmbAddressGroup.Size = New System.Drawing.Size(493, 22)
        Me.cmbAddressGroup.TabIndex = 4
        Me.cmbAddressGroup.ToolTip = "Address group"
        Me.cmbAddressGroup.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtAddressLine
        '
        Me.txtAddressLine.EditValue = ""
        Me.txtAddressLine.Location = New System.Drawing.Point(115, 67)
        Me.txtAddressLine.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAddressLine.Name = "txtAddressLine"
        Me.txtAddressLine.Properties.MaxLength = 255
        Me.txtAddressLine.Size = New System.Drawing.Size(493, 106)
        Me.txtAddressLine.TabIndex = 1
        Me.txtAddressLine.ToolTip = "Address line including full details"
        Me.txtAddressLine.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxDetails, 0)
        Me.gboxDetails.Controls.Add(Me.LabelControl11)
        Me.gboxDetails.Controls.Add(Me.txtEmail)
        Me.gboxDetails.Controls.Add(Me.LabelControl12)
        Me.gboxDetails.Controls.Add(Me.txtFax)
        Me.gboxDetails.Controls.Add(Me.LabelControl10)
        Me.gboxDetails.Controls.Add(Me.txtMobile)
        Me.gboxDetails.Controls.Add(Me.LabelControl9)
        Me.gboxDetails.Controls.Add(Me.txtPhone)
        Me.gboxDetails.Controls.Add(Me.LabelControl8)
        Me.gboxDetails.Controls.Add(Me.txtContactPerson)
        Me.gboxDetails.Controls.Add(Me.LabelControl7)
        Me.gboxDetails.Controls.Add(Me.LabelControl1)
        Me.gboxDetails.Controls.Add(Me.txtCountry)
        Me.gboxDetails.Controls.Add(Me.txtAddressLine)
        Me.gboxDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxDetails.Location = New System.Drawing.Point(4, 252)
        Me.gboxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxDetails.Name = "gboxDetails"
        Me.TablePanel1.SetRow(Me.gboxDetails, 1)
        Me.gboxDetails.Size = New System.Drawing.Size(619, 266)
        Me.gboxDetails.TabIndex = 1
        Me.gboxDetails.Text = "Details"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(281, 240)
        Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl11.TabIndex = 72
        Me.LabelControl11.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.EditValue = ""
        Me.txtEmail.Location = New System.Drawing.Point(332, 237)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEmail.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtEmail.Properties.MaxLength = 100
        Me.txtEmail.Size = New System.Drawing.Size(276, 22)
        Me.txtEmail.TabIndex = 6
        Me.txtEmail.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(17, 240)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl12.TabIndex = 70
        Me.LabelControl12.Text = "Fax:"
        '
        'txtFax
        '
        Me.txtFax.EditValue = ""
        Me.txtFax.Location = New System.Drawing.Point(115, 237)
        Me.txtFax.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFax.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFax.Properties.MaxLength = 50
        Me.txtFax.Size = New System.Drawing.Size(160, 22)
        Me.txtFax.TabIndex = 5
        Me.txtFax.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.Location = New System.Drawing.Point(281, 210)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl10.TabIndex = 68
        Me.LabelControl10.Text = "Mobile:"
        '
        'txtMobile
        '
        Me.txtMobile.EditValue = ""
        Me.txtMobile.Location = New System.Drawing.Point(332, 207)
        Me.txtMobile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMobile.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtMobile.Properties.MaxLength = 50
        Me.txtMobile.Size = New System.Drawing.Size(160, 22)
        Me.txtMobile.TabIndex = 4
        Me.txtMobile.ToolTip = "Mobile phone number"
        Me.txtMobile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(18, 210)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl9.TabIndex = 66
        Me.LabelControl9.Text = "Phone:"
        '
        'txtPhone
        '
        Me.txtPhone.EditValue = ""
        Me.txtPhone.Location = New System.Drawing.Point(115, 207)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPhone.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtPhone.Properties.MaxLength = 50
        Me.txtPhone.Size = New System.Drawing.Size(160, 22)
        Me.txtPhone.TabIndex = 3
        Me.txtPhone.ToolTip = "Cable phone number"
        Me.txtPhone.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(18, 181)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl8.TabIndex = 64
        Me.LabelControl8.Text = "Contact person:"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.EditValue = ""
        Me.txtContactPerson.Location = New System.Drawing.Point(115, 178)
        Me.txtContactPerson.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Properties.Appearance.Options.UseTextOptions = True
        Me.txtContactPerson.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtContactPerson.Properties.MaxLength = 100
        Me.txtContactPerson.Size = New System.Drawing.Size(493, 22)
        Me.txtContactPerson.TabIndex = 2
        Me.txtContactPerson.ToolTip = "Address contact person"
        Me.txtContactPerson.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(18, 69)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl7.TabIndex = 62
        Me.LabelControl7.Text = "Address line:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(18, 40)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl1.TabIndex = 61
        Me.LabelControl1.Text = "Country:"
        '
        'txtCountry
        '
        Me.txtCountry.EditValue = ""
        Me.txtCountry.Location = New System.Drawing.Point(115, 37)
        Me.txtCountry.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCountry.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCountry.Properties.MaxLength = 50
        Me.txtCountry.Size = New System.Drawing.Size(281, 22)
        Me.txtCountry.TabIndex = 0
        Me.txtCountry.ToolTip = "Address country"
        Me.txtCountry.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        Me.tabpanBase.Size = New System.Drawing.Size(633, 638)
        Me.tabpanBase.TabIndex = 12
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxDetails)
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 63)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 247.6002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(627, 522)
        Me.TablePanel1.TabIndex = 12
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 591)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(627, 44)
        Me.StackPanel1.TabIndex = 11
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgAddressNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 638)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAddressNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgAddressNewEdit"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVATNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCRMNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAddressGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDetails.ResumeLayout(False)
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddressLine As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbAddressGroup As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents gboxDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtlblNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCRMNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVATNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCountry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContactPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitle As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cbtChangeNumber As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
