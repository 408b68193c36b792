<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTrendNewEdit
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
        Dim OptionsSpelling9 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling10 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling11 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling12 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.cmbTrendSource = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.panGeneral = New DevExpress.XtraEditors.PanelControl()
        Me.cmbUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtTrendPointCell = New DevExpress.XtraEditors.TextEdit()
        Me.txtTrendPointPage = New DevExpress.XtraEditors.TextEdit()
        Me.txtTrendTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbTrendSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGeneral.SuspendLayout()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrendPointCell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrendPointPage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrendTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.Size = New System.Drawing.Size(522, 56)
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
        Me.panCaptions.Size = New System.Drawing.Size(436, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(430, 28)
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
        Me.lblHeader.Size = New System.Drawing.Size(428, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage trend"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Trends_32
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
        Me.btnHelp.Location = New System.Drawing.Point(490, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(341, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(433, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxGeneral
        '
        Me.gboxGeneral.CaptionImageOptions.Image = My.Resources.Resources.Trends_16
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.cmbTrendSource)
        Me.gboxGeneral.Controls.Add(Me.panGeneral)
        Me.gboxGeneral.Controls.Add(Me.txtTrendTitle)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(520, 432)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        '
        'cmbTrendSource
        '
        Me.cmbTrendSource.EditValue = "External (Advanced Report excel file)"
        Me.cmbTrendSource.Location = New System.Drawing.Point(5, 242)
        Me.cmbTrendSource.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbTrendSource.Name = "cmbTrendSource"
        Me.cmbTrendSource.Properties.AdvancedModeOptions.Label = "Source"
        Me.cmbTrendSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTrendSource.Properties.DropDownRows = 8
        Me.cmbTrendSource.Properties.ImmediatePopup = True
        Me.cmbTrendSource.Properties.Items.AddRange(New Object() {"External (Advanced Report excel file)", "Internal (Built-in Advanced Report)", "Internal (Job report value)"})
        Me.cmbTrendSource.Properties.MaxLength = 255
        Me.cmbTrendSource.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTrendSource.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTrendSource.Size = New System.Drawing.Size(511, 40)
        Me.cmbTrendSource.TabIndex = 2
        Me.cmbTrendSource.ToolTip = "Trend point source"
        Me.cmbTrendSource.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'panGeneral
        '
        Me.panGeneral.Controls.Add(Me.cmbUnit)
        Me.panGeneral.Controls.Add(Me.txtTrendPointCell)
        Me.panGeneral.Controls.Add(Me.txtTrendPointPage)
        Me.panGeneral.Location = New System.Drawing.Point(5, 288)
        Me.panGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.panGeneral.Name = "panGeneral"
        Me.panGeneral.Size = New System.Drawing.Size(511, 140)
        Me.panGeneral.TabIndex = 3
        '
        'cmbUnit
        '
        Me.cmbUnit.Location = New System.Drawing.Point(7, 94)
        Me.cmbUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.cmbUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUnit.Properties.Items.AddRange(New Object() {"", "-", "%", "Angle deg", "C deg", "V", "A", "MOhm", "kW", "Bar", "kPa", "MPa", "Hz", "m", "cm", "rpm", "m3/h", "g/cm3", "cST", "Position", "Sec"})
        Me.cmbUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbUnit.Size = New System.Drawing.Size(162, 40)
        Me.cmbUnit.TabIndex = 2
        '
        'txtTrendPointCell
        '
        Me.txtTrendPointCell.EditValue = ""
        Me.txtTrendPointCell.Location = New System.Drawing.Point(7, 48)
        Me.txtTrendPointCell.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTrendPointCell.Name = "txtTrendPointCell"
        Me.txtTrendPointCell.Properties.AdvancedModeOptions.Label = "Trend point address"
        Me.txtTrendPointCell.Properties.MaxLength = 50
        Me.txtTrendPointCell.Properties.NullValuePrompt = "Input trend point address"
        Me.txtTrendPointCell.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTrendPointCell, True)
        Me.txtTrendPointCell.Size = New System.Drawing.Size(374, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTrendPointCell, OptionsSpelling9)
        Me.txtTrendPointCell.TabIndex = 1
        Me.txtTrendPointCell.ToolTip = "Excel trend point cell address"
        Me.txtTrendPointCell.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtTrendPointPage
        '
        Me.txtTrendPointPage.EditValue = ""
        Me.txtTrendPointPage.Location = New System.Drawing.Point(7, 4)
        Me.txtTrendPointPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTrendPointPage.Name = "txtTrendPointPage"
        Me.txtTrendPointPage.Properties.AdvancedModeOptions.Label = "Trend point page"
        Me.txtTrendPointPage.Properties.MaxLength = 50
        Me.txtTrendPointPage.Properties.NullValuePrompt = "Input trend point page name"
        Me.txtTrendPointPage.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTrendPointPage, True)
        Me.txtTrendPointPage.Size = New System.Drawing.Size(374, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTrendPointPage, OptionsSpelling10)
        Me.txtTrendPointPage.TabIndex = 0
        Me.txtTrendPointPage.ToolTip = "Excel trend point page name"
        Me.txtTrendPointPage.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtTrendTitle
        '
        Me.txtTrendTitle.EditValue = ""
        Me.txtTrendTitle.Location = New System.Drawing.Point(5, 30)
        Me.txtTrendTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTrendTitle.Name = "txtTrendTitle"
        Me.txtTrendTitle.Properties.AdvancedModeOptions.Label = "Title"
        Me.txtTrendTitle.Properties.MaxLength = 200
        Me.txtTrendTitle.Properties.NullValuePrompt = "Input trend title"
        Me.txtTrendTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTrendTitle, True)
        Me.txtTrendTitle.Size = New System.Drawing.Size(511, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTrendTitle, OptionsSpelling11)
        Me.txtTrendTitle.TabIndex = 0
        Me.txtTrendTitle.ToolTip = "Trend point title"
        Me.txtTrendTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(5, 74)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.AdvancedModeOptions.Label = "Description"
        Me.txtRemarks.Properties.MaxLength = 255
        Me.txtRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(511, 164)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtRemarks, OptionsSpelling12)
        Me.txtRemarks.TabIndex = 1
        Me.txtRemarks.ToolTip = "Trend point description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(528, 550)
        Me.tabpanBase.TabIndex = 11
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 500)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(528, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgTrendNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 550)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTrendNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgTrendNewEdit"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbTrendSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGeneral.ResumeLayout(False)
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrendPointCell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrendPointPage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrendTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtTrendTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbTrendSource As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents panGeneral As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents txtTrendPointPage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTrendPointCell As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbUnit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
