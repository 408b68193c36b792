<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgTranslator
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTranslator))
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.cmbTranslationTextLocation = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkEncloseSeparatorLine = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEncloseLanguageAbbreviation = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbTranslationDirection = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTranslate = New DevExpress.XtraEditors.SimpleButton()
        Me.chkSaveAsDefault = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.cmbTranslationTextLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseSeparatorLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseLanguageAbbreviation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTranslationDirection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(459, 243)
        Me.tabpanBase.TabIndex = 2
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.cmbTranslationTextLocation)
        Me.gboxX.Controls.Add(Me.chkEncloseSeparatorLine)
        Me.gboxX.Controls.Add(Me.chkEncloseLanguageAbbreviation)
        Me.gboxX.Controls.Add(Me.cmbTranslationDirection)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(453, 197)
        Me.gboxX.TabIndex = 4
        Me.gboxX.Text = "Translation settings"
        '
        'cmbTranslationTextLocation
        '
        Me.cmbTranslationTextLocation.EditValue = "Replace"
        Me.cmbTranslationTextLocation.Location = New System.Drawing.Point(10, 80)
        Me.cmbTranslationTextLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTranslationTextLocation.Name = "cmbTranslationTextLocation"
        Me.cmbTranslationTextLocation.Properties.AdvancedModeOptions.Label = "Translation text"
        Me.cmbTranslationTextLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTranslationTextLocation.Properties.Items.AddRange(New Object() {"Append before text", "Append after text", "Replace"})
        Me.cmbTranslationTextLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTranslationTextLocation.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTranslationTextLocation.Size = New System.Drawing.Size(201, 40)
        Me.cmbTranslationTextLocation.TabIndex = 18
        '
        'chkEncloseSeparatorLine
        '
        Me.chkEncloseSeparatorLine.Location = New System.Drawing.Point(10, 128)
        Me.chkEncloseSeparatorLine.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseSeparatorLine.Name = "chkEncloseSeparatorLine"
        Me.chkEncloseSeparatorLine.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseSeparatorLine.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkEncloseSeparatorLine.Properties.Caption = "Enclose separator line before translation"
        Me.chkEncloseSeparatorLine.Size = New System.Drawing.Size(329, 24)
        Me.chkEncloseSeparatorLine.TabIndex = 17
        '
        'chkEncloseLanguageAbbreviation
        '
        Me.chkEncloseLanguageAbbreviation.Location = New System.Drawing.Point(10, 160)
        Me.chkEncloseLanguageAbbreviation.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseLanguageAbbreviation.Name = "chkEncloseLanguageAbbreviation"
        Me.chkEncloseLanguageAbbreviation.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseLanguageAbbreviation.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkEncloseLanguageAbbreviation.Properties.Caption = "Enclose language abbreviation before translation"
        Me.chkEncloseLanguageAbbreviation.Size = New System.Drawing.Size(329, 24)
        Me.chkEncloseLanguageAbbreviation.TabIndex = 16
        '
        'cmbTranslationDirection
        '
        Me.cmbTranslationDirection.EditValue = "Polish > English"
        Me.cmbTranslationDirection.Location = New System.Drawing.Point(10, 32)
        Me.cmbTranslationDirection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTranslationDirection.Name = "cmbTranslationDirection"
        Me.cmbTranslationDirection.Properties.AdvancedModeOptions.Label = "Translation direction"
        Me.cmbTranslationDirection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTranslationDirection.Properties.Items.AddRange(New Object() {"Polish > English", "English > Polish"})
        Me.cmbTranslationDirection.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTranslationDirection.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTranslationDirection.Size = New System.Drawing.Size(201, 40)
        Me.cmbTranslationDirection.TabIndex = 15
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtTranslate)
        Me.StackPanel2.Controls.Add(Me.chkSaveAsDefault)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 206)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(453, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(364, 3)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 4
        Me.cbtCancel.Text = "Close"
        '
        'cbtTranslate
        '
        Me.cbtTranslate.Location = New System.Drawing.Point(272, 3)
        Me.cbtTranslate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtTranslate.Name = "cbtTranslate"
        Me.cbtTranslate.Size = New System.Drawing.Size(86, 27)
        Me.cbtTranslate.TabIndex = 16
        Me.cbtTranslate.Text = "Translate"
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(10, 5)
        Me.chkSaveAsDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSaveAsDefault.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkSaveAsDefault.Properties.Caption = "Save as default"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(255, 24)
        Me.chkSaveAsDefault.TabIndex = 18
        '
        'dlgTranslator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 243)
        Me.Controls.Add(Me.tabpanBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("dlgTranslator.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dlgTranslator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Translator"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.cmbTranslationTextLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseSeparatorLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseLanguageAbbreviation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTranslationDirection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbTranslationDirection As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTranslationTextLocation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkEncloseSeparatorLine As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEncloseLanguageAbbreviation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtTranslate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSaveAsDefault As DevExpress.XtraEditors.CheckEdit
End Class
