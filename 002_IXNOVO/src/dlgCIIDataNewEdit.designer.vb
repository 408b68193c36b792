<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCIIDataNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.txtGTDWT = New DevExpress.XtraEditors.TextEdit()
        Me.txtVectorD4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVectorD3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVectorD2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVectorD1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTargetedCII = New DevExpress.XtraEditors.TextEdit()
        Me.txtRequiredCII = New DevExpress.XtraEditors.TextEdit()
        Me.cmbYear = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGTDWT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVectorD4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVectorD3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVectorD2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVectorD1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTargetedCII.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRequiredCII.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxGeneral)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(388, 342)
        Me.tabpanBase.TabIndex = 19
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 295)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(382, 44)
        Me.StackPanel1.TabIndex = 17
        '
        'cbtCancel
        '
        Me.cbtCancel.Location = New System.Drawing.Point(286, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(192, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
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
        Me.panHeader.Size = New System.Drawing.Size(382, 56)
        Me.panHeader.TabIndex = 15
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
        Me.panCaptions.Size = New System.Drawing.Size(289, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(281, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(281, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage CII data"
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtGTDWT)
        Me.gboxGeneral.Controls.Add(Me.txtVectorD4)
        Me.gboxGeneral.Controls.Add(Me.txtVectorD3)
        Me.gboxGeneral.Controls.Add(Me.txtVectorD2)
        Me.gboxGeneral.Controls.Add(Me.txtVectorD1)
        Me.gboxGeneral.Controls.Add(Me.txtTargetedCII)
        Me.gboxGeneral.Controls.Add(Me.txtRequiredCII)
        Me.gboxGeneral.Controls.Add(Me.cmbYear)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(380, 224)
        Me.gboxGeneral.TabIndex = 16
        Me.gboxGeneral.Text = "Carbon Intensity Indicator details"
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.CII_32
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
        Me.btnHelp.Location = New System.Drawing.Point(345, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'txtGTDWT
        '
        Me.txtGTDWT.EditValue = "0"
        Me.txtGTDWT.Location = New System.Drawing.Point(6, 78)
        Me.txtGTDWT.Name = "txtGTDWT"
        Me.txtGTDWT.Properties.AdvancedModeOptions.Label = "Capacity (GT/DWT)"
        Me.txtGTDWT.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtGTDWT.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtGTDWT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtGTDWT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtGTDWT.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtGTDWT.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtGTDWT.Properties.MaxLength = 7
        Me.txtGTDWT.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtGTDWT.Properties.ValidateOnEnterKey = True
        Me.txtGTDWT.Size = New System.Drawing.Size(178, 40)
        Me.txtGTDWT.TabIndex = 1
        '
        'txtVectorD4
        '
        Me.txtVectorD4.EditValue = "0"
        Me.txtVectorD4.Location = New System.Drawing.Point(194, 170)
        Me.txtVectorD4.Name = "txtVectorD4"
        Me.txtVectorD4.Properties.AdvancedModeOptions.Label = "Vector d4"
        Me.txtVectorD4.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtVectorD4.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVectorD4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD4.Properties.MaxLength = 6
        Me.txtVectorD4.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtVectorD4.Properties.ValidateOnEnterKey = True
        Me.txtVectorD4.Size = New System.Drawing.Size(178, 40)
        Me.txtVectorD4.TabIndex = 7
        '
        'txtVectorD3
        '
        Me.txtVectorD3.EditValue = "0"
        Me.txtVectorD3.Location = New System.Drawing.Point(194, 124)
        Me.txtVectorD3.Name = "txtVectorD3"
        Me.txtVectorD3.Properties.AdvancedModeOptions.Label = "Vector d3"
        Me.txtVectorD3.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtVectorD3.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVectorD3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD3.Properties.MaxLength = 6
        Me.txtVectorD3.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtVectorD3.Properties.ValidateOnEnterKey = True
        Me.txtVectorD3.Size = New System.Drawing.Size(178, 40)
        Me.txtVectorD3.TabIndex = 6
        '
        'txtVectorD2
        '
        Me.txtVectorD2.EditValue = "0"
        Me.txtVectorD2.Location = New System.Drawing.Point(194, 78)
        Me.txtVectorD2.Name = "txtVectorD2"
        Me.txtVectorD2.Properties.AdvancedModeOptions.Label = "Vector d2"
        Me.txtVectorD2.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtVectorD2.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVectorD2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD2.Properties.MaxLength = 6
        Me.txtVectorD2.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtVectorD2.Properties.ValidateOnEnterKey = True
        Me.txtVectorD2.Size = New System.Drawing.Size(178, 40)
        Me.txtVectorD2.TabIndex = 5
        '
        'txtVectorD1
        '
        Me.txtVectorD1.EditValue = "0"
        Me.txtVectorD1.Location = New System.Drawing.Point(194, 32)
        Me.txtVectorD1.Name = "txtVectorD1"
        Me.txtVectorD1.Properties.AdvancedModeOptions.Label = "Vector d1"
        Me.txtVectorD1.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtVectorD1.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVectorD1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVectorD1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtVectorD1.Properties.MaxLength = 6
        Me.txtVectorD1.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtVectorD1.Properties.ValidateOnEnterKey = True
        Me.txtVectorD1.Size = New System.Drawing.Size(178, 40)
        Me.txtVectorD1.TabIndex = 4
        '
        'txtTargetedCII
        '
        Me.txtTargetedCII.EditValue = "0"
        Me.txtTargetedCII.Location = New System.Drawing.Point(6, 170)
        Me.txtTargetedCII.Name = "txtTargetedCII"
        Me.txtTargetedCII.Properties.AdvancedModeOptions.Label = "Targeted CII"
        Me.txtTargetedCII.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtTargetedCII.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTargetedCII.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTargetedCII.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTargetedCII.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTargetedCII.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTargetedCII.Properties.MaxLength = 6
        Me.txtTargetedCII.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtTargetedCII.Properties.ValidateOnEnterKey = True
        Me.txtTargetedCII.Size = New System.Drawing.Size(178, 40)
        Me.txtTargetedCII.TabIndex = 3
        '
        'txtRequiredCII
        '
        Me.txtRequiredCII.EditValue = "0"
        Me.txtRequiredCII.Location = New System.Drawing.Point(6, 124)
        Me.txtRequiredCII.Name = "txtRequiredCII"
        Me.txtRequiredCII.Properties.AdvancedModeOptions.Label = "Required CII"
        Me.txtRequiredCII.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtRequiredCII.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRequiredCII.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRequiredCII.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRequiredCII.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtRequiredCII.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtRequiredCII.Properties.MaxLength = 6
        Me.txtRequiredCII.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtRequiredCII.Properties.ValidateOnEnterKey = True
        Me.txtRequiredCII.Size = New System.Drawing.Size(178, 40)
        Me.txtRequiredCII.TabIndex = 2
        '
        'cmbYear
        '
        Me.cmbYear.Location = New System.Drawing.Point(6, 32)
        Me.cmbYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Properties.AdvancedModeOptions.Label = "Year"
        Me.cmbYear.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.cmbYear.Properties.AdvancedModeOptions.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbYear.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbYear.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmbYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYear.Properties.Items.AddRange(New Object() {"", "2022", "2023", "2024", "2025", "2026"})
        Me.cmbYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYear.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbYear.Size = New System.Drawing.Size(178, 40)
        Me.cmbYear.TabIndex = 0
        Me.cmbYear.ToolTip = "Reference year for CII data"
        '
        'dlgCIIDataNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(388, 342)
        Me.Controls.Add(Me.tabpanBase)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCIIDataNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage CII data"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGTDWT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVectorD4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVectorD3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVectorD2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVectorD1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTargetedCII.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequiredCII.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents txtTargetedCII As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRequiredCII As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVectorD4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVectorD3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVectorD2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVectorD1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGTDWT As DevExpress.XtraEditors.TextEdit
End Class
