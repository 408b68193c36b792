<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTaskEnclosureNewEdit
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
        components = New ComponentModel.Container()
        panHeader = New TableLayoutPanel()
        panCaptions = New TableLayoutPanel()
        lblSubheader = New Label()
        lblHeader = New Label()
        picHeader = New PictureBox()
        btnHelp = New Button()
        dlgEncloseFile = New OpenFileDialog()
        dlgSaveEnclosed = New SaveFileDialog()
        gboxEnclosure = New DevExpress.XtraEditors.GroupControl()
        lblTAEnclosureFileView = New DevExpress.XtraEditors.HyperlinkLabelControl()
        txtEnclosureTitle = New DevExpress.XtraEditors.TextEdit()
        lblEnclosureMessage = New DevExpress.XtraEditors.LabelControl()
        lblEnclosureOwner = New DevExpress.XtraEditors.LabelControl()
        LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        cbtSaveFile = New DevExpress.XtraEditors.SimpleButton()
        cbtEncloseFile = New DevExpress.XtraEditors.SimpleButton()
        cbtOK = New DevExpress.XtraEditors.SimpleButton()
        cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(components)
        panHeader.SuspendLayout()
        panCaptions.SuspendLayout()
        CType(picHeader, ComponentModel.ISupportInitialize).BeginInit()
        CType(gboxEnclosure, ComponentModel.ISupportInitialize).BeginInit()
        gboxEnclosure.SuspendLayout()
        CType(txtEnclosureTitle.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(tabpanBase, ComponentModel.ISupportInitialize).BeginInit()
        tabpanBase.SuspendLayout()
        CType(StackPanel1, ComponentModel.ISupportInitialize).BeginInit()
        StackPanel1.SuspendLayout()
        CType(provErrEntry, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' panHeader
        ' 
        panHeader.BackColor = Color.Silver
        tabpanBase.SetColumn(panHeader, 0)
        panHeader.ColumnCount = 3
        panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 52F))
        panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        panHeader.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 41F))
        panHeader.Controls.Add(panCaptions, 0, 0)
        panHeader.Controls.Add(picHeader, 0, 0)
        panHeader.Controls.Add(btnHelp, 2, 0)
        panHeader.Dock = DockStyle.Fill
        panHeader.Location = New Point(3, 2)
        panHeader.Margin = New Padding(3, 2, 3, 2)
        panHeader.Name = "panHeader"
        tabpanBase.SetRow(panHeader, 0)
        panHeader.RowCount = 1
        panHeader.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        panHeader.Size = New Size(526, 56)
        panHeader.TabIndex = 6
        ' 
        ' panCaptions
        ' 
        panCaptions.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        panCaptions.ColumnCount = 1
        panCaptions.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        panCaptions.Controls.Add(lblSubheader, 0, 1)
        panCaptions.Controls.Add(lblHeader, 0, 0)
        panCaptions.Location = New Point(52, 0)
        panCaptions.Margin = New Padding(0)
        panCaptions.Name = "panCaptions"
        panCaptions.RowCount = 2
        panCaptions.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        panCaptions.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        panCaptions.Size = New Size(433, 56)
        panCaptions.TabIndex = 7
        ' 
        ' lblSubheader
        ' 
        lblSubheader.Dock = DockStyle.Fill
        lblSubheader.Location = New Point(4, 28)
        lblSubheader.Margin = New Padding(4, 0, 4, 0)
        lblSubheader.Name = "lblSubheader"
        lblSubheader.Size = New Size(425, 28)
        lblSubheader.TabIndex = 6
        ' 
        ' lblHeader
        ' 
        lblHeader.Dock = DockStyle.Fill
        lblHeader.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblHeader.Location = New Point(4, 5)
        lblHeader.Margin = New Padding(4, 5, 4, 5)
        lblHeader.Name = "lblHeader"
        lblHeader.Size = New Size(425, 18)
        lblHeader.TabIndex = 5
        lblHeader.Text = "Manage task enclosure"
        ' 
        ' picHeader
        ' 
        picHeader.Image = My.Resources.Resources.Clip_32
        picHeader.InitialImage = Nothing
        picHeader.Location = New Point(4, 5)
        picHeader.Margin = New Padding(4, 5, 4, 5)
        picHeader.Name = "picHeader"
        picHeader.Size = New Size(39, 42)
        picHeader.TabIndex = 1
        picHeader.TabStop = False
        ' 
        ' btnHelp
        ' 
        btnHelp.FlatAppearance.BorderSize = 0
        btnHelp.FlatStyle = FlatStyle.Flat
        btnHelp.Image = My.Resources.Resources.Help_24
        btnHelp.Location = New Point(489, 5)
        btnHelp.Margin = New Padding(4, 5, 4, 5)
        btnHelp.Name = "btnHelp"
        btnHelp.Size = New Size(32, 33)
        btnHelp.TabIndex = 10
        btnHelp.TabStop = False
        btnHelp.UseVisualStyleBackColor = True
        ' 
        ' dlgEncloseFile
        ' 
        dlgEncloseFile.FileName = "Enclose file"
        dlgEncloseFile.Filter = "Enclosure file (*.*)|*.*"
        ' 
        ' dlgSaveEnclosed
        ' 
        dlgSaveEnclosed.Filter = "Enclosed file | *.*"
        ' 
        ' gboxEnclosure
        ' 
        tabpanBase.SetColumn(gboxEnclosure, 0)
        gboxEnclosure.Controls.Add(lblTAEnclosureFileView)
        gboxEnclosure.Controls.Add(txtEnclosureTitle)
        gboxEnclosure.Controls.Add(lblEnclosureMessage)
        gboxEnclosure.Controls.Add(lblEnclosureOwner)
        gboxEnclosure.Controls.Add(LabelControl2)
        gboxEnclosure.Controls.Add(cbtSaveFile)
        gboxEnclosure.Controls.Add(cbtEncloseFile)
        gboxEnclosure.Dock = DockStyle.Fill
        gboxEnclosure.Location = New Point(4, 64)
        gboxEnclosure.Margin = New Padding(4)
        gboxEnclosure.Name = "gboxEnclosure"
        tabpanBase.SetRow(gboxEnclosure, 1)
        gboxEnclosure.Size = New Size(524, 221)
        gboxEnclosure.TabIndex = 0
        gboxEnclosure.Text = "Enclosure details"
        ' 
        ' lblTAEnclosureFileView
        ' 
        lblTAEnclosureFileView.Location = New Point(9, 150)
        lblTAEnclosureFileView.Name = "lblTAEnclosureFileView"
        lblTAEnclosureFileView.Size = New Size(103, 16)
        lblTAEnclosureFileView.TabIndex = 3
        lblTAEnclosureFileView.Text = "View enclosed file"
        ' 
        ' txtEnclosureTitle
        ' 
        txtEnclosureTitle.Location = New Point(9, 32)
        txtEnclosureTitle.Margin = New Padding(4)
        txtEnclosureTitle.Name = "txtEnclosureTitle"
        txtEnclosureTitle.Properties.AdvancedModeOptions.Label = "Title"
        txtEnclosureTitle.Properties.MaxLength = 200
        txtEnclosureTitle.Properties.NullValuePrompt = "Input enclosute title"
        txtEnclosureTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.True
        txtEnclosureTitle.Size = New Size(509, 42)
        txtEnclosureTitle.TabIndex = 0
        ' 
        ' lblEnclosureMessage
        ' 
        lblEnclosureMessage.Appearance.BackColor = SystemColors.Window
        lblEnclosureMessage.Appearance.Options.UseBackColor = True
        lblEnclosureMessage.Appearance.Options.UseTextOptions = True
        lblEnclosureMessage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        lblEnclosureMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        lblEnclosureMessage.Location = New Point(119, 151)
        lblEnclosureMessage.Margin = New Padding(4)
        lblEnclosureMessage.Name = "lblEnclosureMessage"
        lblEnclosureMessage.Size = New Size(399, 16)
        lblEnclosureMessage.TabIndex = 14
        lblEnclosureMessage.Text = "No file enclosed"
        ' 
        ' lblEnclosureOwner
        ' 
        lblEnclosureOwner.Appearance.BackColor = SystemColors.Window
        lblEnclosureOwner.Appearance.Options.UseBackColor = True
        lblEnclosureOwner.Appearance.Options.UseTextOptions = True
        lblEnclosureOwner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        lblEnclosureOwner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        lblEnclosureOwner.Location = New Point(9, 199)
        lblEnclosureOwner.Margin = New Padding(4)
        lblEnclosureOwner.Name = "lblEnclosureOwner"
        lblEnclosureOwner.Size = New Size(509, 16)
        lblEnclosureOwner.TabIndex = 13
        lblEnclosureOwner.Text = "-"
        ' 
        ' LabelControl2
        ' 
        LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl2.Location = New Point(9, 175)
        LabelControl2.Margin = New Padding(4)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New Size(124, 16)
        LabelControl2.TabIndex = 12
        LabelControl2.Text = "Enclosure owner:"
        ' 
        ' cbtSaveFile
        ' 
        cbtSaveFile.Location = New Point(9, 115)
        cbtSaveFile.Margin = New Padding(4)
        cbtSaveFile.Name = "cbtSaveFile"
        cbtSaveFile.Size = New Size(131, 28)
        cbtSaveFile.TabIndex = 2
        cbtSaveFile.Text = "Save file..."
        ' 
        ' cbtEncloseFile
        ' 
        cbtEncloseFile.Location = New Point(9, 79)
        cbtEncloseFile.Margin = New Padding(4)
        cbtEncloseFile.Name = "cbtEncloseFile"
        cbtEncloseFile.Size = New Size(131, 28)
        cbtEncloseFile.TabIndex = 1
        cbtEncloseFile.Text = "Enclose file..."
        ' 
        ' cbtOK
        ' 
        cbtOK.Location = New Point(342, 11)
        cbtOK.Margin = New Padding(4)
        cbtOK.Name = "cbtOK"
        cbtOK.Size = New Size(86, 27)
        cbtOK.TabIndex = 0
        cbtOK.Text = "Update"
        ' 
        ' cbtCancel
        ' 
        cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        cbtCancel.Location = New Point(436, 11)
        cbtCancel.Margin = New Padding(4)
        cbtCancel.Name = "cbtCancel"
        cbtCancel.Size = New Size(86, 27)
        cbtCancel.TabIndex = 1
        cbtCancel.Text = "Cancel"
        ' 
        ' tabpanBase
        ' 
        tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55F)})
        tabpanBase.Controls.Add(StackPanel1)
        tabpanBase.Controls.Add(gboxEnclosure)
        tabpanBase.Controls.Add(panHeader)
        tabpanBase.Dock = DockStyle.Fill
        tabpanBase.Location = New Point(0, 0)
        tabpanBase.Name = "tabpanBase"
        tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60F), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26F), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50F)})
        tabpanBase.Size = New Size(532, 339)
        tabpanBase.TabIndex = 7
        ' 
        ' StackPanel1
        ' 
        tabpanBase.SetColumn(StackPanel1, 0)
        StackPanel1.Controls.Add(cbtCancel)
        StackPanel1.Controls.Add(cbtOK)
        StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        StackPanel1.Location = New Point(0, 289)
        StackPanel1.Margin = New Padding(0)
        StackPanel1.Name = "StackPanel1"
        StackPanel1.Padding = New Padding(0, 0, 6, 0)
        tabpanBase.SetRow(StackPanel1, 2)
        StackPanel1.Size = New Size(532, 50)
        StackPanel1.TabIndex = 0
        ' 
        ' provErrEntry
        ' 
        provErrEntry.ContainerControl = Me
        ' 
        ' dlgTaskEnclosureNewEdit
        ' 
        AutoScaleDimensions = New SizeF(7F, 16F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New Size(532, 339)
        Controls.Add(tabpanBase)
        Margin = New Padding(4)
        MaximizeBox = False
        Name = "dlgTaskEnclosureNewEdit"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Task enclosure"
        panHeader.ResumeLayout(False)
        panCaptions.ResumeLayout(False)
        CType(picHeader, ComponentModel.ISupportInitialize).EndInit()
        CType(gboxEnclosure, ComponentModel.ISupportInitialize).EndInit()
        gboxEnclosure.ResumeLayout(False)
        gboxEnclosure.PerformLayout()
        CType(txtEnclosureTitle.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(tabpanBase, ComponentModel.ISupportInitialize).EndInit()
        tabpanBase.ResumeLayout(False)
        CType(StackPanel1, ComponentModel.ISupportInitialize).EndInit()
        StackPanel1.ResumeLayout(False)
        CType(provErrEntry, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents dlgEncloseFile As OpenFileDialog
    Friend WithEvents dlgSaveEnclosed As SaveFileDialog
    Friend WithEvents gboxEnclosure As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEncloseFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSaveFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblEnclosureMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEnclosureOwner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTAEnclosureFileView As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents txtEnclosureTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
