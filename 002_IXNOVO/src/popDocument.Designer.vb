<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class popDocument
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popDocument))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gboxVersions = New DevExpress.XtraEditors.GroupControl()
        Me.dbgDocumentVersions = New System.Windows.Forms.DataGridView()
        Me.popmnuDocuments = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDocumentVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.gboxActualVersion = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.chkIsActiveInDateRange = New System.Windows.Forms.CheckBox()
        Me.cmbDocumentIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbUrgency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocumentGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocumentLocation = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSaveDocumentFile = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDocumentName = New System.Windows.Forms.TextBox()
        Me.lblDocumentLastVersionFile = New System.Windows.Forms.LinkLabel()
        Me.txtReferenceNumber = New System.Windows.Forms.TextBox()
        Me.txtDocumentKeywords = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPlaceBeginCaption = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDocumentVersionNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpDocumentVersionDate = New System.Windows.Forms.DateTimePicker()
        Me.txtDocumentDescription = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblRemarksCaption = New System.Windows.Forms.Label()
        Me.lblVoyageOwnerCaption = New System.Windows.Forms.Label()
        Me.dtpExpiryDate = New System.Windows.Forms.DateTimePicker()
        Me.chkIsExpiryDate = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDocumentVersionMatrix = New System.Windows.Forms.ComboBox()
        Me.lblDocumentGroupPrefix = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDocumentLastModified = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgSaveEnclosed = New System.Windows.Forms.SaveFileDialog()
        Me.ItemStamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsDeletedPicture = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DocumentVersionNumber = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DocumentVersionDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gboxVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxVersions.SuspendLayout()
        CType(Me.dbgDocumentVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuDocuments.SuspendLayout()
        CType(Me.gboxActualVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxActualVersion.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbDocumentIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUrgency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocumentGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocumentLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxVersions
        '
        Me.gboxVersions.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxVersions.AppearanceCaption.Options.UseFont = True
        Me.gboxVersions.Controls.Add(Me.dbgDocumentVersions)
        Me.gboxVersions.Location = New System.Drawing.Point(3, 363)
        Me.gboxVersions.Name = "gboxVersions"
        Me.gboxVersions.Size = New System.Drawing.Size(516, 186)
        Me.gboxVersions.TabIndex = 3
        Me.gboxVersions.Text = "Document versions"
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!)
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dbgDocumentVersions.DefaultCellStyle = DataGridViewCellStyle2
        Me.dbgDocumentVersions.Location = New System.Drawing.Point(5, 24)
        Me.dbgDocumentVersions.MultiSelect = False
        Me.dbgDocumentVersions.Name = "dbgDocumentVersions"
        Me.dbgDocumentVersions.ReadOnly = True
        Me.dbgDocumentVersions.RowHeadersVisible = False
        Me.dbgDocumentVersions.RowTemplate.ReadOnly = True
        Me.dbgDocumentVersions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbgDocumentVersions.Size = New System.Drawing.Size(497, 157)
        Me.dbgDocumentVersions.TabIndex = 0
        '
        'popmnuDocuments
        '
        Me.popmnuDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDocumentVersion, Me.ToolStripSeparator1, Me.NewDocumentVersion, Me.EditDocumentVersion, Me.DeleteDocumentVersion})
        Me.popmnuDocuments.Name = "popmnuPositions"
        Me.popmnuDocuments.Size = New System.Drawing.Size(207, 98)
        '
        'ViewDocumentVersion
        '
        Me.ViewDocumentVersion.Image = My.Resources.Resources.Info_32
        Me.ViewDocumentVersion.Name = "ViewDocumentVersion"
        Me.ViewDocumentVersion.Size = New System.Drawing.Size(206, 22)
        Me.ViewDocumentVersion.Text = "View document version"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(203, 6)
        '
        'NewDocumentVersion
        '
        Me.NewDocumentVersion.Image = My.Resources.Resources.Doc_32
        Me.NewDocumentVersion.Name = "NewDocumentVersion"
        Me.NewDocumentVersion.Size = New System.Drawing.Size(206, 22)
        Me.NewDocumentVersion.Text = "New document version"
        '
        'EditDocumentVersion
        '
        Me.EditDocumentVersion.Image = My.Resources.Resources.Wheel_24
        Me.EditDocumentVersion.Name = "EditDocumentVersion"
        Me.EditDocumentVersion.Size = New System.Drawing.Size(206, 22)
        Me.EditDocumentVersion.Text = "Edit document version"
        '
        'DeleteDocumentVersion
        '
        Me.DeleteDocumentVersion.Image = My.Resources.Resources.Cross_32
        Me.DeleteDocumentVersion.Name = "DeleteDocumentVersion"
        Me.DeleteDocumentVersion.Size = New System.Drawing.Size(206, 22)
        Me.DeleteDocumentVersion.Text = "Delete document version"
        '
        'gboxActualVersion
        '
        Me.gboxActualVersion.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxActualVersion.AppearanceCaption.Options.UseFont = True
        Me.gboxActualVersion.Controls.Add(Me.PanelControl1)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentIncharged)
        Me.gboxActualVersion.Controls.Add(Me.cmbUrgency)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentGroup)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentLocation)
        Me.gboxActualVersion.Controls.Add(Me.cbtSaveDocumentFile)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentName)
        Me.gboxActualVersion.Controls.Add(Me.lblDocumentLastVersionFile)
        Me.gboxActualVersion.Controls.Add(Me.txtReferenceNumber)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentKeywords)
        Me.gboxActualVersion.Controls.Add(Me.Label4)
        Me.gboxActualVersion.Controls.Add(Me.lblPlaceBeginCaption)
        Me.gboxActualVersion.Controls.Add(Me.Label10)
        Me.gboxActualVersion.Controls.Add(Me.Label1)
        Me.gboxActualVersion.Controls.Add(Me.Label9)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentVersionNumber)
        Me.gboxActualVersion.Controls.Add(Me.Label2)
        Me.gboxActualVersion.Controls.Add(Me.Label8)
        Me.gboxActualVersion.Controls.Add(Me.dtpDocumentVersionDate)
        Me.gboxActualVersion.Controls.Add(Me.txtDocumentDescription)
        Me.gboxActualVersion.Controls.Add(Me.Label6)
        Me.gboxActualVersion.Controls.Add(Me.lblRemarksCaption)
        Me.gboxActualVersion.Controls.Add(Me.lblVoyageOwnerCaption)
        Me.gboxActualVersion.Controls.Add(Me.dtpExpiryDate)
        Me.gboxActualVersion.Controls.Add(Me.chkIsExpiryDate)
        Me.gboxActualVersion.Controls.Add(Me.Label3)
        Me.gboxActualVersion.Controls.Add(Me.cmbDocumentVersionMatrix)
        Me.gboxActualVersion.Controls.Add(Me.lblDocumentGroupPrefix)
        Me.gboxActualVersion.Controls.Add(Me.Label5)
        Me.gboxActualVersion.Controls.Add(Me.lblDocumentLastModified)
        Me.gboxActualVersion.Controls.Add(Me.Label7)
        Me.gboxActualVersion.Location = New System.Drawing.Point(3, 3)
        Me.gboxActualVersion.Name = "gboxActualVersion"
        Me.gboxActualVersion.Size = New System.Drawing.Size(516, 356)
        Me.gboxActualVersion.TabIndex = 2
        Me.gboxActualVersion.Text = "Document information"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.dtpFromDate)
        Me.PanelControl1.Controls.Add(Me.dtpToDate)
        Me.PanelControl1.Controls.Add(Me.chkIsActiveInDateRange)
        Me.PanelControl1.Location = New System.Drawing.Point(245, 103)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(266, 53)
        Me.PanelControl1.TabIndex = 7
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(143, 3)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpFromDate.TabIndex = 1
        Me.dtpFromDate.Tag = "2"
        '
        'dtpToDate
        '
        Me.dtpToDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(143, 29)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpToDate.TabIndex = 2
        Me.dtpToDate.Tag = "2"
        '
        'chkIsActiveInDateRange
        '
        Me.chkIsActiveInDateRange.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActiveInDateRange.Location = New System.Drawing.Point(6, 10)
        Me.chkIsActiveInDateRange.Name = "chkIsActiveInDateRange"
        Me.chkIsActiveInDateRange.Size = New System.Drawing.Size(121, 33)
        Me.chkIsActiveInDateRange.TabIndex = 0
        Me.chkIsActiveInDateRange.Text = "Document active in date range only"
        Me.chkIsActiveInDateRange.UseVisualStyleBackColor = True
        '
        'cmbDocumentIncharged
        '
        Me.cmbDocumentIncharged.Location = New System.Drawing.Point(86, 268)
        Me.cmbDocumentIncharged.Name = "cmbDocumentIncharged"
        Me.cmbDocumentIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentIncharged.Size = New System.Drawing.Size(131, 20)
        Me.cmbDocumentIncharged.TabIndex = 12
        '
        'cmbUrgency
        '
        Me.cmbUrgency.Location = New System.Drawing.Point(406, 242)
        Me.cmbUrgency.Name = "cmbUrgency"
        Me.cmbUrgency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUrgency.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbUrgency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUrgency.Size = New System.Drawing.Size(82, 20)
        Me.cmbUrgency.TabIndex = 11
        '
        'cmbDocumentGroup
        '
        Me.cmbDocumentGroup.Location = New System.Drawing.Point(86, 215)
        Me.cmbDocumentGroup.Name = "cmbDocumentGroup"
        Me.cmbDocumentGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentGroup.Size = New System.Drawing.Size(235, 20)
        Me.cmbDocumentGroup.TabIndex = 9
        '
        'cmbDocumentLocation
        '
        Me.cmbDocumentLocation.Location = New System.Drawing.Point(86, 242)
        Me.cmbDocumentLocation.Name = "cmbDocumentLocation"
        Me.cmbDocumentLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocumentLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDocumentLocation.Size = New System.Drawing.Size(235, 20)
        Me.cmbDocumentLocation.TabIndex = 10
        '
        'cbtSaveDocumentFile
        '
        Me.cbtSaveDocumentFile.Location = New System.Drawing.Point(188, 328)
        Me.cbtSaveDocumentFile.Name = "cbtSaveDocumentFile"
        Me.cbtSaveDocumentFile.Size = New System.Drawing.Size(135, 23)
        Me.cbtSaveDocumentFile.TabIndex = 15
        Me.cbtSaveDocumentFile.Text = "Save last version file..."
        '
        'txtDocumentName
        '
        Me.txtDocumentName.Location = New System.Drawing.Point(86, 26)
        Me.txtDocumentName.MaxLength = 200
        Me.txtDocumentName.Name = "txtDocumentName"
        Me.txtDocumentName.Size = New System.Drawing.Size(402, 21)
        Me.txtDocumentName.TabIndex = 0
        Me.txtDocumentName.Tag = "1"
        '
        'lblDocumentLastVersionFile
        '
        Me.lblDocumentLastVersionFile.Location = New System.Drawing.Point(7, 329)
        Me.lblDocumentLastVersionFile.Name = "lblDocumentLastVersionFile"
        Me.lblDocumentLastVersionFile.Size = New System.Drawing.Size(180, 20)
        Me.lblDocumentLastVersionFile.TabIndex = 14
        Me.lblDocumentLastVersionFile.TabStop = True
        Me.lblDocumentLastVersionFile.Tag = "2"
        Me.lblDocumentLastVersionFile.Text = "Document last version enclosed file"
        Me.lblDocumentLastVersionFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReferenceNumber
        '
        Me.txtReferenceNumber.Location = New System.Drawing.Point(86, 51)
        Me.txtReferenceNumber.MaxLength = 20
        Me.txtReferenceNumber.Name = "txtReferenceNumber"
        Me.txtReferenceNumber.Size = New System.Drawing.Size(153, 21)
        Me.txtReferenceNumber.TabIndex = 1
        Me.txtReferenceNumber.Tag = "1"
        '
        'txtDocumentKeywords
        '
        Me.txtDocumentKeywords.Location = New System.Drawing.Point(86, 306)
        Me.txtDocumentKeywords.MaxLength = 200
        Me.txtDocumentKeywords.Name = "txtDocumentKeywords"
        Me.txtDocumentKeywords.Size = New System.Drawing.Size(402, 21)
        Me.txtDocumentKeywords.TabIndex = 13
        Me.txtDocumentKeywords.Tag = "1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 306)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 19)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Keywords:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlaceBeginCaption
        '
        Me.lblPlaceBeginCaption.Location = New System.Drawing.Point(10, 26)
        Me.lblPlaceBeginCaption.Name = "lblPlaceBeginCaption"
        Me.lblPlaceBeginCaption.Size = New System.Drawing.Size(72, 19)
        Me.lblPlaceBeginCaption.TabIndex = 22
        Me.lblPlaceBeginCaption.Text = "Name:"
        Me.lblPlaceBeginCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 19)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Reference no:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 19)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Actual version:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(17, 268)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 20)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Incharged:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDocumentVersionNumber
        '
        Me.txtDocumentVersionNumber.Location = New System.Drawing.Point(86, 77)
        Me.txtDocumentVersionNumber.MaxLength = 20
        Me.txtDocumentVersionNumber.Name = "txtDocumentVersionNumber"
        Me.txtDocumentVersionNumber.Size = New System.Drawing.Size(153, 21)
        Me.txtDocumentVersionNumber.TabIndex = 2
        Me.txtDocumentVersionNumber.Tag = "1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(270, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 19)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Actual version date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(338, 241)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 20)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Urgency:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDocumentVersionDate
        '
        Me.dtpDocumentVersionDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpDocumentVersionDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpDocumentVersionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDocumentVersionDate.Location = New System.Drawing.Point(388, 52)
        Me.dtpDocumentVersionDate.Name = "dtpDocumentVersionDate"
        Me.dtpDocumentVersionDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpDocumentVersionDate.TabIndex = 4
        Me.dtpDocumentVersionDate.Tag = "2"
        '
        'txtDocumentDescription
        '
        Me.txtDocumentDescription.Location = New System.Drawing.Point(86, 160)
        Me.txtDocumentDescription.MaxLength = 8000
        Me.txtDocumentDescription.Multiline = True
        Me.txtDocumentDescription.Name = "txtDocumentDescription"
        Me.txtDocumentDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocumentDescription.Size = New System.Drawing.Size(402, 48)
        Me.txtDocumentDescription.TabIndex = 8
        Me.txtDocumentDescription.Tag = "1"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(17, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 20)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Location:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemarksCaption
        '
        Me.lblRemarksCaption.Location = New System.Drawing.Point(10, 161)
        Me.lblRemarksCaption.Name = "lblRemarksCaption"
        Me.lblRemarksCaption.Size = New System.Drawing.Size(72, 19)
        Me.lblRemarksCaption.TabIndex = 28
        Me.lblRemarksCaption.Text = "Description:"
        Me.lblRemarksCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVoyageOwnerCaption
        '
        Me.lblVoyageOwnerCaption.Location = New System.Drawing.Point(5, 215)
        Me.lblVoyageOwnerCaption.Name = "lblVoyageOwnerCaption"
        Me.lblVoyageOwnerCaption.Size = New System.Drawing.Size(75, 19)
        Me.lblVoyageOwnerCaption.TabIndex = 30
        Me.lblVoyageOwnerCaption.Text = "Group:"
        Me.lblVoyageOwnerCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpExpiryDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtpExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpiryDate.Location = New System.Drawing.Point(388, 78)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpExpiryDate.TabIndex = 6
        Me.dtpExpiryDate.Tag = "2"
        '
        'chkIsExpiryDate
        '
        Me.chkIsExpiryDate.AutoSize = True
        Me.chkIsExpiryDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsExpiryDate.Location = New System.Drawing.Point(284, 82)
        Me.chkIsExpiryDate.Name = "chkIsExpiryDate"
        Me.chkIsExpiryDate.Size = New System.Drawing.Size(93, 17)
        Me.chkIsExpiryDate.TabIndex = 5
        Me.chkIsExpiryDate.Text = "Is expiry date"
        Me.chkIsExpiryDate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(334, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 19)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Group prefix:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDocumentVersionMatrix
        '
        Me.cmbDocumentVersionMatrix.FormattingEnabled = True
        Me.cmbDocumentVersionMatrix.Items.AddRange(New Object() {"*", "**", "***", "V. *", "V. **", "V. ***", "Ver. *", "Ver. **", "Ver. ***"})
        Me.cmbDocumentVersionMatrix.Location = New System.Drawing.Point(86, 103)
        Me.cmbDocumentVersionMatrix.MaxLength = 20
        Me.cmbDocumentVersionMatrix.Name = "cmbDocumentVersionMatrix"
        Me.cmbDocumentVersionMatrix.Size = New System.Drawing.Size(153, 21)
        Me.cmbDocumentVersionMatrix.TabIndex = 3
        '
        'lblDocumentGroupPrefix
        '
        Me.lblDocumentGroupPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.lblDocumentGroupPrefix.Location = New System.Drawing.Point(407, 213)
        Me.lblDocumentGroupPrefix.Name = "lblDocumentGroupPrefix"
        Me.lblDocumentGroupPrefix.Size = New System.Drawing.Size(81, 20)
        Me.lblDocumentGroupPrefix.TabIndex = 32
        Me.lblDocumentGroupPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 19)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Version mask:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDocumentLastModified
        '
        Me.lblDocumentLastModified.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDocumentLastModified.Location = New System.Drawing.Point(270, 268)
        Me.lblDocumentLastModified.Name = "lblDocumentLastModified"
        Me.lblDocumentLastModified.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblDocumentLastModified.Size = New System.Drawing.Size(241, 38)
        Me.lblDocumentLastModified.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(223, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 19)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Modified:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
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
        'ItemStamp
        '
        Me.ItemStamp.Frozen = True
        Me.ItemStamp.HeaderText = "ItemStamp"
        Me.ItemStamp.Name = "ItemStamp"
        Me.ItemStamp.ReadOnly = True
        Me.ItemStamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemStamp.Visible = False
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DocumentVersionNumber.DefaultCellStyle = DataGridViewCellStyle5
        Me.DocumentVersionNumber.HeaderText = "Ver. number"
        Me.DocumentVersionNumber.LinkColor = System.Drawing.Color.Navy
        Me.DocumentVersionNumber.MinimumWidth = 100
        Me.DocumentVersionNumber.Name = "DocumentVersionNumber"
        Me.DocumentVersionNumber.ReadOnly = True
        Me.DocumentVersionNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DocumentVersionDate
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DocumentVersionDate.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DocumentDescription.DefaultCellStyle = DataGridViewCellStyle4
        Me.DocumentDescription.HeaderText = "Description"
        Me.DocumentDescription.Name = "DocumentDescription"
        Me.DocumentDescription.ReadOnly = True
        '
        'popDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 552)
        Me.Controls.Add(Me.gboxVersions)
        Me.Controls.Add(Me.gboxActualVersion)
        Me.Name = "popDocument"
        Me.Opacity = 0.9R
        Me.Text = "popDocument"
        CType(Me.gboxVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxVersions.ResumeLayout(False)
        CType(Me.dbgDocumentVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuDocuments.ResumeLayout(False)
        CType(Me.gboxActualVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxActualVersion.ResumeLayout(False)
        Me.gboxActualVersion.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbDocumentIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUrgency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocumentGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocumentLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxVersions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dbgDocumentVersions As System.Windows.Forms.DataGridView
    Friend WithEvents gboxActualVersion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkIsActiveInDateRange As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDocumentIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbUrgency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocumentGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocumentLocation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtSaveDocumentFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDocumentName As System.Windows.Forms.TextBox
    Friend WithEvents lblDocumentLastVersionFile As System.Windows.Forms.LinkLabel
    Friend WithEvents txtReferenceNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtDocumentKeywords As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPlaceBeginCaption As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDocumentVersionNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpDocumentVersionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDocumentDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblRemarksCaption As System.Windows.Forms.Label
    Friend WithEvents lblVoyageOwnerCaption As System.Windows.Forms.Label
    Friend WithEvents dtpExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkIsExpiryDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDocumentVersionMatrix As System.Windows.Forms.ComboBox
    Friend WithEvents lblDocumentGroupPrefix As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDocumentLastModified As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents popmnuDocuments As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDocumentVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewDocumentVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDocumentVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDocumentVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents provErrEntry As System.Windows.Forms.ErrorProvider
    Friend WithEvents imlIML As System.Windows.Forms.ImageList
    Friend WithEvents dlgSaveEnclosed As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ItemStamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsDeletedPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DocumentVersionNumber As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents DocumentVersionDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocumentDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
