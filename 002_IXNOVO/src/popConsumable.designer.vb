<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popConsumable
    Inherits System.Windows.Forms.Form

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
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtUnitDescription = New DevExpress.XtraEditors.TextEdit()
        Me.cmbConsumableGroupNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtUnitPrice = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkIsOrderingReasonRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsOriginal = New DevExpress.XtraEditors.CheckEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbCurrency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtConsumableNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtConsumableTitle = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.cmbConsumableGroupTitle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtUnitDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConsumableGroupNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOrderingReasonRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOriginal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsumableNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsumableTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConsumableGroupTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxGeneral
        '
        Me.gboxGeneral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxGeneral.AppearanceCaption.Options.UseFont = True
        Me.gboxGeneral.CaptionImage = My.Resources.Resources.Consumables_16
        Me.gboxGeneral.Controls.Add(Me.txtUnitDescription)
        Me.gboxGeneral.Controls.Add(Me.cmbConsumableGroupNumber)
        Me.gboxGeneral.Controls.Add(Me.txtUnitPrice)
        Me.gboxGeneral.Controls.Add(Me.Label4)
        Me.gboxGeneral.Controls.Add(Me.chkIsOrderingReasonRequired)
        Me.gboxGeneral.Controls.Add(Me.chkIsOriginal)
        Me.gboxGeneral.Controls.Add(Me.Label2)
        Me.gboxGeneral.Controls.Add(Me.Label11)
        Me.gboxGeneral.Controls.Add(Me.Label5)
        Me.gboxGeneral.Controls.Add(Me.cmbCurrency)
        Me.gboxGeneral.Controls.Add(Me.Label6)
        Me.gboxGeneral.Controls.Add(Me.cmbUnit)
        Me.gboxGeneral.Controls.Add(Me.txtConsumableNumber)
        Me.gboxGeneral.Controls.Add(Me.Label1)
        Me.gboxGeneral.Controls.Add(Me.txtConsumableTitle)
        Me.gboxGeneral.Controls.Add(Me.Label3)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Controls.Add(Me.cmbConsumableGroupTitle)
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.gboxGeneral.Size = New System.Drawing.Size(685, 336)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "General"
        '
        'txtUnitDescription
        '
        Me.txtUnitDescription.EditValue = ""
        Me.txtUnitDescription.Location = New System.Drawing.Point(277, 78)
        Me.txtUnitDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnitDescription.Name = "txtUnitDescription"
        Me.txtUnitDescription.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUnitDescription.Properties.Appearance.Options.UseFont = True
        Me.txtUnitDescription.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtUnitDescription.Properties.ReadOnly = True
        Me.txtUnitDescription.Size = New System.Drawing.Size(384, 20)
        Me.txtUnitDescription.TabIndex = 53
        Me.txtUnitDescription.TabStop = False
        Me.txtUnitDescription.ToolTip = "Consumable number dependent on consumable group"
        Me.txtUnitDescription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbConsumableGroupNumber
        '
        Me.cmbConsumableGroupNumber.EditValue = ""
        Me.cmbConsumableGroupNumber.Location = New System.Drawing.Point(177, 54)
        Me.cmbConsumableGroupNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbConsumableGroupNumber.Name = "cmbConsumableGroupNumber"
        Me.cmbConsumableGroupNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConsumableGroupNumber.Properties.DropDownRows = 8
        Me.cmbConsumableGroupNumber.Properties.ImmediatePopup = True
        Me.cmbConsumableGroupNumber.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.cmbConsumableGroupNumber.Properties.MaxLength = 255
        Me.cmbConsumableGroupNumber.Properties.Sorted = True
        Me.cmbConsumableGroupNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbConsumableGroupNumber.Size = New System.Drawing.Size(75, 20)
        Me.cmbConsumableGroupNumber.TabIndex = 2
        Me.cmbConsumableGroupNumber.ToolTip = "Consumable group number"
        Me.cmbConsumableGroupNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.EditValue = ""
        Me.txtUnitPrice.Location = New System.Drawing.Point(99, 228)
        Me.txtUnitPrice.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Properties.DisplayFormat.FormatString = "n2"
        Me.txtUnitPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUnitPrice.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtUnitPrice.Properties.Mask.EditMask = "n2"
        Me.txtUnitPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtUnitPrice.Properties.MaxLength = 10
        Me.txtUnitPrice.Size = New System.Drawing.Size(74, 20)
        Me.txtUnitPrice.TabIndex = 5
        Me.txtUnitPrice.ToolTip = "Consumable unit price"
        Me.txtUnitPrice.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(75, 57)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Consumable group:"
        '
        'chkIsOrderingReasonRequired
        '
        Me.chkIsOrderingReasonRequired.Location = New System.Drawing.Point(14, 309)
        Me.chkIsOrderingReasonRequired.Name = "chkIsOrderingReasonRequired"
        Me.chkIsOrderingReasonRequired.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsOrderingReasonRequired.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderingReasonRequired.Properties.Caption = "Is ordering reason required"
        Me.chkIsOrderingReasonRequired.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderingReasonRequired.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.chkIsOrderingReasonRequired.Size = New System.Drawing.Size(159, 19)
        Me.chkIsOrderingReasonRequired.TabIndex = 9
        Me.chkIsOrderingReasonRequired.ToolTip = "Is ordering reason required for consumable"
        Me.chkIsOrderingReasonRequired.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkIsOriginal
        '
        Me.chkIsOriginal.Location = New System.Drawing.Point(23, 284)
        Me.chkIsOriginal.Name = "chkIsOriginal"
        Me.chkIsOriginal.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsOriginal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOriginal.Properties.Caption = "Is original consumable"
        Me.chkIsOriginal.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOriginal.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.chkIsOriginal.Size = New System.Drawing.Size(150, 19)
        Me.chkIsOriginal.TabIndex = 8
        Me.chkIsOriginal.ToolTip = "Consumable predefined for all vessels"
        Me.chkIsOriginal.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 231)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Unit price:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(121, 105)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Remarks:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 255)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Unit currency:"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Location = New System.Drawing.Point(99, 252)
        Me.cmbCurrency.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCurrency.Properties.DropDownRows = 10
        Me.cmbCurrency.Properties.Items.AddRange(New Object() {"", "USD", "PLN", "EUR", "GBP", "SEK", "DKK", "NOK", "CHF"})
        Me.cmbCurrency.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.cmbCurrency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCurrency.Size = New System.Drawing.Size(74, 20)
        Me.cmbCurrency.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 81)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Unit:"
        '
        'cmbUnit
        '
        Me.cmbUnit.Location = New System.Drawing.Point(177, 78)
        Me.cmbUnit.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUnit.Properties.DropDownRows = 10
        Me.cmbUnit.Properties.Items.AddRange(New Object() {"-", "Checking", "Inspection", "Overhaul", "Renewal", "Training", "Survey"})
        Me.cmbUnit.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.cmbUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUnit.Size = New System.Drawing.Size(96, 20)
        Me.cmbUnit.TabIndex = 4
        '
        'txtConsumableNumber
        '
        Me.txtConsumableNumber.EditValue = ""
        Me.txtConsumableNumber.Location = New System.Drawing.Point(81, 30)
        Me.txtConsumableNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtConsumableNumber.Name = "txtConsumableNumber"
        Me.txtConsumableNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtConsumableNumber.Properties.Appearance.Options.UseFont = True
        Me.txtConsumableNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtConsumableNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtConsumableNumber.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtConsumableNumber.Properties.MaxLength = 5
        Me.txtConsumableNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtConsumableNumber.TabIndex = 0
        Me.txtConsumableNumber.TabStop = False
        Me.txtConsumableNumber.ToolTip = "Consumable number dependent on consumable group"
        Me.txtConsumableNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Number:"
        '
        'txtConsumableTitle
        '
        Me.txtConsumableTitle.EditValue = ""
        Me.txtConsumableTitle.Location = New System.Drawing.Point(177, 30)
        Me.txtConsumableTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtConsumableTitle.Name = "txtConsumableTitle"
        Me.txtConsumableTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtConsumableTitle.Properties.MaxLength = 255
        Me.txtConsumableTitle.Properties.NullValuePrompt = "Input consumable title"
        Me.txtConsumableTitle.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtConsumableTitle.Size = New System.Drawing.Size(484, 20)
        Me.txtConsumableTitle.TabIndex = 1
        Me.txtConsumableTitle.ToolTip = "Consumable title"
        Me.txtConsumableTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(143, 33)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Title:"
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(177, 102)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.txtRemarks.Properties.MaxLength = 30000
        Me.txtRemarks.Size = New System.Drawing.Size(484, 230)
        Me.txtRemarks.TabIndex = 7
        Me.txtRemarks.ToolTip = "Consumable remarks"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbConsumableGroupTitle
        '
        Me.cmbConsumableGroupTitle.EditValue = ""
        Me.cmbConsumableGroupTitle.Location = New System.Drawing.Point(256, 54)
        Me.cmbConsumableGroupTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbConsumableGroupTitle.Name = "cmbConsumableGroupTitle"
        Me.cmbConsumableGroupTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbConsumableGroupTitle.Properties.DropDownRows = 8
        Me.cmbConsumableGroupTitle.Properties.ImmediatePopup = True
        Me.cmbConsumableGroupTitle.Properties.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.cmbConsumableGroupTitle.Properties.MaxLength = 255
        Me.cmbConsumableGroupTitle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbConsumableGroupTitle.Size = New System.Drawing.Size(405, 20)
        Me.cmbConsumableGroupTitle.TabIndex = 3
        Me.cmbConsumableGroupTitle.ToolTip = "Consumable group title"
        Me.cmbConsumableGroupTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'popConsumable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 342)
        Me.Controls.Add(Me.gboxGeneral)
        Me.Name = "popConsumable"
        Me.Opacity = 0.9R
        Me.Text = "popConsumable"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtUnitDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConsumableGroupNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOrderingReasonRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOriginal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsumableNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsumableTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConsumableGroupTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtUnitDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbConsumableGroupNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtUnitPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents chkIsOrderingReasonRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsOriginal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbCurrency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbUnit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtConsumableNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents txtConsumableTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbConsumableGroupTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents provErrEntry As ErrorProvider
End Class
