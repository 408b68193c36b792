Partial Class dlgDocumentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDocumentNewEdit))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtSaveDocumentFile = New DevExpress.XtraEditors.SimpleButton()
        Me.panVersions = New System.Windows.Forms.Panel()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.dbgDocumentVersions = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsDeletedPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DocumentVersionNumber = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DocumentVersionDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.popmnuDocuments = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgSaveEnclosed = New System.Windows.Forms.SaveFileDialog()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxActualVersion = New DevExpress.XtraEditors.GroupControl()
        Me.lblDocumentLastVersionFile = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblDocumentLastModified = New DevExpress.XtraEditors.LabelControl()
        Me.txtDocumentKeywords = New DevExpress.XtraEditors.TextEdit()
        Me.lblDocumentGroupPrefix = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDocumentGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpExpiryDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtDocumentDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.chkIsExpiryDate = New DevExpress.XtraEditors.CheckEdit()
        Me.dtpDocumentVersionDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtReferenceNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cmbDocumentVersionMatrix = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDocumentVersionNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtDocumentName = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.dtpToDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpFromDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsActiveInDateRange = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbDocumentIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbUrgency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocumentLocation = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxVersions = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVersions.SuspendLayout()
        CType(Me.dbgDocumentVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuDocuments.SuspendLayout()
        CType(Me.gboxActualVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxActualVersion.SuspendLayout()
        CType(Me.txtDocumentKeywords.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocumentGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDocumentVersionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDocumentVersionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferenceNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocumentVersionMatrix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentVersionNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveInDateRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocumentIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUrgency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocumentLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxVersions.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(602, 56)
        Me.panHeader.TabIndex = 6
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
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
        Me.panCaptions.Size = New System.Drawing.Size(509, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(501, 28)
        Me.lblSubheader.TabIndex = 0
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(501, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage document and its versions"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Doc_32_New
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
        Me.btnHelp.Location = New System.Drawing.Point(565, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtSaveDocumentFile
        '
        Me.cbtSaveDocumentFile.Location = New System.Drawing.Point(216, 383)
        Me.cbtSaveDocumentFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveDocumentFile.Name = "cbtSaveDocumentFile"
        Me.cbtSaveDocumentFile.Size = New System.Drawing.Size(158, 28)
        Me.cbtSaveDocumentFile.TabIndex = 15
        Me.cbtSaveDocumentFile.Text = "Save last version file..."
        '
        'panVersions
        '
        Me.panVersions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panVersions.Controls.Add(Me.cbtDelete)
        Me.panVersions.Controls.Add(Me.cbtEdit)
        Me.panVersions.Controls.Add(Me.cbtNew)
        Me.panVersions.Location = New System.Drawing.Point(6, 201)
        Me.panVersions.Margin = New System.Windows.Forms.Padding(4)
        Me.panVersions.Name = "panVersions"
        Me.panVersions.Size = New System.Drawing.Size(388, 33)
        Me.panVersions.TabIndex = 1
        Me.panVersions.Tag = ""
        '
        'cbtDelete
        '
        Me.cbtDelete.Location = New System.Drawing.Point(182, 2)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(80, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.Location = New System.Drawing.Point(94, 2)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(80, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.Location = New System.Drawing.Point(7, 2)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(80, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'dbgDocumentVersions
        '
        Me.dbgDocumentVersions.AllowUserToAddRows = False
        Me.dbgDocumentVersions.AllowUserToDeleteRows = False
        Me.dbgDocumentVersions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbgDocumentVersions.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgDocumentVersions.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgDocumentVersions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgDocumentVersions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgDocumentVersions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgDocumentVersions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.IsDeletedPicture, Me.DocumentVersionNumber, Me.DocumentVersionDate, Me.DocumentDescription})
        Me.dbgDocumentVersions.ContextMenuStrip = Me.popmnuDocuments
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgDocumentVersions.DefaultCellStyle = DataGridViewCellStyle2
        Me.dbgDocumentVersions.Location = New System.Drawing.Point(6, 30)
        Me.dbgDocumentVersions.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgDocumentVersions.MultiSelect = False
        Me.dbgDocumentVersions.Name = "dbgDocumentVersions"
        Me.dbgDocumentVersions.ReadOnly = True
        Me.dbgDocumentVersions.RowHeadersVisible = False
        Me.dbgDocumentVersions.RowHeadersWidth = 51
        Me.dbgDocumentVersions.RowTemplate.ReadOnly = True
        Me.dbgDocumentVersions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgDocumentVersions.Size = New System.Drawing.Size(588, 172)
        Me.dbgDocumentVersions.TabIndex = 0
        '
        'ItemStamp
        '
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.MinimumWidth = 6
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.ReadOnly = True
        Me.ItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemStamp.Visible = False
        Me.ItemStamp.Width = 125
        '
        'IsDeletedPicture
        '
        Me.IsDeletedPicture.FillWeight = 25.0!
        Me.IsDeletedPicture.HeaderText = ""
        Me.IsDeletedPicture.MinimumWidth = 25
        Me.IsDeletedPicture.Name = "IsDeletedPicture"
        Me.IsDeletedPicture.ReadOnly = True
        Me.IsDeletedPicture.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IsDeletedPicture.Width = 25
        '
        'DocumentVersionNumber
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DocumentVersionNumber.DefaultCellStyle = DataGridViewCellStyle3
        Me.DocumentVersionNumber.HeaderText = "Ver. number"
        Me.DocumentVersionNumber.LinkColor = System.Drawing.Color.Navy
        Me.DocumentVersionNumber.MinimumWidth = 100
        Me.DocumentVersionNumber.Name = "DocumentVersionNumber"
        Me.DocumentVersionNumber.ReadOnly = True
        Me.DocumentVersionNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DocumentVersionNumber.Width = 125
        '
        'DocumentVersionDate
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DocumentVersionDate.DefaultCellStyle = DataGridViewCellStyle4
        Me.DocumentVersionDate.FillWeight = 80.0!
        Me.DocumentVersionDate.HeaderText = "Ver. date"
        Me.DocumentVersionDate.MinimumWidth = 80
        Me.DocumentVersionDate.Name = "DocumentVersionDate"
        Me.DocumentVersionDate.ReadOnly = True
        Me.DocumentVersionDate.Width = 80
        '
        'DocumentDescription
        '
        Me.DocumentDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DocumentDescription.DefaultCellStyle = DataGridViewCellStyle5
        Me.DocumentDescription.HeaderText = "Description"
        Me.DocumentDescription.MinimumWidth = 6
        Me.DocumentDescription.Name = "DocumentDescription"
        Me.DocumentDescription.ReadOnly = True
        '
        'popmnuDocuments
        '
        Me.popmnuDocuments.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDocumentVersion, Me.ToolStripSeparator1, Me.NewDocumentVersion, Me.EditDocumentVersion, Me.DeleteDocumentVersion})
        Me.popmnuDocuments.Name = "popmnuPositions"
        Me.popmnuDocuments.Size = New System.Drawing.Size(249, 114)
        '
        'ViewDocumentVersion
        '
        Me.ViewDocumentVersion.Image = My.Resources.Resources.Info_32
        Me.ViewDocumentVersion.Name = "ViewDocumentVersion"
        Me.ViewDocumentVersion.Size = New System.Drawing.Size(248, 26)
        Me.ViewDocumentVersion.Text = "View document version"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(245, 6)
        '
        'NewDocumentVersion
        '
        Me.NewDocumentVersion.Image = My.Resources.Resources.Doc_32
        Me.NewDocumentVersion.Name = "NewDocumentVersion"
        Me.NewDocumentVersion.Size = New System.Drawing.Size(248, 26)
        Me.NewDocumentVersion.Text = "New document version"
        '
        'EditDocumentVersion
        '
        Me.EditDocumentVersion.Image = My.Resources.Resources.Wheel_24
        Me.EditDocumentVersion.Name = "EditDocumentVersion"
        Me.EditDocumentVersion.Size = New System.Drawing.Size(248, 26)
        Me.EditDocumentVersion.Text = "Edit document version"
        '
        'DeleteDocumentVersion
        '
        Me.DeleteDocumentVersion.Image = My.Resources.Resources.Cross_32
        Me.DeleteDocumentVersion.Name = "DeleteDocumentVersion"
        Me.DeleteDocumentVersion.Size = New System.Drawing.Size(248, 26)
        Me.DeleteDocumentVersion.Text = "Delete document version"
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Doc_32.png")
        Me.imlIML.Images.SetKeyName(1, "DocEdit_32.png")
        Me.imlIML.Images.SetKeyName(2, "DocDel_32.png")
        '
        'dlgSaveEnclosed
        '
        Me.dlgSaveEnclosed.Filter = "Document enclosed file | *.*"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(412, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(506, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxActualVersion
        '
        Me.tabpanBase.SetColumn(Me.gboxActualVersion, 0)
        Me.gboxActualVersion.Controls.Add(Me.lblDocumentLastVersionFile)
        Me.gboxActualVersion.Controls.Add(Me.lblDocumentLastModified)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentKeywords)
        Me.gboxActualVersion.Controls.Add(Me.lblDocumentGroupPrefix)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentGroup)
        Me.gboxActualVersion.Controls.Add(Me.dtpExpiryDate)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentDescription)
        Me.gboxActualVersion.Controls.Add(Me.chkIsExpiryDate)
        Me.gboxActualVersion.Controls.Add(Me.dtpDocumentVersionDate)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl13)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl11)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl10)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl9)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl8)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl7)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl6)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl5)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl4)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl3)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl2)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl1)
        Me.gboxActualVersion.Controls.Add(Me.txtReferenceNumber)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentVersionMatrix)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentVersionNumber)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentName)
        Me.gboxActualVersion.Controls.Add(Me.PanelControl1)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentIncharged)
        Me.gboxActualVersion.Controls.Add(Me.cmbUrgency)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentLocation)
        Me.gboxActualVersion.Controls.Add(Me.cbtSaveDocumentFile)
        Me.gboxActualVersion.Controls.Add(Me.LabelControl12)
        Me.gboxActualVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxActualVersion.Location = New System.Drawing.Point(4, 64)
        Me.gboxActualVersion.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxActualVersion.Name = "gboxActualVersion"
        Me.tabpanBase.SetRow(Me.gboxActualVersion, 1)
        Me.gboxActualVersion.Size = New System.Drawing.Size(600, 417)
        Me.gboxActualVersion.TabIndex = 0
        Me.gboxActualVersion.Text = "Document information"
        '
        'lblDocumentLastVersionFile
        '
        Me.lblDocumentLastVersionFile.Location = New System.Drawing.Point(4, 389)
        Me.lblDocumentLastVersionFile.Name = "lblDocumentLastVersionFile"
        Me.lblDocumentLastVersionFile.Size = New System.Drawing.Size(201, 16)
        Me.lblDocumentLastVersionFile.TabIndex = 14
        Me.lblDocumentLastVersionFile.Text = "Document last version enclosed file"
        '
        'lblDocumentLastModified
        '
        Me.lblDocumentLastModified.Appearance.Options.UseTextOptions = True
        Me.lblDocumentLastModified.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDocumentLastModified.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDocumentLastModified.Location = New System.Drawing.Point(338, 314)
        Me.lblDocumentLastModified.Name = "lblDocumentLastModified"
        Me.lblDocumentLastModified.Size = New System.Drawing.Size(247, 16)
        Me.lblDocumentLastModified.TabIndex = 61
        Me.lblDocumentLastModified.Text = "Modifiers"
        '
        'txtDocumentKeywords
        '
        Me.txtDocumentKeywords.Location = New System.Drawing.Point(100, 354)
        Me.txtDocumentKeywords.Name = "txtDocumentKeywords"
        Me.txtDocumentKeywords.Properties.MaxLength = 200
        Me.txtDocumentKeywords.Size = New System.Drawing.Size(485, 22)
        Me.txtDocumentKeywords.TabIndex = 13
        Me.txtDocumentKeywords.ToolTip = "Keywords for serarch engine"
        '
        'lblDocumentGroupPrefix
        '
        Me.lblDocumentGroupPrefix.Appearance.Options.UseTextOptions = True
        Me.lblDocumentGroupPrefix.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblDocumentGroupPrefix.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDocumentGroupPrefix.Location = New System.Drawing.Point(491, 256)
        Me.lblDocumentGroupPrefix.Name = "lblDocumentGroupPrefix"
        Me.lblDocumentGroupPrefix.Size = New System.Drawing.Size(95, 16)
        Me.lblDocumentGroupPrefix.TabIndex = 60
        Me.lblDocumentGroupPrefix.Text = "PRX"
        '
        'cmbDocumentGroup
        '
        Me.cmbDocumentGroup.EditValue = ""
        Me.cmbDocumentGroup.Location = New System.Drawing.Point(100, 253)
        Me.cmbDocumentGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDocumentGroup.Name = "cmbDocumentGroup"
        Me.cmbDocumentGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentGroup.Properties.DropDownRows = 8
        Me.cmbDocumentGroup.Properties.ImmediatePopup = True
        Me.cmbDocumentGroup.Properties.Items.AddRange(New Object() {"*", "**", "***", "V. *", "V. **", "V. ***", "Ver. *", "Ver. **", "Ver. ***"})
        Me.cmbDocumentGroup.Properties.MaxLength = 20
        Me.cmbDocumentGroup.Properties.Sorted = True
        Me.cmbDocumentGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentGroup.Size = New System.Drawing.Size(274, 22)
        Me.cmbDocumentGroup.TabIndex = 9
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpExpiryDate.Location = New System.Drawing.Point(469, 90)
        Me.dtpExpiryDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpExpiryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpExpiryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpExpiryDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpExpiryDate.Size = New System.Drawing.Size(117, 22)
        Me.dtpExpiryDate.TabIndex = 6
        '
        'txtDocumentDescription
        '
        Me.txtDocumentDescription.EditValue = ""
        Me.txtDocumentDescription.Location = New System.Drawing.Point(100, 189)
        Me.txtDocumentDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDocumentDescription.Name = "txtDocumentDescription"
        Me.txtDocumentDescription.Properties.MaxLength = 8000
        Me.txtDocumentDescription.Size = New System.Drawing.Size(486, 60)
        Me.txtDocumentDescription.TabIndex = 8
        Me.txtDocumentDescription.ToolTip = "Document general description"
        Me.txtDocumentDescription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'chkIsExpiryDate
        '
        Me.chkIsExpiryDate.Location = New System.Drawing.Point(339, 89)
        Me.chkIsExpiryDate.Name = "chkIsExpiryDate"
        Me.chkIsExpiryDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsExpiryDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsExpiryDate.Properties.Caption = "Is expiry date"
        Me.chkIsExpiryDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsExpiryDate.Size = New System.Drawing.Size(124, 24)
        Me.chkIsExpiryDate.TabIndex = 5
        '
        'dtpDocumentVersionDate
        '
        Me.dtpDocumentVersionDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpDocumentVersionDate.Location = New System.Drawing.Point(469, 62)
        Me.dtpDocumentVersionDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDocumentVersionDate.Name = "dtpDocumentVersionDate"
        Me.dtpDocumentVersionDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDocumentVersionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDocumentVersionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDocumentVersionDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDocumentVersionDate.Size = New System.Drawing.Size(117, 22)
        Me.dtpDocumentVersionDate.TabIndex = 4
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(3, 357)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl13.TabIndex = 59
        Me.LabelControl13.Text = "Keywords:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(5, 314)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl11.TabIndex = 59
        Me.LabelControl11.Text = "Incharged:"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(5, 284)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl10.TabIndex = 59
        Me.LabelControl10.Text = "Location:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(397, 284)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl9.TabIndex = 59
        Me.LabelControl9.Text = "Urgency:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(397, 256)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl8.TabIndex = 59
        Me.LabelControl8.Text = "Group prefix:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(5, 256)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl7.TabIndex = 58
        Me.LabelControl7.Text = "Group:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(6, 190)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl6.TabIndex = 58
        Me.LabelControl6.Text = "Description:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(334, 65)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(127, 16)
        Me.LabelControl5.TabIndex = 58
        Me.LabelControl5.Text = "Actual version date:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(6, 120)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl4.TabIndex = 58
        Me.LabelControl4.Text = "Version mask:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(7, 93)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl3.TabIndex = 57
        Me.LabelControl3.Text = "Actual version:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(7, 65)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl2.TabIndex = 56
        Me.LabelControl2.Text = "Reference no:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(25, 38)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl1.TabIndex = 55
        Me.LabelControl1.Text = "Title:"
        '
        'txtReferenceNumber
        '
        Me.txtReferenceNumber.Location = New System.Drawing.Point(100, 62)
        Me.txtReferenceNumber.Name = "txtReferenceNumber"
        Me.txtReferenceNumber.Properties.MaxLength = 20
        Me.txtReferenceNumber.Size = New System.Drawing.Size(179, 22)
        Me.txtReferenceNumber.TabIndex = 1
        '
        'cmbDocumentVersionMatrix
        '
        Me.cmbDocumentVersionMatrix.EditValue = ""
        Me.cmbDocumentVersionMatrix.Location = New System.Drawing.Point(100, 117)
        Me.cmbDocumentVersionMatrix.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbDocumentVersionMatrix.Name = "cmbDocumentVersionMatrix"
        Me.cmbDocumentVersionMatrix.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentVersionMatrix.Properties.DropDownRows = 8
        Me.cmbDocumentVersionMatrix.Properties.ImmediatePopup = True
        Me.cmbDocumentVersionMatrix.Properties.Items.AddRange(New Object() {"*", "**", "***", "V. *", "V. **", "V. ***", "Ver. *", "Ver. **", "Ver. ***"})
        Me.cmbDocumentVersionMatrix.Properties.MaxLength = 20
        Me.cmbDocumentVersionMatrix.Properties.Sorted = True
        Me.cmbDocumentVersionMatrix.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentVersionMatrix.Size = New System.Drawing.Size(179, 22)
        Me.cmbDocumentVersionMatrix.TabIndex = 3
        Me.cmbDocumentVersionMatrix.ToolTip = "Version description matrix for new versions"
        Me.cmbDocumentVersionMatrix.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtDocumentVersionNumber
        '
        Me.txtDocumentVersionNumber.Location = New System.Drawing.Point(100, 90)
        Me.txtDocumentVersionNumber.Name = "txtDocumentVersionNumber"
        Me.txtDocumentVersionNumber.Properties.MaxLength = 20
        Me.txtDocumentVersionNumber.Size = New System.Drawing.Size(179, 22)
        Me.txtDocumentVersionNumber.TabIndex = 2
        '
        'txtDocumentName
        '
        Me.txtDocumentName.Location = New System.Drawing.Point(100, 35)
        Me.txtDocumentName.Name = "txtDocumentName"
        Me.txtDocumentName.Properties.MaxLength = 200
        Me.txtDocumentName.Size = New System.Drawing.Size(486, 22)
        Me.txtDocumentName.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.dtpToDate)
        Me.PanelControl1.Controls.Add(Me.dtpFromDate)
        Me.PanelControl1.Controls.Add(Me.chkIsActiveInDateRange)
        Me.PanelControl1.Location = New System.Drawing.Point(285, 118)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(311, 65)
        Me.PanelControl1.TabIndex = 7
        '
        'dtpToDate
        '
        Me.dtpToDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpToDate.Location = New System.Drawing.Point(184, 34)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpToDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpToDate.Size = New System.Drawing.Size(117, 22)
        Me.dtpToDate.TabIndex = 2
        '
        'dtpFromDate
        '
        Me.dtpFromDate.EditValue = New Date(2020, 5, 19, 20, 48, 56, 0)
        Me.dtpFromDate.Location = New System.Drawing.Point(184, 8)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFromDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFromDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFromDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFromDate.Size = New System.Drawing.Size(117, 22)
        Me.dtpFromDate.TabIndex = 1
        '
        'chkIsActiveInDateRange
        '
        Me.chkIsActiveInDateRange.Location = New System.Drawing.Point(5, 14)
        Me.chkIsActiveInDateRange.Name = "chkIsActiveInDateRange"
        Me.chkIsActiveInDateRange.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActiveInDateRange.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsActiveInDateRange.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkIsActiveInDateRange.Properties.Caption = "Document active in date range only"
        Me.chkIsActiveInDateRange.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsActiveInDateRange.Size = New System.Drawing.Size(171, 36)
        Me.chkIsActiveInDateRange.TabIndex = 0
        '
        'cmbDocumentIncharged
        '
        Me.cmbDocumentIncharged.Location = New System.Drawing.Point(100, 311)
        Me.cmbDocumentIncharged.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocumentIncharged.Name = "cmbDocumentIncharged"
        Me.cmbDocumentIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentIncharged.Size = New System.Drawing.Size(153, 22)
        Me.cmbDocumentIncharged.TabIndex = 12
        '
        'cmbUrgency
        '
        Me.cmbUrgency.Location = New System.Drawing.Point(491, 281)
        Me.cmbUrgency.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUrgency.Name = "cmbUrgency"
        Me.cmbUrgency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUrgency.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbUrgency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUrgency.Size = New System.Drawing.Size(95, 22)
        Me.cmbUrgency.TabIndex = 11
        '
        'cmbDocumentLocation
        '
        Me.cmbDocumentLocation.Location = New System.Drawing.Point(100, 281)
        Me.cmbDocumentLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocumentLocation.Name = "cmbDocumentLocation"
        Me.cmbDocumentLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentLocation.Size = New System.Drawing.Size(274, 22)
        Me.cmbDocumentLocation.TabIndex = 10
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(260, 314)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(66, 16)
        Me.LabelControl12.TabIndex = 59
        Me.LabelControl12.Text = "Modified:"
        '
        'gboxVersions
        '
        Me.tabpanBase.SetColumn(Me.gboxVersions, 0)
        Me.gboxVersions.Controls.Add(Me.panVersions)
        Me.gboxVersions.Controls.Add(Me.dbgDocumentVersions)
        Me.gboxVersions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxVersions.Location = New System.Drawing.Point(4, 489)
        Me.gboxVersions.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxVersions.Name = "gboxVersions"
        Me.tabpanBase.SetRow(Me.gboxVersions, 2)
        Me.gboxVersions.Size = New System.Drawing.Size(600, 238)
        Me.gboxVersions.TabIndex = 1
        Me.gboxVersions.Text = "Document versions"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Controls.Add(Me.gboxVersions)
        Me.tabpanBase.Controls.Add(Me.gboxActualVersion)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 32.93!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 19.07!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(608, 781)
        Me.tabpanBase.TabIndex = 7
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 734)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 3)
        Me.StackPanel1.Size = New System.Drawing.Size(602, 44)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgDocumentNewEdit
        '
        Me.AcceptButton = Me.cbtOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 781)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDocumentNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Document"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panVersions.ResumeLayout(False)
        CType(Me.dbgDocumentVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuDocuments.ResumeLayout(False)
        CType(Me.gboxActualVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxActualVersion.ResumeLayout(False)
        Me.gboxActualVersion.PerformLayout()
        CType(Me.txtDocumentKeywords.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocumentGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDocumentVersionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDocumentVersionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferenceNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocumentVersionMatrix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentVersionNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveInDateRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocumentIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUrgency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocumentLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxVersions.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
