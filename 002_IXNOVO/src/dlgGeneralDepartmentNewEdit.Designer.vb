<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgGeneralDepartmentNewEdit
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
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.cmbCompanyDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtGeneralDepartmentLetter = New DevExpress.XtraEditors.TextEdit()
        Me.txtGeneralDepartmentTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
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
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGeneralDepartmentLetter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGeneralDepartmentTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.Size = New System.Drawing.Size(469, 56)
        Me.panHeader.TabIndex = 3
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
        Me.panCaptions.Size = New System.Drawing.Size(383, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.AutoSize = True
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(377, 28)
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
        Me.lblHeader.Size = New System.Drawing.Size(375, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage general department"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.GeneralDep_32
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
        Me.btnHelp.Location = New System.Drawing.Point(437, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.cmbCompanyDepartment)
        Me.gboxGeneral.Controls.Add(Me.txtGeneralDepartmentLetter)
        Me.gboxGeneral.Controls.Add(Me.txtGeneralDepartmentTitle)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(467, 269)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        '
        'cmbCompanyDepartment
        '
        Me.cmbCompanyDepartment.Location = New System.Drawing.Point(99, 74)
        Me.cmbCompanyDepartment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCompanyDepartment.Name = "cmbCompanyDepartment"
        Me.cmbCompanyDepartment.Properties.AdvancedModeOptions.Label = "Company department"
        Me.cmbCompanyDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbCompanyDepartment.Properties.Items.AddRange(New Object() {"Office", "Ship"})
        Me.cmbCompanyDepartment.Properties.Sorted = True
        Me.cmbCompanyDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCompanyDepartment.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbCompanyDepartment.Size = New System.Drawing.Size(364, 40)
        Me.cmbCompanyDepartment.TabIndex = 2
        '
        'txtGeneralDepartmentLetter
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtGeneralDepartmentLetter, False)
        Me.txtGeneralDepartmentLetter.EditValue = ""
        Me.txtGeneralDepartmentLetter.Location = New System.Drawing.Point(7, 74)
        Me.txtGeneralDepartmentLetter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtGeneralDepartmentLetter.Name = "txtGeneralDepartmentLetter"
        Me.txtGeneralDepartmentLetter.Properties.AdvancedModeOptions.Label = "Letter"
        Me.txtGeneralDepartmentLetter.Properties.Appearance.Options.UseTextOptions = True
        Me.txtGeneralDepartmentLetter.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtGeneralDepartmentLetter.Properties.MaxLength = 1
        Me.txtGeneralDepartmentLetter.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtGeneralDepartmentLetter, True)
        Me.txtGeneralDepartmentLetter.Size = New System.Drawing.Size(85, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtGeneralDepartmentLetter, OptionsSpelling1)
        Me.txtGeneralDepartmentLetter.TabIndex = 1
        Me.txtGeneralDepartmentLetter.ToolTip = "General department letter"
        Me.txtGeneralDepartmentLetter.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtGeneralDepartmentTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtGeneralDepartmentTitle, False)
        Me.txtGeneralDepartmentTitle.EditValue = ""
        Me.txtGeneralDepartmentTitle.Location = New System.Drawing.Point(7, 30)
        Me.txtGeneralDepartmentTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtGeneralDepartmentTitle.Name = "txtGeneralDepartmentTitle"
        Me.txtGeneralDepartmentTitle.Properties.AdvancedModeOptions.Label = "Title"
        Me.txtGeneralDepartmentTitle.Properties.MaxLength = 50
        Me.txtGeneralDepartmentTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtGeneralDepartmentTitle, True)
        Me.txtGeneralDepartmentTitle.Size = New System.Drawing.Size(456, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtGeneralDepartmentTitle, OptionsSpelling2)
        Me.txtGeneralDepartmentTitle.TabIndex = 0
        Me.txtGeneralDepartmentTitle.ToolTip = "General department title"
        Me.txtGeneralDepartmentTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(7, 118)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.AdvancedModeOptions.Label = "Description"
        Me.txtRemarks.Properties.MaxLength = 255
        Me.txtRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(456, 146)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtRemarks, OptionsSpelling3)
        Me.txtRemarks.TabIndex = 3
        Me.txtRemarks.ToolTip = "General department description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(288, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(380, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Me
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(475, 387)
        Me.tabpanBase.TabIndex = 4
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 337)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(475, 50)
        Me.StackPanel1.TabIndex = 4
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgGeneralDepartmentNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 387)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgGeneralDepartmentNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgGeneralDepartmentsNewEdit"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        Me.panCaptions.PerformLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGeneralDepartmentLetter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGeneralDepartmentTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtGeneralDepartmentLetter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGeneralDepartmentTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents cmbCompanyDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
