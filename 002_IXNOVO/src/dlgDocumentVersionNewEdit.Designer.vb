<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDocumentVersionNewEdit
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
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.picViewEnclosedFile = New System.Windows.Forms.PictureBox()
        Me.dlgEncloseFile = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveEnclosed = New System.Windows.Forms.SaveFileDialog()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.dtpExpiryDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpDocumentVersionDate = New DevExpress.XtraEditors.DateEdit()
        Me.pdfViewEnclosedFile = New DevExpress.XtraPdfViewer.PdfViewer()
        Me.txtDocumentVersionNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtDocumentVersionDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.lblDocumentVersionFileView = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblDocumentAddedBy = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEnclosedDocumentMessage = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsExpiryDate = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSaveDocumentFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEncloseDocumentFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picViewEnclosedFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.dtpExpiryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDocumentVersionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDocumentVersionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentVersionNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentVersionDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panHeader.Size = New System.Drawing.Size(619, 56)
        Me.panHeader.TabIndex = 7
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
        Me.panCaptions.Size = New System.Drawing.Size(526, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(518, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(518, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage document version"
        '
        'picHeader
        '
        Me.picHeader.Image = Global.IXNOVO.My.Resources.Resources.Doc_32_New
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
        Me.btnHelp.Image = Global.IXNOVO.My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(582, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'picViewEnclosedFile
        '
        Me.picViewEnclosedFile.Location = New System.Drawing.Point(251, 30)
        Me.picViewEnclosedFile.Margin = New System.Windows.Forms.Padding(4)
        Me.picViewEnclosedFile.Name = "picViewEnclosedFile"
        Me.picViewEnclosedFile.Size = New System.Drawing.Size(354, 517)
        Me.picViewEnclosedFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picViewEnclosedFile.TabIndex = 46
        Me.picViewEnclosedFile.TabStop = False
        '
        'dlgEncloseFile
        '
        Me.dlgEncloseFile.FileName = "Enclose document file"
        Me.dlgEncloseFile.Filter = "Document file (*.*)|*.*"
        '
        'dlgSaveEnclosed
        '
        Me.dlgSaveEnclosed.Filter = "Document enclosed file | *.*"
        '
        'gboxGeneral
        '
        Me.tabpanBase.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.dtpExpiryDate)
        Me.gboxGeneral.Controls.Add(Me.dtpDocumentVersionDate)
        Me.gboxGeneral.Controls.Add(Me.pdfViewEnclosedFile)
        Me.gboxGeneral.Controls.Add(Me.txtDocumentVersionNumber)
        Me.gboxGeneral.Controls.Add(Me.txtDocumentVersionDescription)
        Me.gboxGeneral.Controls.Add(Me.lblDocumentVersionFileView)
        Me.gboxGeneral.Controls.Add(Me.lblDocumentAddedBy)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.lblEnclosedDocumentMessage)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.chkIsExpiryDate)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.cbtSaveDocumentFile)
        Me.gboxGeneral.Controls.Add(Me.cbtEncloseDocumentFile)
        Me.gboxGeneral.Controls.Add(Me.picViewEnclosedFile)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 64)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanBase.SetRow(Me.gboxGeneral, 1)
        Me.gboxGeneral.Size = New System.Drawing.Size(617, 603)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "Version details"
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpExpiryDate.Location = New System.Drawing.Point(123, 85)
        Me.dtpExpiryDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpExpiryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpExpiryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpExpiryDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpExpiryDate.Size = New System.Drawing.Size(102, 22)
        Me.dtpExpiryDate.TabIndex = 3
        '
        'dtpDocumentVersionDate
        '
        Me.dtpDocumentVersionDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDocumentVersionDate.Location = New System.Drawing.Point(123, 58)
        Me.dtpDocumentVersionDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDocumentVersionDate.Name = "dtpDocumentVersionDate"
        Me.dtpDocumentVersionDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDocumentVersionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDocumentVersionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDocumentVersionDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpDocumentVersionDate.Size = New System.Drawing.Size(102, 22)
        Me.dtpDocumentVersionDate.TabIndex = 1
        '
        'pdfViewEnclosedFile
        '
        Me.pdfViewEnclosedFile.Appearance.BackColor = System.Drawing.Color.White
        Me.pdfViewEnclosedFile.Appearance.Options.UseBackColor = True
        Me.pdfViewEnclosedFile.BackgroundImage = Global.IXNOVO.My.Resources.Resources.WOSingleSent_32
        Me.pdfViewEnclosedFile.HighlightedFormFieldColor = System.Drawing.Color.Empty
        Me.pdfViewEnclosedFile.Location = New System.Drawing.Point(250, 30)
        Me.pdfViewEnclosedFile.Margin = New System.Windows.Forms.Padding(4)
        Me.pdfViewEnclosedFile.Name = "pdfViewEnclosedFile"
        Me.pdfViewEnclosedFile.NavigationPanePageVisibility = DevExpress.XtraPdfViewer.PdfNavigationPanePageVisibility.None
        Me.pdfViewEnclosedFile.Size = New System.Drawing.Size(354, 517)
        Me.pdfViewEnclosedFile.TabIndex = 47
        Me.pdfViewEnclosedFile.TabStop = False
        Me.pdfViewEnclosedFile.ZoomMode = DevExpress.XtraPdfViewer.PdfZoomMode.PageLevel
        '
        'txtDocumentVersionNumber
        '
        Me.txtDocumentVersionNumber.Location = New System.Drawing.Point(123, 31)
        Me.txtDocumentVersionNumber.Name = "txtDocumentVersionNumber"
        Me.txtDocumentVersionNumber.Properties.MaxLength = 20
        Me.txtDocumentVersionNumber.Size = New System.Drawing.Size(103, 22)
        Me.txtDocumentVersionNumber.TabIndex = 0
        '
        'txtDocumentVersionDescription
        '
        Me.txtDocumentVersionDescription.EditValue = ""
        Me.txtDocumentVersionDescription.Location = New System.Drawing.Point(106, 553)
        Me.txtDocumentVersionDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDocumentVersionDescription.Name = "txtDocumentVersionDescription"
        Me.txtDocumentVersionDescription.Properties.MaxLength = 8000
        Me.txtDocumentVersionDescription.Size = New System.Drawing.Size(499, 46)
        Me.txtDocumentVersionDescription.TabIndex = 7
        Me.txtDocumentVersionDescription.ToolTip = "Document version general description"
        Me.txtDocumentVersionDescription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'lblDocumentVersionFileView
        '
        Me.lblDocumentVersionFileView.Location = New System.Drawing.Point(11, 195)
        Me.lblDocumentVersionFileView.Name = "lblDocumentVersionFileView"
        Me.lblDocumentVersionFileView.Size = New System.Drawing.Size(163, 16)
        Me.lblDocumentVersionFileView.TabIndex = 4
        Me.lblDocumentVersionFileView.Text = "View enclosed document file"
        '
        'lblDocumentAddedBy
        '
        Me.lblDocumentAddedBy.Appearance.Options.UseTextOptions = True
        Me.lblDocumentAddedBy.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDocumentAddedBy.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDocumentAddedBy.Location = New System.Drawing.Point(5, 145)
        Me.lblDocumentAddedBy.Name = "lblDocumentAddedBy"
        Me.lblDocumentAddedBy.Size = New System.Drawing.Size(239, 16)
        Me.lblDocumentAddedBy.TabIndex = 62
        Me.lblDocumentAddedBy.Text = "Added by"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(5, 123)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl4.TabIndex = 61
        Me.LabelControl4.Text = "Added by:"
        '
        'lblEnclosedDocumentMessage
        '
        Me.lblEnclosedDocumentMessage.Appearance.Options.UseTextOptions = True
        Me.lblEnclosedDocumentMessage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblEnclosedDocumentMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblEnclosedDocumentMessage.Location = New System.Drawing.Point(11, 217)
        Me.lblEnclosedDocumentMessage.Name = "lblEnclosedDocumentMessage"
        Me.lblEnclosedDocumentMessage.Size = New System.Drawing.Size(214, 16)
        Me.lblEnclosedDocumentMessage.TabIndex = 60
        Me.lblEnclosedDocumentMessage.Text = "No file enclosed"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(5, 555)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl3.TabIndex = 59
        Me.LabelControl3.Text = "Description:"
        '
        'chkIsExpiryDate
        '
        Me.chkIsExpiryDate.Location = New System.Drawing.Point(5, 84)
        Me.chkIsExpiryDate.Name = "chkIsExpiryDate"
        Me.chkIsExpiryDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsExpiryDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsExpiryDate.Properties.Caption = "Is expiry date"
        Me.chkIsExpiryDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsExpiryDate.Size = New System.Drawing.Size(112, 24)
        Me.chkIsExpiryDate.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(8, 61)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(109, 16)
        Me.LabelControl2.TabIndex = 57
        Me.LabelControl2.Text = "Version date:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(8, 34)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(109, 16)
        Me.LabelControl1.TabIndex = 56
        Me.LabelControl1.Text = "Version number:"
        '
        'cbtSaveDocumentFile
        '
        Me.cbtSaveDocumentFile.Location = New System.Drawing.Point(11, 276)
        Me.cbtSaveDocumentFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveDocumentFile.Name = "cbtSaveDocumentFile"
        Me.cbtSaveDocumentFile.Size = New System.Drawing.Size(158, 28)
        Me.cbtSaveDocumentFile.TabIndex = 6
        Me.cbtSaveDocumentFile.Text = "Save document file..."
        '
        'cbtEncloseDocumentFile
        '
        Me.cbtEncloseDocumentFile.Location = New System.Drawing.Point(11, 240)
        Me.cbtEncloseDocumentFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEncloseDocumentFile.Name = "cbtEncloseDocumentFile"
        Me.cbtEncloseDocumentFile.Size = New System.Drawing.Size(158, 28)
        Me.cbtEncloseDocumentFile.TabIndex = 5
        Me.cbtEncloseDocumentFile.Text = "Enclose document file..."
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(429, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(523, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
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
        Me.tabpanBase.Size = New System.Drawing.Size(625, 721)
        Me.tabpanBase.TabIndex = 8
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 674)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(619, 44)
        Me.StackPanel1.TabIndex = 8
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgDocumentVersionNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 721)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDocumentVersionNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document version"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picViewEnclosedFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        Me.gboxGeneral.PerformLayout()
        CType(Me.dtpExpiryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDocumentVersionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDocumentVersionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentVersionNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentVersionDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents dlgEncloseFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveEnclosed As System.Windows.Forms.SaveFileDialog
    Friend WithEvents picViewEnclosedFile As PictureBox
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSaveDocumentFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEncloseDocumentFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pdfViewEnclosedFile As DevExpress.XtraPdfViewer.PdfViewer
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsExpiryDate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblDocumentAddedBy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEnclosedDocumentMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDocumentVersionFileView As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents txtDocumentVersionDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtDocumentVersionNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents dtpDocumentVersionDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents dtpExpiryDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
