Partial Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTaskNewEdit))
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgSaveEnclosed = New System.Windows.Forms.SaveFileDialog()
        Me.dbgTaskItems = New System.Windows.Forms.DataGridView()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskStatusPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.InvolvedPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.OwnerType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OwnerPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TaskItemStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompletedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompletedBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EditTaskItem = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Editable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.popmnuRealization = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditRealization = New System.Windows.Forms.ToolStripMenuItem()
        Me.dbgTaskEnclosures = New System.Windows.Forms.DataGridView()
        Me.TaskEnclosureItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskEnclosurePicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TaskEnclosureTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.imlInProgress = New System.Windows.Forms.ImageList(Me.components)
        Me.timInProgress = New System.Windows.Forms.Timer(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbtTaskForward = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTaskBackToOwner = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtBackToRealization = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxTaskInformation = New DevExpress.XtraEditors.GroupControl()
        Me.txtTaskNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaskComments = New DevExpress.XtraRichEdit.RichEditControl()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.txtTaskTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaskDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.dtpTaskDueDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpTaskCreatedDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsTaskPrivate = New DevExpress.XtraEditors.CheckEdit()
        Me.lblTaskLocation = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblTaskLayoutNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblClipped = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbVessels = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbTaskUrgency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTaskLayoutName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtViewEnclosure = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteEnclosure = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditEnclosure = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewEnclosure = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveScenario = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtLoadScenario = New DevExpress.XtraEditors.SimpleButton()
        Me.tabDocuments = New DevExpress.XtraTab.XtraTabControl()
        Me.tabpageEnclosures = New DevExpress.XtraTab.XtraTabPage()
        Me.tabpageDocuments = New DevExpress.XtraTab.XtraTabPage()
        Me.dbgTaskDocuments = New System.Windows.Forms.DataGridView()
        Me.TaskDocumentItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskDocumentPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TaskDocumentTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbtViewDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.tabpageRoles = New DevExpress.XtraTab.XtraTabControl()
        Me.tabpageTable = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgTaskItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuRealization.SuspendLayout()
        CType(Me.dbgTaskEnclosures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTaskInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTaskInformation.SuspendLayout()
        CType(Me.txtTaskNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTaskDueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTaskDueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTaskCreatedDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTaskCreatedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsTaskPrivate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVessels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskUrgency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskLayoutName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDocuments.SuspendLayout()
        Me.tabpageEnclosures.SuspendLayout()
        Me.tabpageDocuments.SuspendLayout()
        CType(Me.dbgTaskDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.tabpageRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageRoles.SuspendLayout()
        Me.tabpageTable.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(849, 56)
        Me.panHeader.TabIndex = 7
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
        Me.panCaptions.Size = New System.Drawing.Size(756, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(4, 28)
        Me.lblSubheader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(748, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 5)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(748, 18)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage task"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Tasks_32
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
        Me.btnHelp.Location = New System.Drawing.Point(812, 5)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Task_FRM_16.ico")
        Me.imlIML.Images.SetKeyName(1, "Task_TOO_16.ico")
        Me.imlIML.Images.SetKeyName(2, "Task_NOT_16.ico")
        Me.imlIML.Images.SetKeyName(3, "Task_CON_16.ico")
        Me.imlIML.Images.SetKeyName(4, "Task_Back_16.ico")
        Me.imlIML.Images.SetKeyName(5, "Task_Forward_16.ico")
        Me.imlIML.Images.SetKeyName(6, "Doc_32_New.ico")
        Me.imlIML.Images.SetKeyName(7, "DocEdit_32_New.ico")
        Me.imlIML.Images.SetKeyName(8, "Ok_16.ico")
        Me.imlIML.Images.SetKeyName(9, "Forward_32.ico")
        Me.imlIML.Images.SetKeyName(10, "Disc35_48.png")
        Me.imlIML.Images.SetKeyName(11, "Stoper_32.png")
        Me.imlIML.Images.SetKeyName(12, "Empty_16.png")
        Me.imlIML.Images.SetKeyName(13, "Printer_16_1.png")
        Me.imlIML.Images.SetKeyName(14, "WaitAnim_32_1-1.png")
        Me.imlIML.Images.SetKeyName(15, "ArrowGreen_16.ico")
        Me.imlIML.Images.SetKeyName(16, "FolderOpen_32.png")
        Me.imlIML.Images.SetKeyName(17, "Clip_16.png")
        Me.imlIML.Images.SetKeyName(18, "ClipEdit_32.png")
        '
        'dlgSaveEnclosed
        '
        Me.dlgSaveEnclosed.Filter = "Document enclosed file | *.*"
        '
        'dbgTaskItems
        '
        Me.dbgTaskItems.AllowUserToAddRows = False
        Me.dbgTaskItems.AllowUserToDeleteRows = False
        Me.dbgTaskItems.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTaskItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTaskItems.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.dbgTaskItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgTaskItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.TaskStatusPicture, Me.InvolvedPicture, Me.OwnerType, Me.OwnerPosition, Me.StatusPicture, Me.TaskItemStatus, Me.CompletedDate, Me.CompletedBy, Me.EditTaskItem, Me.Editable})
        Me.dbgTaskItems.ContextMenuStrip = Me.popmnuRealization
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgTaskItems.DefaultCellStyle = DataGridViewCellStyle38
        Me.dbgTaskItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgTaskItems.Location = New System.Drawing.Point(0, 0)
        Me.dbgTaskItems.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTaskItems.MultiSelect = False
        Me.dbgTaskItems.Name = "dbgTaskItems"
        Me.dbgTaskItems.ReadOnly = True
        Me.dbgTaskItems.RowHeadersVisible = False
        Me.dbgTaskItems.RowHeadersWidth = 51
        Me.dbgTaskItems.RowTemplate.ReadOnly = True
        Me.dbgTaskItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTaskItems.Size = New System.Drawing.Size(819, 199)
        Me.dbgTaskItems.TabIndex = 1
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
        'TaskStatusPicture
        '
        Me.TaskStatusPicture.FillWeight = 20.0!
        Me.TaskStatusPicture.HeaderText = ""
        Me.TaskStatusPicture.MinimumWidth = 20
        Me.TaskStatusPicture.Name = "TaskStatusPicture"
        Me.TaskStatusPicture.ReadOnly = True
        Me.TaskStatusPicture.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaskStatusPicture.Width = 20
        '
        'InvolvedPicture
        '
        Me.InvolvedPicture.FillWeight = 20.0!
        Me.InvolvedPicture.HeaderText = ""
        Me.InvolvedPicture.MinimumWidth = 20
        Me.InvolvedPicture.Name = "InvolvedPicture"
        Me.InvolvedPicture.ReadOnly = True
        Me.InvolvedPicture.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InvolvedPicture.Width = 20
        '
        'OwnerType
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OwnerType.DefaultCellStyle = DataGridViewCellStyle39
        Me.OwnerType.FillWeight = 90.0!
        Me.OwnerType.HeaderText = "Role"
        Me.OwnerType.MinimumWidth = 90
        Me.OwnerType.Name = "OwnerType"
        Me.OwnerType.ReadOnly = True
        Me.OwnerType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OwnerType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OwnerType.ToolTipText = "Realization role for specified position"
        Me.OwnerType.Width = 90
        '
        'OwnerPosition
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OwnerPosition.DefaultCellStyle = DataGridViewCellStyle40
        Me.OwnerPosition.FillWeight = 150.0!
        Me.OwnerPosition.HeaderText = "Position"
        Me.OwnerPosition.MinimumWidth = 150
        Me.OwnerPosition.Name = "OwnerPosition"
        Me.OwnerPosition.ReadOnly = True
        Me.OwnerPosition.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OwnerPosition.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OwnerPosition.Width = 150
        '
        'StatusPicture
        '
        Me.StatusPicture.FillWeight = 25.0!
        Me.StatusPicture.HeaderText = ""
        Me.StatusPicture.MinimumWidth = 25
        Me.StatusPicture.Name = "StatusPicture"
        Me.StatusPicture.ReadOnly = True
        Me.StatusPicture.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatusPicture.Width = 25
        '
        'TaskItemStatus
        '
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskItemStatus.DefaultCellStyle = DataGridViewCellStyle41
        Me.TaskItemStatus.HeaderText = "Status"
        Me.TaskItemStatus.MinimumWidth = 6
        Me.TaskItemStatus.Name = "TaskItemStatus"
        Me.TaskItemStatus.ReadOnly = True
        Me.TaskItemStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaskItemStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaskItemStatus.ToolTipText = "Realization status for position"
        Me.TaskItemStatus.Width = 125
        '
        'CompletedDate
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CompletedDate.DefaultCellStyle = DataGridViewCellStyle42
        Me.CompletedDate.FillWeight = 80.0!
        Me.CompletedDate.HeaderText = "Completed"
        Me.CompletedDate.MinimumWidth = 80
        Me.CompletedDate.Name = "CompletedDate"
        Me.CompletedDate.ReadOnly = True
        Me.CompletedDate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CompletedDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CompletedDate.ToolTipText = "Date of completion for specified position"
        Me.CompletedDate.Width = 80
        '
        'CompletedBy
        '
        Me.CompletedBy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CompletedBy.DefaultCellStyle = DataGridViewCellStyle43
        Me.CompletedBy.FillWeight = 160.0!
        Me.CompletedBy.HeaderText = "Person incharged"
        Me.CompletedBy.MinimumWidth = 6
        Me.CompletedBy.Name = "CompletedBy"
        Me.CompletedBy.ReadOnly = True
        Me.CompletedBy.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CompletedBy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EditTaskItem
        '
        Me.EditTaskItem.FillWeight = 50.0!
        Me.EditTaskItem.HeaderText = "Edit"
        Me.EditTaskItem.MinimumWidth = 50
        Me.EditTaskItem.Name = "EditTaskItem"
        Me.EditTaskItem.ReadOnly = True
        Me.EditTaskItem.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EditTaskItem.Text = "Edit"
        Me.EditTaskItem.ToolTipText = "Edit or report position"
        Me.EditTaskItem.UseColumnTextForButtonValue = True
        Me.EditTaskItem.Width = 50
        '
        'Editable
        '
        Me.Editable.HeaderText = "Editable"
        Me.Editable.MinimumWidth = 6
        Me.Editable.Name = "Editable"
        Me.Editable.ReadOnly = True
        Me.Editable.Visible = False
        Me.Editable.Width = 125
        '
        'popmnuRealization
        '
        Me.popmnuRealization.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuRealization.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditRealization})
        Me.popmnuRealization.Name = "popmnuPositions"
        Me.popmnuRealization.Size = New System.Drawing.Size(109, 30)
        '
        'EditRealization
        '
        Me.EditRealization.Image = My.Resources.Resources.Wheel_24
        Me.EditRealization.Name = "EditRealization"
        Me.EditRealization.Size = New System.Drawing.Size(108, 26)
        Me.EditRealization.Text = "Edit"
        '
        'dbgTaskEnclosures
        '
        Me.dbgTaskEnclosures.AllowUserToAddRows = False
        Me.dbgTaskEnclosures.AllowUserToDeleteRows = False
        Me.dbgTaskEnclosures.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTaskEnclosures.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTaskEnclosures.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskEnclosures.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.dbgTaskEnclosures.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgTaskEnclosures.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaskEnclosureItemStamp, Me.TaskEnclosurePicture, Me.TaskEnclosureTitle})
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgTaskEnclosures.DefaultCellStyle = DataGridViewCellStyle45
        Me.dbgTaskEnclosures.Location = New System.Drawing.Point(4, 4)
        Me.dbgTaskEnclosures.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTaskEnclosures.MultiSelect = False
        Me.dbgTaskEnclosures.Name = "dbgTaskEnclosures"
        Me.dbgTaskEnclosures.ReadOnly = True
        Me.dbgTaskEnclosures.RowHeadersVisible = False
        Me.dbgTaskEnclosures.RowHeadersWidth = 51
        Me.dbgTaskEnclosures.RowTemplate.ReadOnly = True
        Me.dbgTaskEnclosures.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTaskEnclosures.Size = New System.Drawing.Size(430, 170)
        Me.dbgTaskEnclosures.TabIndex = 0
        '
        'TaskEnclosureItemStamp
        '
        Me.TaskEnclosureItemStamp.Frozen = True
        Me.TaskEnclosureItemStamp.HeaderText = "ItemStamp"
        Me.TaskEnclosureItemStamp.MinimumWidth = 6
        Me.TaskEnclosureItemStamp.Name = "TaskEnclosureItemStamp"
        Me.TaskEnclosureItemStamp.ReadOnly = True
        Me.TaskEnclosureItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaskEnclosureItemStamp.Visible = False
        Me.TaskEnclosureItemStamp.Width = 125
        '
        'TaskEnclosurePicture
        '
        Me.TaskEnclosurePicture.FillWeight = 25.0!
        Me.TaskEnclosurePicture.HeaderText = ""
        Me.TaskEnclosurePicture.MinimumWidth = 25
        Me.TaskEnclosurePicture.Name = "TaskEnclosurePicture"
        Me.TaskEnclosurePicture.ReadOnly = True
        Me.TaskEnclosurePicture.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaskEnclosurePicture.Width = 25
        '
        'TaskEnclosureTitle
        '
        Me.TaskEnclosureTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TaskEnclosureTitle.DefaultCellStyle = DataGridViewCellStyle46
        Me.TaskEnclosureTitle.HeaderText = "Enclosure title"
        Me.TaskEnclosureTitle.MinimumWidth = 100
        Me.TaskEnclosureTitle.Name = "TaskEnclosureTitle"
        Me.TaskEnclosureTitle.ReadOnly = True
        Me.TaskEnclosureTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'imlInProgress
        '
        Me.imlInProgress.ImageStream = CType(resources.GetObject("imlInProgress.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlInProgress.TransparentColor = System.Drawing.Color.Transparent
        Me.imlInProgress.Images.SetKeyName(0, "WaitAnim_32_1.png")
        Me.imlInProgress.Images.SetKeyName(1, "WaitAnim_32_2.png")
        Me.imlInProgress.Images.SetKeyName(2, "WaitAnim_32_3.png")
        Me.imlInProgress.Images.SetKeyName(3, "WaitAnim_32_4.png")
        Me.imlInProgress.Images.SetKeyName(4, "WaitAnim_32_5.png")
        Me.imlInProgress.Images.SetKeyName(5, "WaitAnim_32_6.png")
        Me.imlInProgress.Images.SetKeyName(6, "WaitAnim_32_7.png")
        Me.imlInProgress.Images.SetKeyName(7, "WaitAnim_32_8.png")
        '
        'timInProgress
        '
        '
        'ttInfo
        '
        Me.ttInfo.StripAmpersands = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttInfo.ToolTipTitle = "Managed task"
        '
        'cbtTaskForward
        '
        Me.cbtTaskForward.ImageOptions.ImageIndex = 14
        Me.cbtTaskForward.ImageOptions.ImageList = Me.imlIML
        Me.cbtTaskForward.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtTaskForward.Location = New System.Drawing.Point(565, 11)
        Me.cbtTaskForward.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTaskForward.Name = "cbtTaskForward"
        Me.cbtTaskForward.Size = New System.Drawing.Size(159, 28)
        Me.cbtTaskForward.TabIndex = 3
        Me.cbtTaskForward.Text = "Forward to realization"
        Me.cbtTaskForward.ToolTip = "Sending task to realization"
        Me.cbtTaskForward.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtTaskBackToOwner
        '
        Me.cbtTaskBackToOwner.ImageOptions.ImageIndex = 15
        Me.cbtTaskBackToOwner.ImageOptions.ImageList = Me.imlIML
        Me.cbtTaskBackToOwner.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtTaskBackToOwner.Location = New System.Drawing.Point(565, 46)
        Me.cbtTaskBackToOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTaskBackToOwner.Name = "cbtTaskBackToOwner"
        Me.cbtTaskBackToOwner.Size = New System.Drawing.Size(159, 28)
        Me.cbtTaskBackToOwner.TabIndex = 4
        Me.cbtTaskBackToOwner.Text = "Back to task owner"
        Me.cbtTaskBackToOwner.ToolTip = "Sending back task to task owner"
        Me.cbtTaskBackToOwner.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtBackToRealization
        '
        Me.cbtBackToRealization.ImageOptions.ImageIndex = 15
        Me.cbtBackToRealization.ImageOptions.ImageList = Me.imlIML
        Me.cbtBackToRealization.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtBackToRealization.Location = New System.Drawing.Point(565, 82)
        Me.cbtBackToRealization.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtBackToRealization.Name = "cbtBackToRealization"
        Me.cbtBackToRealization.Size = New System.Drawing.Size(159, 28)
        Me.cbtBackToRealization.TabIndex = 5
        Me.cbtBackToRealization.Text = "Back to realization"
        Me.cbtBackToRealization.ToolTip = "Sending again to realization"
        Me.cbtBackToRealization.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxTaskInformation
        '
        Me.TablePanel1.SetColumn(Me.gboxTaskInformation, 0)
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskNumber)
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskComments)
        Me.gboxTaskInformation.Controls.Add(Me.dtpTaskDueDate)
        Me.gboxTaskInformation.Controls.Add(Me.dtpTaskCreatedDate)
        Me.gboxTaskInformation.Controls.Add(Me.chkIsTaskPrivate)
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskTitle)
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskDescription)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskLocation)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskStatus)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskLayoutNumber)
        Me.gboxTaskInformation.Controls.Add(Me.lblClipped)
        Me.gboxTaskInformation.Controls.Add(Me.LabelControl9)
        Me.gboxTaskInformation.Controls.Add(Me.LabelControl7)
        Me.gboxTaskInformation.Controls.Add(Me.LabelControl6)
        Me.gboxTaskInformation.Controls.Add(Me.LabelControl5)
        Me.gboxTaskInformation.Controls.Add(Me.cmbVessels)
        Me.gboxTaskInformation.Controls.Add(Me.cmbTaskUrgency)
        Me.gboxTaskInformation.Controls.Add(Me.cmbTaskLayoutName)
        Me.gboxTaskInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTaskInformation.Location = New System.Drawing.Point(4, 4)
        Me.gboxTaskInformation.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxTaskInformation.Name = "gboxTaskInformation"
        Me.TablePanel1.SetRow(Me.gboxTaskInformation, 0)
        Me.gboxTaskInformation.Size = New System.Drawing.Size(847, 344)
        Me.gboxTaskInformation.TabIndex = 0
        Me.gboxTaskInformation.Text = "Task information"
        '
        'txtTaskNumber
        '
        Me.txtTaskNumber.Location = New System.Drawing.Point(7, 89)
        Me.txtTaskNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaskNumber.Name = "txtTaskNumber"
        Me.txtTaskNumber.Properties.AdvancedModeOptions.Label = "Number"
        Me.txtTaskNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.txtTaskNumber.Properties.Appearance.Options.UseFont = True
        Me.txtTaskNumber.Properties.MaxLength = 200
        Me.txtTaskNumber.Properties.ReadOnly = True
        Me.txtTaskNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTaskNumber, True)
        Me.txtTaskNumber.Size = New System.Drawing.Size(133, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskNumber, OptionsSpelling1)
        Me.txtTaskNumber.TabIndex = 85
        Me.txtTaskNumber.TabStop = False
        '
        'txtTaskComments
        '
        Me.txtTaskComments.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.txtTaskComments.Appearance.Text.Options.UseFont = True
        Me.txtTaskComments.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.txtTaskComments.Location = New System.Drawing.Point(7, 256)
        Me.txtTaskComments.Name = "txtTaskComments"
        Me.txtTaskComments.ReadOnly = True
        Me.txtTaskComments.Size = New System.Drawing.Size(586, 83)
        Me.txtTaskComments.SpellChecker = Me.SpellCheckerPOL
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskComments, OptionsSpelling2)
        Me.txtTaskComments.TabIndex = 8
        Me.txtTaskComments.Views.SimpleView.AdjustColorsToSkins = True
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'txtTaskTitle
        '
        Me.txtTaskTitle.Location = New System.Drawing.Point(148, 89)
        Me.txtTaskTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTaskTitle.Name = "txtTaskTitle"
        Me.txtTaskTitle.Properties.AdvancedModeOptions.Label = "Title"
        Me.txtTaskTitle.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.txtTaskTitle.Properties.Appearance.Options.UseFont = True
        Me.txtTaskTitle.Properties.MaxLength = 200
        Me.txtTaskTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTaskTitle, True)
        Me.txtTaskTitle.Size = New System.Drawing.Size(688, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskTitle, OptionsSpelling3)
        Me.txtTaskTitle.TabIndex = 2
        '
        'txtTaskDescription
        '
        Me.txtTaskDescription.EditValue = ""
        Me.txtTaskDescription.Location = New System.Drawing.Point(7, 143)
        Me.txtTaskDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTaskDescription.Name = "txtTaskDescription"
        Me.txtTaskDescription.Properties.AdvancedModeOptions.Label = "Description"
        Me.txtTaskDescription.Properties.MaxLength = 8000
        Me.txtTaskDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTaskDescription, True)
        Me.txtTaskDescription.Size = New System.Drawing.Size(586, 108)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTaskDescription, OptionsSpelling4)
        Me.txtTaskDescription.TabIndex = 3
        '
        'dtpTaskDueDate
        '
        Me.dtpTaskDueDate.EditValue = Nothing
        Me.dtpTaskDueDate.Location = New System.Drawing.Point(599, 299)
        Me.dtpTaskDueDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpTaskDueDate.Name = "dtpTaskDueDate"
        Me.dtpTaskDueDate.Properties.AdvancedModeOptions.Label = "Due date"
        Me.dtpTaskDueDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpTaskDueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTaskDueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpTaskDueDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpTaskDueDate.Size = New System.Drawing.Size(118, 40)
        Me.dtpTaskDueDate.TabIndex = 7
        '
        'dtpTaskCreatedDate
        '
        Me.dtpTaskCreatedDate.EditValue = Nothing
        Me.dtpTaskCreatedDate.Location = New System.Drawing.Point(599, 255)
        Me.dtpTaskCreatedDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpTaskCreatedDate.Name = "dtpTaskCreatedDate"
        Me.dtpTaskCreatedDate.Properties.AdvancedModeOptions.Label = "Date created"
        Me.dtpTaskCreatedDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpTaskCreatedDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTaskCreatedDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpTaskCreatedDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpTaskCreatedDate.Size = New System.Drawing.Size(118, 40)
        Me.dtpTaskCreatedDate.TabIndex = 6
        '
        'chkIsTaskPrivate
        '
        Me.chkIsTaskPrivate.Location = New System.Drawing.Point(729, 307)
        Me.chkIsTaskPrivate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsTaskPrivate.Name = "chkIsTaskPrivate"
        Me.chkIsTaskPrivate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsTaskPrivate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsTaskPrivate.Properties.Caption = "Is private"
        Me.chkIsTaskPrivate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsTaskPrivate.Size = New System.Drawing.Size(107, 24)
        Me.chkIsTaskPrivate.TabIndex = 5
        '
        'lblTaskLocation
        '
        Me.lblTaskLocation.Appearance.Options.UseTextOptions = True
        Me.lblTaskLocation.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblTaskLocation.AutoEllipsis = True
        Me.lblTaskLocation.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTaskLocation.Location = New System.Drawing.Point(718, 169)
        Me.lblTaskLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTaskLocation.Name = "lblTaskLocation"
        Me.lblTaskLocation.Size = New System.Drawing.Size(118, 16)
        Me.lblTaskLocation.TabIndex = 84
        Me.lblTaskLocation.Text = "-"
        '
        'lblTaskStatus
        '
        Me.lblTaskStatus.Appearance.Options.UseTextOptions = True
        Me.lblTaskStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblTaskStatus.AutoEllipsis = True
        Me.lblTaskStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTaskStatus.Location = New System.Drawing.Point(718, 145)
        Me.lblTaskStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTaskStatus.Name = "lblTaskStatus"
        Me.lblTaskStatus.Size = New System.Drawing.Size(118, 16)
        Me.lblTaskStatus.TabIndex = 83
        Me.lblTaskStatus.Text = "-"
        '
        'lblTaskLayoutNumber
        '
        Me.lblTaskLayoutNumber.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskLayoutNumber.Appearance.Options.UseBackColor = True
        Me.lblTaskLayoutNumber.Appearance.Options.UseTextOptions = True
        Me.lblTaskLayoutNumber.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblTaskLayoutNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTaskLayoutNumber.Location = New System.Drawing.Point(780, 60)
        Me.lblTaskLayoutNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTaskLayoutNumber.Name = "lblTaskLayoutNumber"
        Me.lblTaskLayoutNumber.Size = New System.Drawing.Size(56, 20)
        Me.lblTaskLayoutNumber.TabIndex = 80
        Me.lblTaskLayoutNumber.Text = "-"
        '
        'lblClipped
        '
        Me.lblClipped.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.lblClipped.Appearance.Options.UseBackColor = True
        Me.lblClipped.Appearance.Options.UseTextOptions = True
        Me.lblClipped.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblClipped.AutoEllipsis = True
        Me.lblClipped.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblClipped.Location = New System.Drawing.Point(220, 34)
        Me.lblClipped.Margin = New System.Windows.Forms.Padding(4)
        Me.lblClipped.Name = "lblClipped"
        Me.lblClipped.Size = New System.Drawing.Size(616, 20)
        Me.lblClipped.TabIndex = 79
        Me.lblClipped.Text = "-"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Location = New System.Drawing.Point(646, 169)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl9.TabIndex = 76
        Me.LabelControl9.Text = "Location:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(646, 145)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl7.TabIndex = 74
        Me.LabelControl7.Text = "Status:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(148, 62)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl6.TabIndex = 73
        Me.LabelControl6.Text = "Layout:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(148, 36)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl5.TabIndex = 72
        Me.LabelControl5.Text = "Clipped:"
        '
        'cmbVessels
        '
        Me.cmbVessels.EditValue = ""
        Me.cmbVessels.Location = New System.Drawing.Point(7, 38)
        Me.cmbVessels.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVessels.Name = "cmbVessels"
        Me.cmbVessels.Properties.AdvancedModeOptions.Label = "Vessel"
        Me.cmbVessels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbVessels.Properties.DropDownRows = 8
        Me.cmbVessels.Properties.PopupFormMinSize = New System.Drawing.Size(0, 160)
        Me.cmbVessels.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbVessels.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbVessels.Size = New System.Drawing.Size(133, 40)
        Me.cmbVessels.TabIndex = 0
        Me.cmbVessels.ToolTip = "Ships for which task will be generated"
        Me.cmbVessels.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cmbTaskUrgency
        '
        Me.cmbTaskUrgency.Location = New System.Drawing.Point(723, 255)
        Me.cmbTaskUrgency.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTaskUrgency.Name = "cmbTaskUrgency"
        Me.cmbTaskUrgency.Properties.AdvancedModeOptions.Label = "Is urgent"
        Me.cmbTaskUrgency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskUrgency.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbTaskUrgency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTaskUrgency.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTaskUrgency.Size = New System.Drawing.Size(118, 40)
        Me.cmbTaskUrgency.TabIndex = 4
        '
        'cmbTaskLayoutName
        '
        Me.cmbTaskLayoutName.Location = New System.Drawing.Point(220, 59)
        Me.cmbTaskLayoutName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTaskLayoutName.Name = "cmbTaskLayoutName"
        Me.cmbTaskLayoutName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskLayoutName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTaskLayoutName.Size = New System.Drawing.Size(557, 22)
        Me.cmbTaskLayoutName.TabIndex = 1
        '
        'cbtViewEnclosure
        '
        Me.cbtViewEnclosure.Location = New System.Drawing.Point(442, 111)
        Me.cbtViewEnclosure.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewEnclosure.Name = "cbtViewEnclosure"
        Me.cbtViewEnclosure.Size = New System.Drawing.Size(72, 28)
        Me.cbtViewEnclosure.TabIndex = 4
        Me.cbtViewEnclosure.Text = "View"
        '
        'cbtDeleteEnclosure
        '
        Me.cbtDeleteEnclosure.Location = New System.Drawing.Point(442, 75)
        Me.cbtDeleteEnclosure.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteEnclosure.Name = "cbtDeleteEnclosure"
        Me.cbtDeleteEnclosure.Size = New System.Drawing.Size(72, 28)
        Me.cbtDeleteEnclosure.TabIndex = 3
        Me.cbtDeleteEnclosure.Text = "Delete"
        '
        'cbtEditEnclosure
        '
        Me.cbtEditEnclosure.Location = New System.Drawing.Point(442, 40)
        Me.cbtEditEnclosure.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditEnclosure.Name = "cbtEditEnclosure"
        Me.cbtEditEnclosure.Size = New System.Drawing.Size(72, 28)
        Me.cbtEditEnclosure.TabIndex = 2
        Me.cbtEditEnclosure.Text = "Edit"
        '
        'cbtNewEnclosure
        '
        Me.cbtNewEnclosure.Location = New System.Drawing.Point(442, 4)
        Me.cbtNewEnclosure.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewEnclosure.Name = "cbtNewEnclosure"
        Me.cbtNewEnclosure.Size = New System.Drawing.Size(72, 28)
        Me.cbtNewEnclosure.TabIndex = 1
        Me.cbtNewEnclosure.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(665, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(759, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.ImageIndex = 13
        Me.cbtPrint.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrint.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtPrint.Location = New System.Drawing.Point(732, 81)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(111, 28)
        Me.cbtPrint.TabIndex = 6
        Me.cbtPrint.Text = "Print task"
        '
        'cbtSaveScenario
        '
        Me.cbtSaveScenario.ImageOptions.ImageIndex = 10
        Me.cbtSaveScenario.ImageOptions.ImageList = Me.imlIML
        Me.cbtSaveScenario.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSaveScenario.Location = New System.Drawing.Point(732, 11)
        Me.cbtSaveScenario.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveScenario.Name = "cbtSaveScenario"
        Me.cbtSaveScenario.Size = New System.Drawing.Size(111, 28)
        Me.cbtSaveScenario.TabIndex = 8
        Me.cbtSaveScenario.Text = "Save scenario"
        '
        'cbtLoadScenario
        '
        Me.cbtLoadScenario.ImageOptions.Image = My.Resources.Resources.TaskScenario_16
        Me.cbtLoadScenario.ImageOptions.ImageIndex = 16
        Me.cbtLoadScenario.ImageOptions.ImageList = Me.imlIML
        Me.cbtLoadScenario.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtLoadScenario.Location = New System.Drawing.Point(732, 45)
        Me.cbtLoadScenario.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadScenario.Name = "cbtLoadScenario"
        Me.cbtLoadScenario.Size = New System.Drawing.Size(111, 28)
        Me.cbtLoadScenario.TabIndex = 9
        Me.cbtLoadScenario.Text = "Load scenario"
        '
        'tabDocuments
        '
        Me.tabDocuments.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        Me.tabDocuments.Location = New System.Drawing.Point(5, 6)
        Me.tabDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.tabDocuments.Name = "tabDocuments"
        Me.tabDocuments.SelectedTabPage = Me.tabpageEnclosures
        Me.tabDocuments.Size = New System.Drawing.Size(554, 180)
        Me.tabDocuments.TabIndex = 10
        Me.tabDocuments.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageEnclosures, Me.tabpageDocuments})
        '
        'tabpageEnclosures
        '
        Me.tabpageEnclosures.Controls.Add(Me.cbtViewEnclosure)
        Me.tabpageEnclosures.Controls.Add(Me.dbgTaskEnclosures)
        Me.tabpageEnclosures.Controls.Add(Me.cbtDeleteEnclosure)
        Me.tabpageEnclosures.Controls.Add(Me.cbtNewEnclosure)
        Me.tabpageEnclosures.Controls.Add(Me.cbtEditEnclosure)
        Me.tabpageEnclosures.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpageEnclosures.Name = "tabpageEnclosures"
        Me.tabpageEnclosures.Size = New System.Drawing.Size(524, 178)
        Me.tabpageEnclosures.Text = "Enclosures"
        '
        'tabpageDocuments
        '
        Me.tabpageDocuments.Controls.Add(Me.dbgTaskDocuments)
        Me.tabpageDocuments.Controls.Add(Me.cbtViewDocument)
        Me.tabpageDocuments.Controls.Add(Me.cbtDeleteDocument)
        Me.tabpageDocuments.Controls.Add(Me.cbtNewDocument)
        Me.tabpageDocuments.Controls.Add(Me.cbtEditDocument)
        Me.tabpageDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.tabpageDocuments.Name = "tabpageDocuments"
        Me.tabpageDocuments.Size = New System.Drawing.Size(524, 178)
        Me.tabpageDocuments.Text = "Documents"
        '
        'dbgTaskDocuments
        '
        Me.dbgTaskDocuments.AllowUserToAddRows = False
        Me.dbgTaskDocuments.AllowUserToDeleteRows = False
        Me.dbgTaskDocuments.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTaskDocuments.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTaskDocuments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskDocuments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dbgTaskDocuments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgTaskDocuments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaskDocumentItemStamp, Me.TaskDocumentPicture, Me.TaskDocumentTitle})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 7.8!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgTaskDocuments.DefaultCellStyle = DataGridViewCellStyle14
        Me.dbgTaskDocuments.Location = New System.Drawing.Point(4, 4)
        Me.dbgTaskDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTaskDocuments.MultiSelect = False
        Me.dbgTaskDocuments.Name = "dbgTaskDocuments"
        Me.dbgTaskDocuments.ReadOnly = True
        Me.dbgTaskDocuments.RowHeadersVisible = False
        Me.dbgTaskDocuments.RowHeadersWidth = 51
        Me.dbgTaskDocuments.RowTemplate.ReadOnly = True
        Me.dbgTaskDocuments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTaskDocuments.Size = New System.Drawing.Size(430, 159)
        Me.dbgTaskDocuments.TabIndex = 5
        '
        'TaskDocumentItemStamp
        '
        Me.TaskDocumentItemStamp.Frozen = True
        Me.TaskDocumentItemStamp.HeaderText = "ItemStamp"
        Me.TaskDocumentItemStamp.MinimumWidth = 6
        Me.TaskDocumentItemStamp.Name = "TaskDocumentItemStamp"
        Me.TaskDocumentItemStamp.ReadOnly = True
        Me.TaskDocumentItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaskDocumentItemStamp.Visible = False
        Me.TaskDocumentItemStamp.Width = 125
        '
        'TaskDocumentPicture
        '
        Me.TaskDocumentPicture.FillWeight = 25.0!
        Me.TaskDocumentPicture.HeaderText = ""
        Me.TaskDocumentPicture.MinimumWidth = 25
        Me.TaskDocumentPicture.Name = "TaskDocumentPicture"
        Me.TaskDocumentPicture.ReadOnly = True
        Me.TaskDocumentPicture.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaskDocumentPicture.Width = 25
        '
        'TaskDocumentTitle
        '
        Me.TaskDocumentTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TaskDocumentTitle.DefaultCellStyle = DataGridViewCellStyle15
        Me.TaskDocumentTitle.HeaderText = "Document title"
        Me.TaskDocumentTitle.MinimumWidth = 100
        Me.TaskDocumentTitle.Name = "TaskDocumentTitle"
        Me.TaskDocumentTitle.ReadOnly = True
        Me.TaskDocumentTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'cbtViewDocument
        '
        Me.cbtViewDocument.Location = New System.Drawing.Point(442, 112)
        Me.cbtViewDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewDocument.Name = "cbtViewDocument"
        Me.cbtViewDocument.Size = New System.Drawing.Size(72, 28)
        Me.cbtViewDocument.TabIndex = 4
        Me.cbtViewDocument.Text = "View"
        '
        'cbtDeleteDocument
        '
        Me.cbtDeleteDocument.Location = New System.Drawing.Point(442, 76)
        Me.cbtDeleteDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteDocument.Name = "cbtDeleteDocument"
        Me.cbtDeleteDocument.Size = New System.Drawing.Size(72, 28)
        Me.cbtDeleteDocument.TabIndex = 3
        Me.cbtDeleteDocument.Text = "Delete"
        '
        'cbtNewDocument
        '
        Me.cbtNewDocument.Location = New System.Drawing.Point(442, 4)
        Me.cbtNewDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewDocument.Name = "cbtNewDocument"
        Me.cbtNewDocument.Size = New System.Drawing.Size(72, 28)
        Me.cbtNewDocument.TabIndex = 1
        Me.cbtNewDocument.Text = "New"
        '
        'cbtEditDocument
        '
        Me.cbtEditDocument.Location = New System.Drawing.Point(442, 40)
        Me.cbtEditDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditDocument.Name = "cbtEditDocument"
        Me.cbtEditDocument.Size = New System.Drawing.Size(72, 28)
        Me.cbtEditDocument.TabIndex = 2
        Me.cbtEditDocument.Text = "Edit"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(855, 867)
        Me.tabpanBase.TabIndex = 11
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.tabpageRoles)
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Controls.Add(Me.gboxTaskInformation)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 352.3991!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 206.7997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(855, 757)
        Me.TablePanel1.TabIndex = 8
        '
        'tabpageRoles
        '
        Me.TablePanel1.SetColumn(Me.tabpageRoles, 0)
        Me.tabpageRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpageRoles.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        Me.tabpageRoles.Location = New System.Drawing.Point(3, 355)
        Me.tabpageRoles.Name = "tabpageRoles"
        Me.TablePanel1.SetRow(Me.tabpageRoles, 1)
        Me.tabpageRoles.SelectedTabPage = Me.tabpageTable
        Me.tabpageRoles.Size = New System.Drawing.Size(849, 201)
        Me.tabpageRoles.TabIndex = 3
        Me.tabpageRoles.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageTable})
        '
        'tabpageTable
        '
        Me.tabpageTable.Controls.Add(Me.dbgTaskItems)
        Me.tabpageTable.Name = "tabpageTable"
        Me.tabpageTable.Size = New System.Drawing.Size(819, 199)
        Me.tabpageTable.Text = "Table"
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.tabDocuments)
        Me.PanelControl1.Controls.Add(Me.cbtTaskForward)
        Me.PanelControl1.Controls.Add(Me.cbtLoadScenario)
        Me.PanelControl1.Controls.Add(Me.cbtTaskBackToOwner)
        Me.PanelControl1.Controls.Add(Me.cbtSaveScenario)
        Me.PanelControl1.Controls.Add(Me.cbtBackToRealization)
        Me.PanelControl1.Controls.Add(Me.cbtPrint)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 562)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 2)
        Me.PanelControl1.Size = New System.Drawing.Size(849, 192)
        Me.PanelControl1.TabIndex = 2
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 817)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(855, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'FormAssistant1
        '
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgTaskNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 867)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTaskNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Task"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgTaskItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuRealization.ResumeLayout(False)
        CType(Me.dbgTaskEnclosures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTaskInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTaskInformation.ResumeLayout(False)
        CType(Me.txtTaskNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTaskDueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTaskDueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTaskCreatedDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTaskCreatedDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsTaskPrivate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVessels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskUrgency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskLayoutName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDocuments.ResumeLayout(False)
        Me.tabpageEnclosures.ResumeLayout(False)
        Me.tabpageDocuments.ResumeLayout(False)
        CType(Me.dbgTaskDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.tabpageRoles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageRoles.ResumeLayout(False)
        Me.tabpageTable.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
