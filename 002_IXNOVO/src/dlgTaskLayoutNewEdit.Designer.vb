<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTaskLayoutNewEdit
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
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxTaskLayout = New DevExpress.XtraEditors.GroupControl()
        Me.chkPrivateTask = New DevExpress.XtraEditors.CheckEdit()
        Me.txtNumberOfNotifications = New DevExpress.XtraEditors.TextEdit()
        Me.cmbTaskGroupName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkConfirmationRequired = New DevExpress.XtraEditors.CheckEdit()
        Me.txtNumberOfReceivers = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskLayoutNumber = New DevExpress.XtraEditors.LabelControl()
        Me.txtTaskLayoutName = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaskLayoutDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTaskLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTaskLayout.SuspendLayout()
        CType(Me.chkPrivateTask.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumberOfNotifications.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskGroupName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConfirmationRequired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumberOfReceivers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskLayoutName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskLayoutDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(689, 56)
        Me.panHeader.TabIndex = 6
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
        Me.panCaptions.Size = New System.Drawing.Size(596, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(588, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(588, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage task layout"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.WorkflowSetup_32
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
        Me.btnHelp.Location = New System.Drawing.Point(652, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxTaskLayout
        '
        Me.TablePanel1.SetColumn(Me.gboxTaskLayout, 0)
        Me.gboxTaskLayout.Controls.Add(Me.chkPrivateTask)
        Me.gboxTaskLayout.Controls.Add(Me.txtNumberOfNotifications)
        Me.gboxTaskLayout.Controls.Add(Me.cmbTaskGroupName)
        Me.gboxTaskLayout.Controls.Add(Me.chkConfirmationRequired)
        Me.gboxTaskLayout.Controls.Add(Me.txtNumberOfReceivers)
        Me.gboxTaskLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTaskLayout.Location = New System.Drawing.Point(4, 309)
        Me.gboxTaskLayout.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxTaskLayout.Name = "gboxTaskLayout"
        Me.TablePanel1.SetRow(Me.gboxTaskLayout, 1)
        Me.gboxTaskLayout.Size = New System.Drawing.Size(687, 171)
        Me.gboxTaskLayout.TabIndex = 2
        Me.gboxTaskLayout.Text = "Task layout details"
        '
        'chkPrivateTask
        '
        Me.chkPrivateTask.Location = New System.Drawing.Point(286, 86)
        Me.chkPrivateTask.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPrivateTask.Name = "chkPrivateTask"
        Me.chkPrivateTask.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPrivateTask.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkPrivateTask.Properties.Caption = "Private task"
        Me.chkPrivateTask.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkPrivateTask.Size = New System.Drawing.Size(164, 24)
        Me.chkPrivateTask.TabIndex = 3
        Me.chkPrivateTask.ToolTip = "Private task - task directed to persons in the same company department: Ship, Offi" &
    "ce)"
        '
        'txtNumberOfNotifications
        '
        Me.txtNumberOfNotifications.Location = New System.Drawing.Point(3, 125)
        Me.txtNumberOfNotifications.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumberOfNotifications.Name = "txtNumberOfNotifications"
        Me.txtNumberOfNotifications.Properties.AdvancedModeOptions.Label = "Number of persons/positions for notification"
        Me.txtNumberOfNotifications.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumberOfNotifications.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNumberOfNotifications.Properties.MaxLength = 1
        Me.txtNumberOfNotifications.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtNumberOfNotifications, True)
        Me.txtNumberOfNotifications.Size = New System.Drawing.Size(275, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtNumberOfNotifications, OptionsSpelling1)
        Me.txtNumberOfNotifications.TabIndex = 2
        '
        'cmbTaskGroupName
        '
        Me.cmbTaskGroupName.Location = New System.Drawing.Point(3, 32)
        Me.cmbTaskGroupName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTaskGroupName.Name = "cmbTaskGroupName"
        Me.cmbTaskGroupName.Properties.AdvancedModeOptions.Label = "Task group title"
        Me.cmbTaskGroupName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskGroupName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbTaskGroupName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTaskGroupName.Size = New System.Drawing.Size(678, 40)
        Me.cmbTaskGroupName.TabIndex = 0
        '
        'chkConfirmationRequired
        '
        Me.chkConfirmationRequired.Location = New System.Drawing.Point(286, 133)
        Me.chkConfirmationRequired.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfirmationRequired.Name = "chkConfirmationRequired"
        Me.chkConfirmationRequired.Properties.Appearance.Options.UseTextOptions = True
        Me.chkConfirmationRequired.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConfirmationRequired.Properties.Caption = "Confirmation required"
        Me.chkConfirmationRequired.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkConfirmationRequired.Size = New System.Drawing.Size(164, 24)
        Me.chkConfirmationRequired.TabIndex = 4
        '
        'txtNumberOfReceivers
        '
        Me.txtNumberOfReceivers.EditValue = ""
        Me.txtNumberOfReceivers.Location = New System.Drawing.Point(3, 78)
        Me.txtNumberOfReceivers.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumberOfReceivers.Name = "txtNumberOfReceivers"
        Me.txtNumberOfReceivers.Properties.AdvancedModeOptions.Label = "Number of persons/positions for realization"
        Me.txtNumberOfReceivers.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumberOfReceivers.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNumberOfReceivers.Properties.MaxLength = 1
        Me.txtNumberOfReceivers.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtNumberOfReceivers, True)
        Me.txtNumberOfReceivers.Size = New System.Drawing.Size(275, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtNumberOfReceivers, OptionsSpelling2)
        Me.txtNumberOfReceivers.TabIndex = 1
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(505, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(599, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(11, 8)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(130, 16)
        Me.LabelControl1.TabIndex = 25
        Me.LabelControl1.Text = "Task layout number"
        '
        'lblTaskLayoutNumber
        '
        Me.lblTaskLayoutNumber.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskLayoutNumber.Appearance.Options.UseBackColor = True
        Me.lblTaskLayoutNumber.Appearance.Options.UseTextOptions = True
        Me.lblTaskLayoutNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblTaskLayoutNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTaskLayoutNumber.Location = New System.Drawing.Point(142, 8)
        Me.lblTaskLayoutNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTaskLayoutNumber.Name = "lblTaskLayoutNumber"
        Me.lblTaskLayoutNumber.Size = New System.Drawing.Size(541, 16)
        Me.lblTaskLayoutNumber.TabIndex = 26
        Me.lblTaskLayoutNumber.Text = "0000"
        '
        'txtTaskLayoutName
        '
        Me.txtTaskLayoutName.Location = New System.Drawing.Point(4, 33)
        Me.txtTaskLayoutName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaskLayoutName.Name = "txtTaskLayoutName"
        Me.txtTaskLayoutName.Properties.AdvancedModeOptions.Label = "Task layout title"
        Me.txtTaskLayoutName.Properties.MaxLength = 200
        Me.txtTaskLayoutName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTaskLayoutName, True)
        Me.txtTaskLayoutName.Size = New System.Drawing.Size(678, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskLayoutName, OptionsSpelling3)
        Me.txtTaskLayoutName.TabIndex = 0
        '
        'txtTaskLayoutDescription
        '
        Me.txtTaskLayoutDescription.EditValue = ""
        Me.txtTaskLayoutDescription.Location = New System.Drawing.Point(4, 81)
        Me.txtTaskLayoutDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTaskLayoutDescription.Name = "txtTaskLayoutDescription"
        Me.txtTaskLayoutDescription.Properties.AdvancedModeOptions.Label = "Task layout description"
        Me.txtTaskLayoutDescription.Properties.MaxLength = 8000
        Me.txtTaskLayoutDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTaskLayoutDescription, True)
        Me.txtTaskLayoutDescription.Size = New System.Drawing.Size(676, 213)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskLayoutDescription, OptionsSpelling4)
        Me.txtTaskLayoutDescription.TabIndex = 1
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
        Me.tabpanBase.Size = New System.Drawing.Size(695, 594)
        Me.tabpanBase.TabIndex = 29
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Controls.Add(Me.gboxTaskLayout)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 305.1993!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(695, 484)
        Me.TablePanel1.TabIndex = 7
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.lblTaskLayoutNumber)
        Me.PanelControl1.Controls.Add(Me.txtTaskLayoutName)
        Me.PanelControl1.Controls.Add(Me.txtTaskLayoutDescription)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 0)
        Me.PanelControl1.Size = New System.Drawing.Size(689, 299)
        Me.PanelControl1.TabIndex = 0
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 544)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(695, 50)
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
        'dlgTaskLayoutNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 594)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTaskLayoutNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage task layout"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTaskLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTaskLayout.ResumeLayout(False)
        CType(Me.chkPrivateTask.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumberOfNotifications.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskGroupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConfirmationRequired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumberOfReceivers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskLayoutName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskLayoutDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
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
    Friend WithEvents gboxTaskLayout As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbTaskGroupName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTaskLayoutNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTaskLayoutName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNumberOfNotifications As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNumberOfReceivers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTaskLayoutDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents chkConfirmationRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents chkPrivateTask As DevExpress.XtraEditors.CheckEdit
End Class
