<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDRStoppageNewEdit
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
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cmbStoppageType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxStoppageTime = New DevExpress.XtraEditors.GroupControl()
        Me.txtHourTo = New DevExpress.XtraEditors.TextEdit()
        Me.txtHourFrom = New DevExpress.XtraEditors.TextEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.txtStoppageDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStoppageType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxStoppageTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxStoppageTime.SuspendLayout()
        CType(Me.txtHourTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHourFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStoppageDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(472, 56)
        Me.panHeader.TabIndex = 6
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
        Me.panCaptions.Location = New System.Drawing.Point(52, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(379, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(371, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(371, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage stoppage"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Stoper_32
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
        Me.btnHelp.Location = New System.Drawing.Point(435, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cmbStoppageType
        '
        Me.cmbStoppageType.Location = New System.Drawing.Point(14, 10)
        Me.cmbStoppageType.Margin = New System.Windows.Forms.Padding(14, 4, 4, 4)
        Me.cmbStoppageType.Name = "cmbStoppageType"
        Me.cmbStoppageType.Properties.AdvancedModeOptions.Label = "Stoppage type"
        Me.cmbStoppageType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStoppageType.Properties.Items.AddRange(New Object() {"Weather", "Cargo not available", "Other"})
        Me.cmbStoppageType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbStoppageType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbStoppageType.Size = New System.Drawing.Size(230, 40)
        Me.cmbStoppageType.TabIndex = 0
        '
        'gboxStoppageTime
        '
        Me.TablePanel2.SetColumn(Me.gboxStoppageTime, 0)
        Me.gboxStoppageTime.Controls.Add(Me.txtHourTo)
        Me.gboxStoppageTime.Controls.Add(Me.txtHourFrom)
        Me.gboxStoppageTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxStoppageTime.Location = New System.Drawing.Point(4, 64)
        Me.gboxStoppageTime.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxStoppageTime.Name = "gboxStoppageTime"
        Me.TablePanel2.SetRow(Me.gboxStoppageTime, 1)
        Me.gboxStoppageTime.Size = New System.Drawing.Size(470, 78)
        Me.gboxStoppageTime.TabIndex = 1
        Me.gboxStoppageTime.Text = "Stoppage time"
        '
        'txtHourTo
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtHourTo, False)
        Me.txtHourTo.EditValue = "<Null>"
        Me.txtHourTo.Location = New System.Drawing.Point(129, 31)
        Me.txtHourTo.Name = "txtHourTo"
        Me.txtHourTo.Properties.AdvancedModeOptions.Label = "Hour to (LT)"
        Me.txtHourTo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHourTo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHourTo.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtHourTo.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtHourTo.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtHourTo.Properties.MaskSettings.Set("ignoreMaskBlank", False)
        Me.txtHourTo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtHourTo, False)
        Me.txtHourTo.Size = New System.Drawing.Size(111, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtHourTo, OptionsSpelling3)
        Me.txtHourTo.TabIndex = 1
        '
        'txtHourFrom
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtHourFrom, False)
        Me.txtHourFrom.EditValue = "<Null>"
        Me.txtHourFrom.Location = New System.Drawing.Point(8, 31)
        Me.txtHourFrom.Name = "txtHourFrom"
        Me.txtHourFrom.Properties.AdvancedModeOptions.Label = "Hour from (LT)"
        Me.txtHourFrom.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHourFrom.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHourFrom.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtHourFrom.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtHourFrom.Properties.MaskSettings.Set("mask", "90:00")
        Me.txtHourFrom.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtHourFrom, False)
        Me.txtHourFrom.Size = New System.Drawing.Size(117, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtHourFrom, OptionsSpelling1)
        Me.txtHourFrom.TabIndex = 0
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(288, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(382, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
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
        'txtStoppageDescription
        '
        Me.TablePanel2.SetColumn(Me.txtStoppageDescription, 0)
        Me.txtStoppageDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStoppageDescription.EditValue = ""
        Me.txtStoppageDescription.Location = New System.Drawing.Point(12, 148)
        Me.txtStoppageDescription.Margin = New System.Windows.Forms.Padding(12, 2, 3, 2)
        Me.txtStoppageDescription.Name = "txtStoppageDescription"
        Me.txtStoppageDescription.Properties.AdvancedModeOptions.Label = "Stoppage description"
        Me.txtStoppageDescription.Properties.MaxLength = 8000
        Me.txtStoppageDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TablePanel2.SetRow(Me.txtStoppageDescription, 2)
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtStoppageDescription, True)
        Me.txtStoppageDescription.Size = New System.Drawing.Size(463, 174)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtStoppageDescription, OptionsSpelling2)
        Me.txtStoppageDescription.TabIndex = 0
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(478, 434)
        Me.tabpanBase.TabIndex = 29
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(0, 384)
        Me.StackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel2, 2)
        Me.StackPanel2.Size = New System.Drawing.Size(478, 50)
        Me.StackPanel2.TabIndex = 8
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.txtStoppageDescription)
        Me.TablePanel2.Controls.Add(Me.StackPanel1)
        Me.TablePanel2.Controls.Add(Me.gboxStoppageTime)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.39997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 85.5999!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(478, 324)
        Me.TablePanel2.TabIndex = 7
        '
        'StackPanel1
        '
        Me.TablePanel2.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cmbStoppageType)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.TablePanel2.SetRow(Me.StackPanel1, 0)
        Me.StackPanel1.Size = New System.Drawing.Size(478, 60)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgDRStoppageNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cbtCancel
        Me.ClientSize = New System.Drawing.Size(478, 434)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDRStoppageNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage stoppage"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStoppageType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxStoppageTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxStoppageTime.ResumeLayout(False)
        CType(Me.txtHourTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHourFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStoppageDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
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
    Friend WithEvents cmbStoppageType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gboxStoppageTime As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents txtHourTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHourFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStoppageDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
