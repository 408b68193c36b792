<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class popTask
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popTask))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.imlInProgress = New System.Windows.Forms.ImageList(Me.components)
        Me.timInProgress = New System.Windows.Forms.Timer(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabDocuments = New DevExpress.XtraTab.XtraTabControl()
        Me.tabpageEnclosures = New DevExpress.XtraTab.XtraTabPage()
        Me.dbgTaskEnclosures = New System.Windows.Forms.DataGridView()
        Me.TaskEnclosureItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskEnclosurePicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TaskEnclosureTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabpageDocuments = New DevExpress.XtraTab.XtraTabPage()
        Me.dbgTaskDocuments = New System.Windows.Forms.DataGridView()
        Me.TaskDocumentItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskDocumentPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TaskDocumentTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxTaskInformation = New DevExpress.XtraEditors.GroupControl()
        Me.txtTaskDescription = New System.Windows.Forms.TextBox()
        Me.lblClipped = New System.Windows.Forms.Label()
        Me.cmbVessels = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbTaskUrgency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTaskLayoutName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTaskStatus = New System.Windows.Forms.Label()
        Me.lblTaskNumber = New System.Windows.Forms.Label()
        Me.txtTaskComments = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTaskLocation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTaskLayoutNumber = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpTaskDueDate = New System.Windows.Forms.DateTimePicker()
        Me.txtTaskTitle = New System.Windows.Forms.TextBox()
        Me.dtpTaskCreatedDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkIsTaskPrivate = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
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
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDocuments.SuspendLayout()
        Me.tabpageEnclosures.SuspendLayout()
        CType(Me.dbgTaskEnclosures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageDocuments.SuspendLayout()
        CType(Me.dbgTaskDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTaskInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTaskInformation.SuspendLayout()
        CType(Me.cmbVessels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskUrgency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskLayoutName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgTaskItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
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
        'ttInfo
        '
        Me.ttInfo.StripAmpersands = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttInfo.ToolTipTitle = "Managed task"
        '
        'tabDocuments
        '
        Me.tabDocuments.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Bottom
        Me.tabDocuments.Location = New System.Drawing.Point(4, 432)
        Me.tabDocuments.Name = "tabDocuments"
        Me.tabDocuments.SelectedTabPage = Me.tabpageEnclosures
        Me.tabDocuments.Size = New System.Drawing.Size(724, 154)
        Me.tabDocuments.TabIndex = 13
        Me.tabDocuments.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageEnclosures, Me.tabpageDocuments})
        '
        'tabpageEnclosures
        '
        Me.tabpageEnclosures.Controls.Add(Me.dbgTaskEnclosures)
        Me.tabpageEnclosures.Name = "tabpageEnclosures"
        Me.tabpageEnclosures.Size = New System.Drawing.Size(696, 148)
        Me.tabpageEnclosures.Text = "Enclosures"
        '
        'dbgTaskEnclosures
        '
        Me.dbgTaskEnclosures.AllowUserToAddRows = False
        Me.dbgTaskEnclosures.AllowUserToDeleteRows = False
        Me.dbgTaskEnclosures.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTaskEnclosures.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTaskEnclosures.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskEnclosures.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dbgTaskEnclosures.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgTaskEnclosures.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaskEnclosureItemStamp, Me.TaskEnclosurePicture, Me.TaskEnclosureTitle})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgTaskEnclosures.DefaultCellStyle = DataGridViewCellStyle10
        Me.dbgTaskEnclosures.Location = New System.Drawing.Point(3, 4)
        Me.dbgTaskEnclosures.MultiSelect = False
        Me.dbgTaskEnclosures.Name = "dbgTaskEnclosures"
        Me.dbgTaskEnclosures.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskEnclosures.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dbgTaskEnclosures.RowHeadersVisible = False
        Me.dbgTaskEnclosures.RowTemplate.ReadOnly = True
        Me.dbgTaskEnclosures.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTaskEnclosures.Size = New System.Drawing.Size(690, 141)
        Me.dbgTaskEnclosures.TabIndex = 0
        '
        'TaskEnclosureItemStamp
        '
        Me.TaskEnclosureItemStamp.Frozen = True
        Me.TaskEnclosureItemStamp.HeaderText = "ItemStamp"
        Me.TaskEnclosureItemStamp.Name = "TaskEnclosureItemStamp"
        Me.TaskEnclosureItemStamp.ReadOnly = True
        Me.TaskEnclosureItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaskEnclosureItemStamp.Visible = False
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TaskEnclosureTitle.DefaultCellStyle = DataGridViewCellStyle12
        Me.TaskEnclosureTitle.HeaderText = "Enclosure title"
        Me.TaskEnclosureTitle.MinimumWidth = 100
        Me.TaskEnclosureTitle.Name = "TaskEnclosureTitle"
        Me.TaskEnclosureTitle.ReadOnly = True
        Me.TaskEnclosureTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'tabpageDocuments
        '
        Me.tabpageDocuments.Controls.Add(Me.dbgTaskDocuments)
        Me.tabpageDocuments.Name = "tabpageDocuments"
        Me.tabpageDocuments.Size = New System.Drawing.Size(696, 148)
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
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskDocuments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dbgTaskDocuments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgTaskDocuments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaskDocumentItemStamp, Me.TaskDocumentPicture, Me.TaskDocumentTitle})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgTaskDocuments.DefaultCellStyle = DataGridViewCellStyle14
        Me.dbgTaskDocuments.Location = New System.Drawing.Point(3, 3)
        Me.dbgTaskDocuments.MultiSelect = False
        Me.dbgTaskDocuments.Name = "dbgTaskDocuments"
        Me.dbgTaskDocuments.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskDocuments.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dbgTaskDocuments.RowHeadersVisible = False
        Me.dbgTaskDocuments.RowTemplate.ReadOnly = True
        Me.dbgTaskDocuments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTaskDocuments.Size = New System.Drawing.Size(690, 142)
        Me.dbgTaskDocuments.TabIndex = 5
        '
        'TaskDocumentItemStamp
        '
        Me.TaskDocumentItemStamp.Frozen = True
        Me.TaskDocumentItemStamp.HeaderText = "ItemStamp"
        Me.TaskDocumentItemStamp.Name = "TaskDocumentItemStamp"
        Me.TaskDocumentItemStamp.ReadOnly = True
        Me.TaskDocumentItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaskDocumentItemStamp.Visible = False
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TaskDocumentTitle.DefaultCellStyle = DataGridViewCellStyle2
        Me.TaskDocumentTitle.HeaderText = "Document title"
        Me.TaskDocumentTitle.MinimumWidth = 100
        Me.TaskDocumentTitle.Name = "TaskDocumentTitle"
        Me.TaskDocumentTitle.ReadOnly = True
        Me.TaskDocumentTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'gboxTaskInformation
        '
        Me.gboxTaskInformation.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxTaskInformation.AppearanceCaption.Options.UseFont = True
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskDescription)
        Me.gboxTaskInformation.Controls.Add(Me.lblClipped)
        Me.gboxTaskInformation.Controls.Add(Me.cmbVessels)
        Me.gboxTaskInformation.Controls.Add(Me.Label12)
        Me.gboxTaskInformation.Controls.Add(Me.Label11)
        Me.gboxTaskInformation.Controls.Add(Me.cmbTaskUrgency)
        Me.gboxTaskInformation.Controls.Add(Me.cmbTaskLayoutName)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskStatus)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskNumber)
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskComments)
        Me.gboxTaskInformation.Controls.Add(Me.Label2)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskLocation)
        Me.gboxTaskInformation.Controls.Add(Me.Label1)
        Me.gboxTaskInformation.Controls.Add(Me.Label10)
        Me.gboxTaskInformation.Controls.Add(Me.lblTaskLayoutNumber)
        Me.gboxTaskInformation.Controls.Add(Me.Label9)
        Me.gboxTaskInformation.Controls.Add(Me.Label7)
        Me.gboxTaskInformation.Controls.Add(Me.Label3)
        Me.gboxTaskInformation.Controls.Add(Me.dtpTaskDueDate)
        Me.gboxTaskInformation.Controls.Add(Me.txtTaskTitle)
        Me.gboxTaskInformation.Controls.Add(Me.dtpTaskCreatedDate)
        Me.gboxTaskInformation.Controls.Add(Me.Label4)
        Me.gboxTaskInformation.Controls.Add(Me.Label6)
        Me.gboxTaskInformation.Controls.Add(Me.chkIsTaskPrivate)
        Me.gboxTaskInformation.Controls.Add(Me.Label5)
        Me.gboxTaskInformation.Controls.Add(Me.Label8)
        Me.gboxTaskInformation.Location = New System.Drawing.Point(4, 3)
        Me.gboxTaskInformation.Name = "gboxTaskInformation"
        Me.gboxTaskInformation.Size = New System.Drawing.Size(724, 268)
        Me.gboxTaskInformation.TabIndex = 11
        Me.gboxTaskInformation.Text = "Task information"
        '
        'txtTaskDescription
        '
        Me.txtTaskDescription.Location = New System.Drawing.Point(73, 113)
        Me.txtTaskDescription.MaxLength = 8000
        Me.txtTaskDescription.Multiline = True
        Me.txtTaskDescription.Name = "txtTaskDescription"
        Me.txtTaskDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTaskDescription.Size = New System.Drawing.Size(486, 67)
        Me.txtTaskDescription.TabIndex = 3
        '
        'lblClipped
        '
        Me.lblClipped.Location = New System.Drawing.Point(251, 29)
        Me.lblClipped.Name = "lblClipped"
        Me.lblClipped.Size = New System.Drawing.Size(455, 17)
        Me.lblClipped.TabIndex = 69
        '
        'cmbVessels
        '
        Me.cmbVessels.EditValue = ""
        Me.cmbVessels.Location = New System.Drawing.Point(74, 26)
        Me.cmbVessels.Name = "cmbVessels"
        Me.cmbVessels.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbVessels.Properties.DropDownRows = 8
        Me.cmbVessels.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbVessels.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbVessels.Size = New System.Drawing.Size(123, 20)
        Me.cmbVessels.TabIndex = 0
        Me.cmbVessels.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.cmbVessels.ToolTipTitle = "Ships for which task will be generated"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(200, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Clipped:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(21, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "Vessels:"
        '
        'cmbTaskUrgency
        '
        Me.cmbTaskUrgency.Location = New System.Drawing.Point(616, 136)
        Me.cmbTaskUrgency.Name = "cmbTaskUrgency"
        Me.cmbTaskUrgency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskUrgency.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbTaskUrgency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTaskUrgency.Size = New System.Drawing.Size(90, 20)
        Me.cmbTaskUrgency.TabIndex = 4
        '
        'cmbTaskLayoutName
        '
        Me.cmbTaskLayoutName.Location = New System.Drawing.Point(251, 55)
        Me.cmbTaskLayoutName.Name = "cmbTaskLayoutName"
        Me.cmbTaskLayoutName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskLayoutName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTaskLayoutName.Size = New System.Drawing.Size(415, 20)
        Me.cmbTaskLayoutName.TabIndex = 1
        '
        'lblTaskStatus
        '
        Me.lblTaskStatus.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskStatus.Location = New System.Drawing.Point(616, 112)
        Me.lblTaskStatus.Name = "lblTaskStatus"
        Me.lblTaskStatus.Size = New System.Drawing.Size(90, 20)
        Me.lblTaskStatus.TabIndex = 65
        Me.lblTaskStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTaskNumber
        '
        Me.lblTaskNumber.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTaskNumber.Location = New System.Drawing.Point(74, 54)
        Me.lblTaskNumber.Name = "lblTaskNumber"
        Me.lblTaskNumber.Size = New System.Drawing.Size(123, 20)
        Me.lblTaskNumber.TabIndex = 16
        Me.lblTaskNumber.Text = "VSL001-TA-5001"
        Me.lblTaskNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaskComments
        '
        Me.txtTaskComments.Location = New System.Drawing.Point(73, 186)
        Me.txtTaskComments.MaxLength = 8000
        Me.txtTaskComments.Name = "txtTaskComments"
        Me.txtTaskComments.ReadOnly = True
        Me.txtTaskComments.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtTaskComments.Size = New System.Drawing.Size(486, 76)
        Me.txtTaskComments.TabIndex = 5
        Me.txtTaskComments.TabStop = False
        Me.txtTaskComments.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Number: "
        '
        'lblTaskLocation
        '
        Me.lblTaskLocation.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTaskLocation.Location = New System.Drawing.Point(616, 160)
        Me.lblTaskLocation.Name = "lblTaskLocation"
        Me.lblTaskLocation.Size = New System.Drawing.Size(90, 20)
        Me.lblTaskLocation.TabIndex = 63
        Me.lblTaskLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(203, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Layout:"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(556, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 20)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Location: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaskLayoutNumber
        '
        Me.lblTaskLayoutNumber.BackColor = System.Drawing.SystemColors.Window
        Me.lblTaskLayoutNumber.Location = New System.Drawing.Point(672, 54)
        Me.lblTaskLayoutNumber.Name = "lblTaskLayoutNumber"
        Me.lblTaskLayoutNumber.Size = New System.Drawing.Size(35, 20)
        Me.lblTaskLayoutNumber.TabIndex = 18
        Me.lblTaskLayoutNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(39, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Log:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(559, 237)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 19)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Due date: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(35, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Title: "
        '
        'dtpTaskDueDate
        '
        Me.dtpTaskDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTaskDueDate.Location = New System.Drawing.Point(616, 237)
        Me.dtpTaskDueDate.Name = "dtpTaskDueDate"
        Me.dtpTaskDueDate.Size = New System.Drawing.Size(90, 20)
        Me.dtpTaskDueDate.TabIndex = 7
        Me.dtpTaskDueDate.Tag = ""
        '
        'txtTaskTitle
        '
        Me.txtTaskTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTaskTitle.Location = New System.Drawing.Point(74, 82)
        Me.txtTaskTitle.MaxLength = 200
        Me.txtTaskTitle.Name = "txtTaskTitle"
        Me.txtTaskTitle.Size = New System.Drawing.Size(633, 20)
        Me.txtTaskTitle.TabIndex = 2
        '
        'dtpTaskCreatedDate
        '
        Me.dtpTaskCreatedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTaskCreatedDate.Location = New System.Drawing.Point(616, 211)
        Me.dtpTaskCreatedDate.Name = "dtpTaskCreatedDate"
        Me.dtpTaskCreatedDate.Size = New System.Drawing.Size(90, 20)
        Me.dtpTaskCreatedDate.TabIndex = 6
        Me.dtpTaskCreatedDate.Tag = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Description:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(566, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 19)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Created: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIsTaskPrivate
        '
        Me.chkIsTaskPrivate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsTaskPrivate.Location = New System.Drawing.Point(632, 188)
        Me.chkIsTaskPrivate.Name = "chkIsTaskPrivate"
        Me.chkIsTaskPrivate.Size = New System.Drawing.Size(74, 17)
        Me.chkIsTaskPrivate.TabIndex = 5
        Me.chkIsTaskPrivate.Text = "Is private"
        Me.chkIsTaskPrivate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsTaskPrivate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(575, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Status: "
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(556, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 20)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "Urgency: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dbgTaskItems
        '
        Me.dbgTaskItems.AllowUserToAddRows = False
        Me.dbgTaskItems.AllowUserToDeleteRows = False
        Me.dbgTaskItems.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dbgTaskItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbgTaskItems.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dbgTaskItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbgTaskItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemStamp, Me.TaskStatusPicture, Me.InvolvedPicture, Me.OwnerType, Me.OwnerPosition, Me.StatusPicture, Me.TaskItemStatus, Me.CompletedDate, Me.CompletedBy})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgTaskItems.DefaultCellStyle = DataGridViewCellStyle4
        Me.dbgTaskItems.Location = New System.Drawing.Point(4, 275)
        Me.dbgTaskItems.MultiSelect = False
        Me.dbgTaskItems.Name = "dbgTaskItems"
        Me.dbgTaskItems.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dbgTaskItems.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dbgTaskItems.RowHeadersVisible = False
        Me.dbgTaskItems.RowTemplate.ReadOnly = True
        Me.dbgTaskItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgTaskItems.Size = New System.Drawing.Size(724, 153)
        Me.dbgTaskItems.TabIndex = 12
        '
        'ItemStamp
        '
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.ReadOnly = True
        Me.ItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemStamp.Visible = False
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OwnerType.DefaultCellStyle = DataGridViewCellStyle6
        Me.OwnerType.FillWeight = 90.0!
        Me.OwnerType.HeaderText = "Realization"
        Me.OwnerType.MinimumWidth = 90
        Me.OwnerType.Name = "OwnerType"
        Me.OwnerType.ReadOnly = True
        Me.OwnerType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OwnerType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OwnerType.ToolTipText = "Realization kind for specified position"
        Me.OwnerType.Width = 90
        '
        'OwnerPosition
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OwnerPosition.DefaultCellStyle = DataGridViewCellStyle7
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaskItemStatus.DefaultCellStyle = DataGridViewCellStyle8
        Me.TaskItemStatus.HeaderText = "Status"
        Me.TaskItemStatus.Name = "TaskItemStatus"
        Me.TaskItemStatus.ReadOnly = True
        Me.TaskItemStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaskItemStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaskItemStatus.ToolTipText = "Realization status for position"
        '
        'CompletedDate
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CompletedDate.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CompletedBy.DefaultCellStyle = DataGridViewCellStyle16
        Me.CompletedBy.FillWeight = 160.0!
        Me.CompletedBy.HeaderText = "Person incharged"
        Me.CompletedBy.Name = "CompletedBy"
        Me.CompletedBy.ReadOnly = True
        Me.CompletedBy.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CompletedBy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'popTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 587)
        Me.Controls.Add(Me.tabDocuments)
        Me.Controls.Add(Me.gboxTaskInformation)
        Me.Controls.Add(Me.dbgTaskItems)
        Me.Name = "popTask"
        Me.Opacity = 0.9R
        Me.Text = "popTask"
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDocuments.ResumeLayout(False)
        Me.tabpageEnclosures.ResumeLayout(False)
        CType(Me.dbgTaskEnclosures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageDocuments.ResumeLayout(False)
        CType(Me.dbgTaskDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTaskInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTaskInformation.ResumeLayout(False)
        Me.gboxTaskInformation.PerformLayout()
        CType(Me.cmbVessels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskUrgency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskLayoutName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgTaskItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents provErrEntry As ErrorProvider
    Friend WithEvents imlIML As System.Windows.Forms.ImageList
    Friend WithEvents imlInProgress As System.Windows.Forms.ImageList
    Friend WithEvents timInProgress As System.Windows.Forms.Timer
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents tabDocuments As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageEnclosures As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents dbgTaskEnclosures As System.Windows.Forms.DataGridView
    Friend WithEvents TaskEnclosureItemStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaskEnclosurePicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TaskEnclosureTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabpageDocuments As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents dbgTaskDocuments As System.Windows.Forms.DataGridView
    Friend WithEvents TaskDocumentItemStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaskDocumentPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TaskDocumentTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gboxTaskInformation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtTaskDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblClipped As System.Windows.Forms.Label
    Friend WithEvents cmbVessels As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbTaskUrgency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTaskLayoutName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTaskStatus As System.Windows.Forms.Label
    Friend WithEvents lblTaskNumber As System.Windows.Forms.Label
    Friend WithEvents txtTaskComments As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTaskLocation As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTaskLayoutNumber As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTaskDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTaskTitle As System.Windows.Forms.TextBox
    Friend WithEvents dtpTaskCreatedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkIsTaskPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dbgTaskItems As System.Windows.Forms.DataGridView
    Friend WithEvents ItemStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaskStatusPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents InvolvedPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents OwnerType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OwnerPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TaskItemStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompletedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompletedBy As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
