<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class popAddress
    Inherits System.Windows.Forms.Form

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
        Me.txtAddressLine = New DevExpress.XtraEditors.MemoEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVATNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCRMNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAddressGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxDetails.SuspendLayout()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.CaptionImage = My.Resources.Resources.Address_16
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
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(533, 194)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'cbtChangeNumber
        '
        Me.cbtChangeNumber.Image = My.Resources.Resources.Wheel_16
        Me.cbtChangeNumber.Location = New System.Drawing.Point(183, 29)
        Me.cbtChangeNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtChangeNumber.Name = "cbtChangeNumber"
        Me.cbtChangeNumber.Size = New System.Drawing.Size(23, 23)
        Me.cbtChangeNumber.TabIndex = 5
        Me.cbtChangeNumber.ToolTip = "Change address number"
        Me.cbtChangeNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtTitle
        '
        Me.txtTitle.EditValue = ""
        Me.txtTitle.Location = New System.Drawing.Point(98, 80)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtTitle.Properties.MaxLength = 255
        Me.txtTitle.Size = New System.Drawing.Size(412, 86)
        Me.txtTitle.TabIndex = 3
        Me.txtTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(69, 82)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl6.TabIndex = 64
        Me.LabelControl6.Text = "Title:"
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(31, 58)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl5.TabIndex = 63
        Me.LabelControl5.Text = "VAT number:"
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(52, 34)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl4.TabIndex = 62
        Me.LabelControl4.Text = "Number:"
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(214, 34)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl3.TabIndex = 61
        Me.LabelControl3.Text = "CRM number:"
        '
        'txtVATNumber
        '
        Me.txtVATNumber.EditValue = ""
        Me.txtVATNumber.Location = New System.Drawing.Point(98, 55)
        Me.txtVATNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVATNumber.Name = "txtVATNumber"
        Me.txtVATNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVATNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtVATNumber.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtVATNumber.Properties.MaxLength = 100
        Me.txtVATNumber.Size = New System.Drawing.Size(412, 20)
        Me.txtVATNumber.TabIndex = 2
        Me.txtVATNumber.ToolTip = "Address number"
        Me.txtVATNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtCRMNumber
        '
        Me.txtCRMNumber.EditValue = ""
        Me.txtCRMNumber.Location = New System.Drawing.Point(284, 31)
        Me.txtCRMNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCRMNumber.Name = "txtCRMNumber"
        Me.txtCRMNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCRMNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCRMNumber.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtCRMNumber.Properties.MaxLength = 50
        Me.txtCRMNumber.Size = New System.Drawing.Size(226, 20)
        Me.txtCRMNumber.TabIndex = 1
        Me.txtCRMNumber.ToolTip = "Address number"
        Me.txtCRMNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtlblNumber
        '
        Me.txtlblNumber.EditValue = ""
        Me.txtlblNumber.Location = New System.Drawing.Point(98, 31)
        Me.txtlblNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblNumber.Name = "txtlblNumber"
        Me.txtlblNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtlblNumber.Properties.Appearance.Options.UseFont = True
        Me.txtlblNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtlblNumber.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtlblNumber.Properties.MaxLength = 10
        Me.txtlblNumber.Properties.ReadOnly = True
        Me.txtlblNumber.Size = New System.Drawing.Size(81, 20)
        Me.txtlblNumber.TabIndex = 0
        Me.txtlblNumber.ToolTip = "Address number"
        Me.txtlblNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(19, 174)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl2.TabIndex = 53
        Me.LabelControl2.Text = "Address group:"
        '
        'cmbAddressGroup
        '
        Me.cmbAddressGroup.EditValue = ""
        Me.cmbAddressGroup.Location = New System.Drawing.Point(98, 171)
        Me.cmbAddressGroup.Name = "cmbAddressGroup"
        Me.cmbAddressGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAddressGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Agent", "Agent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Vendor", "Vendor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Manufacturer", "Manufacturer"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Technical manager", "Technical manager"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Invoicing address", "Invoicing address"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Delivery address", "Delivery address")})
        Me.cmbAddressGroup.Properties.NullValuePrompt = "Select address group"
        Me.cmbAddressGroup.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbAddressGroup.Size = New System.Drawing.Size(412, 20)
        Me.cmbAddressGroup.TabIndex = 4
        Me.cmbAddressGroup.ToolTip = "Address group"
        Me.cmbAddressGroup.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxDetails
        '
        Me.gboxDetails.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxDetails.AppearanceCaption.Options.UseFont = True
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
        Me.gboxDetails.Location = New System.Drawing.Point(3, 203)
        Me.gboxDetails.Name = "gboxDetails"
        Me.gboxDetails.Size = New System.Drawing.Size(533, 211)
        Me.gboxDetails.TabIndex = 2
        Me.gboxDetails.Text = "Details"
        '
        'LabelControl11
        '
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(247, 188)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl11.TabIndex = 72
        Me.LabelControl11.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.EditValue = ""
        Me.txtEmail.Location = New System.Drawing.Point(284, 185)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEmail.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtEmail.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtEmail.Properties.MaxLength = 100
        Me.txtEmail.Size = New System.Drawing.Size(226, 20)
        Me.txtEmail.TabIndex = 6
        Me.txtEmail.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl12
        '
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(71, 188)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl12.TabIndex = 70
        Me.LabelControl12.Text = "Fax:"
        '
        'txtFax
        '
        Me.txtFax.EditValue = ""
        Me.txtFax.Location = New System.Drawing.Point(98, 185)
        Me.txtFax.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFax.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFax.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtFax.Properties.MaxLength = 50
        Me.txtFax.Size = New System.Drawing.Size(137, 20)
        Me.txtFax.TabIndex = 5
        Me.txtFax.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl10
        '
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(245, 164)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl10.TabIndex = 68
        Me.LabelControl10.Text = "Mobile:"
        '
        'txtMobile
        '
        Me.txtMobile.EditValue = ""
        Me.txtMobile.Location = New System.Drawing.Point(284, 161)
        Me.txtMobile.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMobile.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtMobile.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtMobile.Properties.MaxLength = 50
        Me.txtMobile.Size = New System.Drawing.Size(137, 20)
        Me.txtMobile.TabIndex = 4
        Me.txtMobile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl9
        '
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(59, 164)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl9.TabIndex = 66
        Me.LabelControl9.Text = "Phone:"
        '
        'txtPhone
        '
        Me.txtPhone.EditValue = ""
        Me.txtPhone.Location = New System.Drawing.Point(98, 161)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPhone.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtPhone.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtPhone.Properties.MaxLength = 50
        Me.txtPhone.Size = New System.Drawing.Size(137, 20)
        Me.txtPhone.TabIndex = 3
        Me.txtPhone.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(15, 140)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl8.TabIndex = 64
        Me.LabelControl8.Text = "Contact person:"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.EditValue = ""
        Me.txtContactPerson.Location = New System.Drawing.Point(98, 137)
        Me.txtContactPerson.Margin = New System.Windows.Forms.Padding(2)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Properties.Appearance.Options.UseTextOptions = True
        Me.txtContactPerson.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtContactPerson.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtContactPerson.Properties.MaxLength = 100
        Me.txtContactPerson.Size = New System.Drawing.Size(412, 20)
        Me.txtContactPerson.TabIndex = 2
        Me.txtContactPerson.ToolTip = "Address contact person"
        Me.txtContactPerson.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(31, 49)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl7.TabIndex = 62
        Me.LabelControl7.Text = "Address line:"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(50, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 61
        Me.LabelControl1.Text = "Country:"
        '
        'txtCountry
        '
        Me.txtCountry.EditValue = ""
        Me.txtCountry.Location = New System.Drawing.Point(98, 23)
        Me.txtCountry.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCountry.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCountry.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtCountry.Properties.MaxLength = 50
        Me.txtCountry.Size = New System.Drawing.Size(241, 20)
        Me.txtCountry.TabIndex = 0
        Me.txtCountry.ToolTip = "Address country"
        Me.txtCountry.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtAddressLine
        '
        Me.txtAddressLine.EditValue = ""
        Me.txtAddressLine.Location = New System.Drawing.Point(98, 47)
        Me.txtAddressLine.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAddressLine.Name = "txtAddressLine"
        Me.txtAddressLine.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtAddressLine.Properties.MaxLength = 255
        Me.txtAddressLine.Size = New System.Drawing.Size(412, 86)
        Me.txtAddressLine.TabIndex = 1
        Me.txtAddressLine.ToolTip = "Address line including full details"
        Me.txtAddressLine.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 419)
        Me.Controls.Add(Me.gboxDetails)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popAddress"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "popAddress"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVATNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCRMNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAddressGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxDetails.ResumeLayout(False)
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtChangeNumber As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTitle As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVATNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCRMNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbAddressGroup As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents gboxDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContactPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCountry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddressLine As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
End Class
