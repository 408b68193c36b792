Partial Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim componentResourceManager As System.ComponentModel.ComponentResourceManager
        componentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSynchronizer))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.dbgSyncProgress = New System.Windows.Forms.DataGridView()
        Me.SyncDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SyncProgressStatus = New System.Windows.Forms.DataGridViewImageColumn()
        Me.imlSyncStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.picSyncStatusFTPConnection = New System.Windows.Forms.PictureBox()
        Me.scFTPConnection = New System.Windows.Forms.SplitContainer()
        Me.lblDescriptionFTPConnection = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lblDescriptionExportGeneration = New System.Windows.Forms.Label()
        Me.picSyncStatusExportGeneration = New System.Windows.Forms.PictureBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.pbarImport = New System.Windows.Forms.ProgressBar()
        Me.lblDescriptionExportRetriving = New System.Windows.Forms.Label()
        Me.picSyncStatusExportRetriving = New System.Windows.Forms.PictureBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.pbarExport = New System.Windows.Forms.ProgressBar()
        Me.lblDescriptionExportSending = New System.Windows.Forms.Label()
        Me.picSyncStatusExportSending = New System.Windows.Forms.PictureBox()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.lblDescriptionExportLogGeneration = New System.Windows.Forms.Label()
        Me.picSyncStatusExportLogGeneration = New System.Windows.Forms.PictureBox()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.lblDescriptionImportLoading = New System.Windows.Forms.Label()
        Me.picSyncStatusImportLoading = New System.Windows.Forms.PictureBox()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.lblDescriptionFinalComunicate = New System.Windows.Forms.Label()
        Me.picSyncStatusFinalComunicate = New System.Windows.Forms.PictureBox()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.pbarLog = New System.Windows.Forms.ProgressBar()
        Me.lblDescriptionExportLogSending = New System.Windows.Forms.Label()
        Me.picSyncStatusExportLogSending = New System.Windows.Forms.PictureBox()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.lblLastLoaded = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer()
        Me.lblLastGenerated = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.ftpSynchronizer = New Evvotra.EvvotraFTP()
        Me.dlgSaveExportFile = New System.Windows.Forms.SaveFileDialog()
        Me.cbtClearExportData = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSynchronize = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblSynchronizeExternalData = New System.Windows.Forms.Label()
        Me.picSyncStatusExternalData = New System.Windows.Forms.PictureBox()
        Me.cbtSyncExternal = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxMaintenance = New DevExpress.XtraEditors.GroupControl()
        Me.cbtNonSyncData = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSyncArchive = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgSyncProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSyncStatusFTPConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scFTPConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scFTPConnection.Panel1.SuspendLayout()
        Me.scFTPConnection.Panel2.SuspendLayout()
        Me.scFTPConnection.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.picSyncStatusExportGeneration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.picSyncStatusExportRetriving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.picSyncStatusExportSending, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.picSyncStatusExportLogGeneration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        CType(Me.picSyncStatusImportLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        CType(Me.picSyncStatusFinalComunicate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        CType(Me.picSyncStatusExportLogSending, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer9.Panel1.SuspendLayout()
        Me.SplitContainer9.Panel2.SuspendLayout()
        Me.SplitContainer9.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer10.Panel1.SuspendLayout()
        Me.SplitContainer10.Panel2.SuspendLayout()
        Me.SplitContainer10.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.picSyncStatusExternalData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxMaintenance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxMaintenance.SuspendLayout()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(530, 56)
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
        Me.panCaptions.Size = New System.Drawing.Size(437, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(429, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Internet connection required"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(429, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Databases synchronization"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Synchronize_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 5)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(43, 46)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(493, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'dbgSyncProgress
        '
        Me.dbgSyncProgress.AllowUserToAddRows = False
        Me.dbgSyncProgress.AllowUserToDeleteRows = False
        Me.dbgSyncProgress.AllowUserToResizeColumns = False
        Me.dbgSyncProgress.AllowUserToResizeRows = False
        Me.dbgSyncProgress.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgSyncProgress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dbgSyncProgress.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgSyncProgress.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgSyncProgress.ColumnHeadersHeight = 21
        Me.dbgSyncProgress.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dbgSyncProgress.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SyncDescription, Me.SyncProgressStatus})
        Me.dbgSyncProgress.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dbgSyncProgress.Location = New System.Drawing.Point(4, 3)
        Me.dbgSyncProgress.Margin = New System.Windows.Forms.Padding(1)
        Me.dbgSyncProgress.MultiSelect = False
        Me.dbgSyncProgress.Name = "dbgSyncProgress"
        Me.dbgSyncProgress.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgSyncProgress.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dbgSyncProgress.RowHeadersVisible = False
        Me.dbgSyncProgress.RowHeadersWidth = 51
        Me.dbgSyncProgress.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dbgSyncProgress.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dbgSyncProgress.RowTemplate.Height = 18
        Me.dbgSyncProgress.RowTemplate.ReadOnly = True
        Me.dbgSyncProgress.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgSyncProgress.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgSyncProgress.Size = New System.Drawing.Size(521, 28)
        Me.dbgSyncProgress.TabIndex = 16
        Me.dbgSyncProgress.TabStop = False
        '
        'SyncDescription
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SyncDescription.DefaultCellStyle = DataGridViewCellStyle3
        Me.SyncDescription.FillWeight = 350.0!
        Me.SyncDescription.HeaderText = "Synchronization progress"
        Me.SyncDescription.MinimumWidth = 6
        Me.SyncDescription.Name = "SyncDescription"
        Me.SyncDescription.ReadOnly = True
        Me.SyncDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SyncDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SyncDescription.Width = 400
        '
        'SyncProgressStatus
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.NullValue = Nothing
        Me.SyncProgressStatus.DefaultCellStyle = DataGridViewCellStyle4
        Me.SyncProgressStatus.FillWeight = 50.0!
        Me.SyncProgressStatus.HeaderText = ""
        Me.SyncProgressStatus.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.SyncProgressStatus.MinimumWidth = 6
        Me.SyncProgressStatus.Name = "SyncProgressStatus"
        Me.SyncProgressStatus.ReadOnly = True
        Me.SyncProgressStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SyncProgressStatus.Width = 50
        '
        'imlSyncStatus
        '
        Me.imlSyncStatus.ImageStream = CType(componentResourceManager.GetObject("imlSyncStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSyncStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSyncStatus.Images.SetKeyName(0, "WaitAnim_32_1.gif")
        Me.imlSyncStatus.Images.SetKeyName(1, "Ok_16.png")
        Me.imlSyncStatus.Images.SetKeyName(2, "Cross_16.png")
        '
        'picSyncStatusFTPConnection
        '
        Me.picSyncStatusFTPConnection.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusFTPConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusFTPConnection.Name = "picSyncStatusFTPConnection"
        Me.picSyncStatusFTPConnection.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusFTPConnection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusFTPConnection.TabIndex = 17
        Me.picSyncStatusFTPConnection.TabStop = False
        Me.picSyncStatusFTPConnection.Tag = "2"
        '
        'scFTPConnection
        '
        Me.scFTPConnection.BackColor = System.Drawing.SystemColors.Window
        Me.scFTPConnection.Location = New System.Drawing.Point(4, 28)
        Me.scFTPConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.scFTPConnection.Name = "scFTPConnection"
        '
        'scFTPConnection.Panel1
        '
        Me.scFTPConnection.Panel1.Controls.Add(Me.lblDescriptionFTPConnection)
        '
        'scFTPConnection.Panel2
        '
        Me.scFTPConnection.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.scFTPConnection.Panel2.Controls.Add(Me.picSyncStatusFTPConnection)
        Me.scFTPConnection.Size = New System.Drawing.Size(521, 28)
        Me.scFTPConnection.SplitterDistance = 477
        Me.scFTPConnection.TabIndex = 18
        '
        'lblDescriptionFTPConnection
        '
        Me.lblDescriptionFTPConnection.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionFTPConnection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionFTPConnection.Name = "lblDescriptionFTPConnection"
        Me.lblDescriptionFTPConnection.Size = New System.Drawing.Size(455, 20)
        Me.lblDescriptionFTPConnection.TabIndex = 0
        Me.lblDescriptionFTPConnection.Tag = "1"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer2.Location = New System.Drawing.Point(4, 56)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblDescriptionExportGeneration)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer2.Panel2.Controls.Add(Me.picSyncStatusExportGeneration)
        Me.SplitContainer2.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer2.SplitterDistance = 477
        Me.SplitContainer2.TabIndex = 19
        '
        'lblDescriptionExportGeneration
        '
        Me.lblDescriptionExportGeneration.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionExportGeneration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionExportGeneration.Name = "lblDescriptionExportGeneration"
        Me.lblDescriptionExportGeneration.Size = New System.Drawing.Size(455, 20)
        Me.lblDescriptionExportGeneration.TabIndex = 0
        Me.lblDescriptionExportGeneration.Tag = "1"
        '
        'picSyncStatusExportGeneration
        '
        Me.picSyncStatusExportGeneration.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusExportGeneration.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusExportGeneration.Name = "picSyncStatusExportGeneration"
        Me.picSyncStatusExportGeneration.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusExportGeneration.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusExportGeneration.TabIndex = 17
        Me.picSyncStatusExportGeneration.TabStop = False
        Me.picSyncStatusExportGeneration.Tag = "2"
        Me.picSyncStatusExportGeneration.WaitOnLoad = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer3.Location = New System.Drawing.Point(4, 113)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.pbarImport)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblDescriptionExportRetriving)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer3.Panel2.Controls.Add(Me.picSyncStatusExportRetriving)
        Me.SplitContainer3.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer3.SplitterDistance = 477
        Me.SplitContainer3.TabIndex = 21
        '
        'pbarImport
        '
        Me.pbarImport.Location = New System.Drawing.Point(332, 2)
        Me.pbarImport.Margin = New System.Windows.Forms.Padding(4)
        Me.pbarImport.Name = "pbarImport"
        Me.pbarImport.Size = New System.Drawing.Size(144, 21)
        Me.pbarImport.Step = 5
        Me.pbarImport.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbarImport.TabIndex = 2
        Me.pbarImport.Visible = False
        '
        'lblDescriptionExportRetriving
        '
        Me.lblDescriptionExportRetriving.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionExportRetriving.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionExportRetriving.Name = "lblDescriptionExportRetriving"
        Me.lblDescriptionExportRetriving.Size = New System.Drawing.Size(318, 23)
        Me.lblDescriptionExportRetriving.TabIndex = 0
        Me.lblDescriptionExportRetriving.Tag = "1"
        '
        'picSyncStatusExportRetriving
        '
        Me.picSyncStatusExportRetriving.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusExportRetriving.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusExportRetriving.Name = "picSyncStatusExportRetriving"
        Me.picSyncStatusExportRetriving.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusExportRetriving.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusExportRetriving.TabIndex = 17
        Me.picSyncStatusExportRetriving.TabStop = False
        Me.picSyncStatusExportRetriving.Tag = "2"
        Me.picSyncStatusExportRetriving.WaitOnLoad = True
        '
        'SplitContainer4
        '
        Me.SplitContainer4.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer4.Location = New System.Drawing.Point(4, 84)
        Me.SplitContainer4.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.pbarExport)
        Me.SplitContainer4.Panel1.Controls.Add(Me.lblDescriptionExportSending)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer4.Panel2.Controls.Add(Me.picSyncStatusExportSending)
        Me.SplitContainer4.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer4.SplitterDistance = 477
        Me.SplitContainer4.TabIndex = 20
        '
        'pbarExport
        '
        Me.pbarExport.Location = New System.Drawing.Point(332, 4)
        Me.pbarExport.Margin = New System.Windows.Forms.Padding(4)
        Me.pbarExport.Name = "pbarExport"
        Me.pbarExport.Size = New System.Drawing.Size(144, 21)
        Me.pbarExport.Step = 5
        Me.pbarExport.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbarExport.TabIndex = 1
        Me.pbarExport.Visible = False
        '
        'lblDescriptionExportSending
        '
        Me.lblDescriptionExportSending.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionExportSending.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionExportSending.Name = "lblDescriptionExportSending"
        Me.lblDescriptionExportSending.Size = New System.Drawing.Size(318, 20)
        Me.lblDescriptionExportSending.TabIndex = 0
        Me.lblDescriptionExportSending.Tag = "1"
        '
        'picSyncStatusExportSending
        '
        Me.picSyncStatusExportSending.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusExportSending.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusExportSending.Name = "picSyncStatusExportSending"
        Me.picSyncStatusExportSending.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusExportSending.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusExportSending.TabIndex = 17
        Me.picSyncStatusExportSending.TabStop = False
        Me.picSyncStatusExportSending.Tag = "2"
        Me.picSyncStatusExportSending.WaitOnLoad = True
        '
        'SplitContainer5
        '
        Me.SplitContainer5.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer5.Location = New System.Drawing.Point(4, 169)
        Me.SplitContainer5.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.lblDescriptionExportLogGeneration)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer5.Panel2.Controls.Add(Me.picSyncStatusExportLogGeneration)
        Me.SplitContainer5.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer5.SplitterDistance = 477
        Me.SplitContainer5.TabIndex = 23
        '
        'lblDescriptionExportLogGeneration
        '
        Me.lblDescriptionExportLogGeneration.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionExportLogGeneration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionExportLogGeneration.Name = "lblDescriptionExportLogGeneration"
        Me.lblDescriptionExportLogGeneration.Size = New System.Drawing.Size(455, 23)
        Me.lblDescriptionExportLogGeneration.TabIndex = 0
        Me.lblDescriptionExportLogGeneration.Tag = "1"
        '
        'picSyncStatusExportLogGeneration
        '
        Me.picSyncStatusExportLogGeneration.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusExportLogGeneration.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusExportLogGeneration.Name = "picSyncStatusExportLogGeneration"
        Me.picSyncStatusExportLogGeneration.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusExportLogGeneration.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusExportLogGeneration.TabIndex = 17
        Me.picSyncStatusExportLogGeneration.TabStop = False
        Me.picSyncStatusExportLogGeneration.Tag = "2"
        Me.picSyncStatusExportLogGeneration.WaitOnLoad = True
        '
        'SplitContainer6
        '
        Me.SplitContainer6.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer6.Location = New System.Drawing.Point(4, 141)
        Me.SplitContainer6.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.lblDescriptionImportLoading)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer6.Panel2.Controls.Add(Me.picSyncStatusImportLoading)
        Me.SplitContainer6.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer6.SplitterDistance = 477
        Me.SplitContainer6.TabIndex = 22
        '
        'lblDescriptionImportLoading
        '
        Me.lblDescriptionImportLoading.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionImportLoading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionImportLoading.Name = "lblDescriptionImportLoading"
        Me.lblDescriptionImportLoading.Size = New System.Drawing.Size(455, 23)
        Me.lblDescriptionImportLoading.TabIndex = 0
        Me.lblDescriptionImportLoading.Tag = "1"
        '
        'picSyncStatusImportLoading
        '
        Me.picSyncStatusImportLoading.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusImportLoading.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusImportLoading.Name = "picSyncStatusImportLoading"
        Me.picSyncStatusImportLoading.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusImportLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusImportLoading.TabIndex = 17
        Me.picSyncStatusImportLoading.TabStop = False
        Me.picSyncStatusImportLoading.Tag = "2"
        Me.picSyncStatusImportLoading.WaitOnLoad = True
        '
        'SplitContainer7
        '
        Me.SplitContainer7.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer7.Location = New System.Drawing.Point(4, 254)
        Me.SplitContainer7.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer7.Name = "SplitContainer7"
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.lblDescriptionFinalComunicate)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer7.Panel2.Controls.Add(Me.picSyncStatusFinalComunicate)
        Me.SplitContainer7.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer7.SplitterDistance = 477
        Me.SplitContainer7.TabIndex = 25
        '
        'lblDescriptionFinalComunicate
        '
        Me.lblDescriptionFinalComunicate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDescriptionFinalComunicate.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionFinalComunicate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionFinalComunicate.Name = "lblDescriptionFinalComunicate"
        Me.lblDescriptionFinalComunicate.Size = New System.Drawing.Size(455, 20)
        Me.lblDescriptionFinalComunicate.TabIndex = 0
        Me.lblDescriptionFinalComunicate.Tag = "1"
        '
        'picSyncStatusFinalComunicate
        '
        Me.picSyncStatusFinalComunicate.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusFinalComunicate.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusFinalComunicate.Name = "picSyncStatusFinalComunicate"
        Me.picSyncStatusFinalComunicate.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusFinalComunicate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusFinalComunicate.TabIndex = 17
        Me.picSyncStatusFinalComunicate.TabStop = False
        Me.picSyncStatusFinalComunicate.Tag = "2"
        Me.picSyncStatusFinalComunicate.WaitOnLoad = True
        '
        'SplitContainer8
        '
        Me.SplitContainer8.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer8.Location = New System.Drawing.Point(4, 198)
        Me.SplitContainer8.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.Controls.Add(Me.pbarLog)
        Me.SplitContainer8.Panel1.Controls.Add(Me.lblDescriptionExportLogSending)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer8.Panel2.Controls.Add(Me.picSyncStatusExportLogSending)
        Me.SplitContainer8.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer8.SplitterDistance = 477
        Me.SplitContainer8.TabIndex = 24
        '
        'pbarLog
        '
        Me.pbarLog.Location = New System.Drawing.Point(332, 2)
        Me.pbarLog.Margin = New System.Windows.Forms.Padding(4)
        Me.pbarLog.Name = "pbarLog"
        Me.pbarLog.Size = New System.Drawing.Size(144, 21)
        Me.pbarLog.Step = 5
        Me.pbarLog.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbarLog.TabIndex = 3
        Me.pbarLog.Visible = False
        '
        'lblDescriptionExportLogSending
        '
        Me.lblDescriptionExportLogSending.Location = New System.Drawing.Point(4, 5)
        Me.lblDescriptionExportLogSending.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDescriptionExportLogSending.Name = "lblDescriptionExportLogSending"
        Me.lblDescriptionExportLogSending.Size = New System.Drawing.Size(318, 23)
        Me.lblDescriptionExportLogSending.TabIndex = 0
        Me.lblDescriptionExportLogSending.Tag = "1"
        '
        'picSyncStatusExportLogSending
        '
        Me.picSyncStatusExportLogSending.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusExportLogSending.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusExportLogSending.Name = "picSyncStatusExportLogSending"
        Me.picSyncStatusExportLogSending.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusExportLogSending.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusExportLogSending.TabIndex = 17
        Me.picSyncStatusExportLogSending.TabStop = False
        Me.picSyncStatusExportLogSending.Tag = "2"
        Me.picSyncStatusExportLogSending.WaitOnLoad = True
        '
        'SplitContainer9
        '
        Me.SplitContainer9.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer9.Location = New System.Drawing.Point(4, 311)
        Me.SplitContainer9.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer9.Name = "SplitContainer9"
        '
        'SplitContainer9.Panel1
        '
        Me.SplitContainer9.Panel1.Controls.Add(Me.lblLastLoaded)
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer9.Panel2.Controls.Add(Me.PictureBox8)
        Me.SplitContainer9.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer9.SplitterDistance = 477
        Me.SplitContainer9.TabIndex = 27
        '
        'lblLastLoaded
        '
        Me.lblLastLoaded.Location = New System.Drawing.Point(4, 5)
        Me.lblLastLoaded.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLastLoaded.Name = "lblLastLoaded"
        Me.lblLastLoaded.Size = New System.Drawing.Size(455, 20)
        Me.lblLastLoaded.TabIndex = 0
        Me.lblLastLoaded.Tag = "1"
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(18, 20)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 17
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = "2"
        Me.PictureBox8.WaitOnLoad = True
        '
        'SplitContainer10
        '
        Me.SplitContainer10.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer10.Location = New System.Drawing.Point(4, 282)
        Me.SplitContainer10.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer10.Name = "SplitContainer10"
        '
        'SplitContainer10.Panel1
        '
        Me.SplitContainer10.Panel1.Controls.Add(Me.lblLastGenerated)
        '
        'SplitContainer10.Panel2
        '
        Me.SplitContainer10.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer10.Panel2.Controls.Add(Me.PictureBox9)
        Me.SplitContainer10.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer10.SplitterDistance = 477
        Me.SplitContainer10.TabIndex = 26
        '
        'lblLastGenerated
        '
        Me.lblLastGenerated.Location = New System.Drawing.Point(4, 5)
        Me.lblLastGenerated.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLastGenerated.Name = "lblLastGenerated"
        Me.lblLastGenerated.Size = New System.Drawing.Size(455, 20)
        Me.lblLastGenerated.TabIndex = 0
        Me.lblLastGenerated.Tag = "1"
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(18, 20)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 17
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = "2"
        Me.PictureBox9.WaitOnLoad = True
        '
        'ftpSynchronizer
        '
        Me.ftpSynchronizer.CurrentWorkingDirectory = Nothing
        Me.ftpSynchronizer.Timeout = 30000
        '
        'dlgSaveExportFile
        '
        Me.dlgSaveExportFile.Filter = "Voyager configuration file | *.vcfg"
        Me.dlgSaveExportFile.Title = "Save export file"
        '
        'cbtClearExportData
        '
        Me.cbtClearExportData.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtClearExportData.Location = New System.Drawing.Point(6, 30)
        Me.cbtClearExportData.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearExportData.Name = "cbtClearExportData"
        Me.cbtClearExportData.Size = New System.Drawing.Size(118, 28)
        Me.cbtClearExportData.TabIndex = 0
        Me.cbtClearExportData.Text = "Clear export data"
        Me.cbtClearExportData.ToolTip = "Clear all synchronization data"
        '
        'cbtSynchronize
        '
        Me.TablePanel1.SetColumn(Me.cbtSynchronize, 1)
        Me.cbtSynchronize.Location = New System.Drawing.Point(110, 63)
        Me.cbtSynchronize.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSynchronize.Name = "cbtSynchronize"
        Me.TablePanel1.SetRow(Me.cbtSynchronize, 1)
        Me.cbtSynchronize.Size = New System.Drawing.Size(98, 27)
        Me.cbtSynchronize.TabIndex = 0
        Me.cbtSynchronize.Text = "Synchronize"
        '
        'cbtCancel
        '
        Me.TablePanel1.SetColumn(Me.cbtCancel, 0)
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(4, 63)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.TablePanel1.SetRow(Me.cbtCancel, 1)
        Me.cbtCancel.Size = New System.Drawing.Size(98, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 226)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSynchronizeExternalData)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer1.Panel2.Controls.Add(Me.picSyncStatusExternalData)
        Me.SplitContainer1.Size = New System.Drawing.Size(521, 28)
        Me.SplitContainer1.SplitterDistance = 477
        Me.SplitContainer1.TabIndex = 28
        '
        'lblSynchronizeExternalData
        '
        Me.lblSynchronizeExternalData.Location = New System.Drawing.Point(4, 5)
        Me.lblSynchronizeExternalData.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSynchronizeExternalData.Name = "lblSynchronizeExternalData"
        Me.lblSynchronizeExternalData.Size = New System.Drawing.Size(455, 20)
        Me.lblSynchronizeExternalData.TabIndex = 0
        Me.lblSynchronizeExternalData.Tag = "1"
        '
        'picSyncStatusExternalData
        '
        Me.picSyncStatusExternalData.Location = New System.Drawing.Point(4, 4)
        Me.picSyncStatusExternalData.Margin = New System.Windows.Forms.Padding(4)
        Me.picSyncStatusExternalData.Name = "picSyncStatusExternalData"
        Me.picSyncStatusExternalData.Size = New System.Drawing.Size(18, 20)
        Me.picSyncStatusExternalData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSyncStatusExternalData.TabIndex = 17
        Me.picSyncStatusExternalData.TabStop = False
        Me.picSyncStatusExternalData.Tag = "2"
        Me.picSyncStatusExternalData.WaitOnLoad = True
        '
        'cbtSyncExternal
        '
        Me.cbtSyncExternal.Location = New System.Drawing.Point(130, 30)
        Me.cbtSyncExternal.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSyncExternal.Name = "cbtSyncExternal"
        Me.cbtSyncExternal.Size = New System.Drawing.Size(165, 28)
        Me.cbtSyncExternal.TabIndex = 1
        Me.cbtSyncExternal.Text = "Synchronize external data"
        Me.cbtSyncExternal.ToolTip = "Synchroniza external data with external common database"
        '
        'gboxMaintenance
        '
        Me.gboxMaintenance.Controls.Add(Me.cbtNonSyncData)
        Me.gboxMaintenance.Controls.Add(Me.cbtSyncArchive)
        Me.gboxMaintenance.Controls.Add(Me.cbtClearExportData)
        Me.gboxMaintenance.Controls.Add(Me.cbtSyncExternal)
        Me.gboxMaintenance.Location = New System.Drawing.Point(4, 2)
        Me.gboxMaintenance.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxMaintenance.Name = "gboxMaintenance"
        Me.gboxMaintenance.Size = New System.Drawing.Size(308, 99)
        Me.gboxMaintenance.TabIndex = 30
        Me.gboxMaintenance.Text = "Maintenance"
        '
        'cbtNonSyncData
        '
        Me.cbtNonSyncData.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtNonSyncData.Location = New System.Drawing.Point(7, 65)
        Me.cbtNonSyncData.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNonSyncData.Name = "cbtNonSyncData"
        Me.cbtNonSyncData.Size = New System.Drawing.Size(118, 28)
        Me.cbtNonSyncData.TabIndex = 2
        Me.cbtNonSyncData.Text = "Synchronization log"
        Me.cbtNonSyncData.ToolTip = "Display not properly synchronized data"
        '
        'cbtSyncArchive
        '
        Me.cbtSyncArchive.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtSyncArchive.Location = New System.Drawing.Point(130, 65)
        Me.cbtSyncArchive.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSyncArchive.Name = "cbtSyncArchive"
        Me.cbtSyncArchive.Size = New System.Drawing.Size(165, 28)
        Me.cbtSyncArchive.TabIndex = 3
        Me.cbtSyncArchive.Text = "Synchronize archive data"
        Me.cbtSyncArchive.ToolTip = "Enclose archive synchronization data to file"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.PanelControl1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 110.8002!)})
        Me.tabpanBase.Size = New System.Drawing.Size(536, 525)
        Me.tabpanBase.TabIndex = 31
        '
        'PanelControl1
        '
        Me.tabpanBase.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.dbgSyncProgress)
        Me.PanelControl1.Controls.Add(Me.scFTPConnection)
        Me.PanelControl1.Controls.Add(Me.SplitContainer1)
        Me.PanelControl1.Controls.Add(Me.SplitContainer2)
        Me.PanelControl1.Controls.Add(Me.SplitContainer4)
        Me.PanelControl1.Controls.Add(Me.SplitContainer3)
        Me.PanelControl1.Controls.Add(Me.SplitContainer9)
        Me.PanelControl1.Controls.Add(Me.SplitContainer6)
        Me.PanelControl1.Controls.Add(Me.SplitContainer10)
        Me.PanelControl1.Controls.Add(Me.SplitContainer5)
        Me.PanelControl1.Controls.Add(Me.SplitContainer7)
        Me.PanelControl1.Controls.Add(Me.SplitContainer8)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 63)
        Me.PanelControl1.Name = "PanelControl1"
        Me.tabpanBase.SetRow(Me.PanelControl1, 1)
        Me.PanelControl1.Size = New System.Drawing.Size(530, 348)
        Me.PanelControl1.TabIndex = 16
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 414)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(536, 111)
        Me.StackPanel1.TabIndex = 0
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.gboxMaintenance)
        Me.StackPanel2.Controls.Add(Me.TablePanel1)
        Me.StackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(533, 104)
        Me.StackPanel2.TabIndex = 2
        '
        'TablePanel1
        '
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.TablePanel1.Controls.Add(Me.cbtCancel)
        Me.TablePanel1.Controls.Add(Me.cbtSynchronize)
        Me.TablePanel1.Location = New System.Drawing.Point(316, 4)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 57.99997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(211, 96)
        Me.TablePanel1.TabIndex = 31
        '
        'dlgSynchronizer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 525)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSynchronizer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synchronization"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgSyncProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSyncStatusFTPConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFTPConnection.Panel1.ResumeLayout(False)
        Me.scFTPConnection.Panel2.ResumeLayout(False)
        CType(Me.scFTPConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFTPConnection.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.picSyncStatusExportGeneration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.picSyncStatusExportRetriving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.picSyncStatusExportSending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        CType(Me.picSyncStatusExportLogGeneration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.ResumeLayout(False)
        CType(Me.picSyncStatusImportLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.ResumeLayout(False)
        CType(Me.picSyncStatusFinalComunicate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer8.ResumeLayout(False)
        CType(Me.picSyncStatusExportLogSending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer9.Panel1.ResumeLayout(False)
        Me.SplitContainer9.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer9.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer10.Panel1.ResumeLayout(False)
        Me.SplitContainer10.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer10.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.picSyncStatusExternalData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxMaintenance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxMaintenance.ResumeLayout(False)
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
