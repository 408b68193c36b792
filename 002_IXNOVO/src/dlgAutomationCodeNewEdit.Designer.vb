<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAutomationCodeNewEdit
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
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.txtAutomationCode = New DevExpress.XtraEditors.TextEdit()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutomationCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'cbtOK
        Me.cbtOK.Location = New System.Drawing.Point(415, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        'cbtCancel
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(507, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        'gboxGeneral
        Me.gboxGeneral.CaptionImageOptions.Image = My.Resources.Resources.ISO_16
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Controls.Add(Me.txtAutomationCode)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(600, 237)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        'LabelControl2
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(5, 70)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(75, 16)
        Me.LabelControl2.TabIndex = 59
        Me.LabelControl2.Text = "Description:"
        'LabelControl1
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(5, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(75, 16)
        Me.LabelControl1.TabIndex = 58
        Me.LabelControl1.Text = "Code:"
        'txtRemarks
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(85, 68)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.MaxLength = 200
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(507, 163)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtRemarks, OptionsSpelling1)
        Me.txtRemarks.TabIndex = 1
        Me.txtRemarks.ToolTip = "Automation code description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        'txtAutomationCode
        Me.txtAutomationCode.EditValue = ""
        Me.txtAutomationCode.Location = New System.Drawing.Point(85, 38)
        Me.txtAutomationCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAutomationCode.Name = "txtAutomationCode"
        Me.txtAutomationCode.Properties.Mask.ShowPlaceHolders = False
        Me.txtAutomationCode.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtAutomationCode.Properties.MaxLength = 10
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtAutomationCode, True)
        Me.txtAutomationCode.Size = New System.Drawing.Size(148, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtAutomationCode, OptionsSpelling2)
        Me.txtAutomationCode.TabIndex = 0
        Me.txtAutomationCode.ToolTip = "Automation code title"
        Me.txtAutomationCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        'panHeader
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
        Me.panHeader.Size = New System.Drawing.Size(602, 56)
        Me.panHeader.TabIndex = 12
        'panCaptions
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
        Me.panCaptions.Size = New System.Drawing.Size(516, 56)
        Me.panCaptions.TabIndex = 7
        'lblSubheader
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(510, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "   "
        'lblHeader
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(508, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage automation codes"
        'picHeader
        Me.picHeader.Image = My.Resources.Resources.ISO_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 4)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        'btnHelp
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(570, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        'SpellCheckerPOL
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        'tabpanBase
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 198.8002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(608, 355)
        Me.tabpanBase.TabIndex = 13
        'StackPanel1
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 308)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(602, 44)
        Me.StackPanel1.TabIndex = 1
        'provErrEntry
        Me.provErrEntry.ContainerControl = Me
        'dlgAutomationCodeNewEdit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 355)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAutomationCodeNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgAutomationCodeNewEdit"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutomationCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAutomationCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
