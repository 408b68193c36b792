<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgWorkOrderSelect
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgWorkOrderSelect))
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.panSelect = New DevExpress.XtraEditors.PanelControl()
        Me.radgroupWOSelect = New DevExpress.XtraEditors.RadioGroup()
        Me.gridWorkOrders = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewWorkOrders = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolUrgency = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolStatusSending = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusCompletion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPercentCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractorType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueBeginRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueEndRescheduled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolRescheduling = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReaded = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTechnicalDataEnclosed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLanguage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderJobSource = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderGroupTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCompanyDepartment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTree = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBySingature = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateIssue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueBegin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateDueEnd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateRange = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReschedulingBegin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReschedulingEnd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReschedulingReason = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusNewEdit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusGeneral = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusCompletion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusDue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNotes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractorItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContractorCard = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTechnicalManagerItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTechnicalManagerCard = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colManufacturerItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colManufacturerCard = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IMLTV = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelect.SuspendLayout()
        CType(Me.radgroupWOSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMLTV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(506, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(598, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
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
        Me.panHeader.Size = New System.Drawing.Size(687, 56)
        Me.panHeader.TabIndex = 10
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.panCaptions.Size = New System.Drawing.Size(601, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(595, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Select new work order for job or select existing work order to add source job"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(593, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Work order selection"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.WOSingle_32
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
        Me.btnHelp.Location = New System.Drawing.Point(655, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'panSelect
        '
        Me.TablePanel1.SetColumn(Me.panSelect, 0)
        Me.panSelect.Controls.Add(Me.radgroupWOSelect)
        Me.panSelect.Location = New System.Drawing.Point(4, 4)
        Me.panSelect.Margin = New System.Windows.Forms.Padding(4)
        Me.panSelect.Name = "panSelect"
        Me.TablePanel1.SetRow(Me.panSelect, 0)
        Me.panSelect.Size = New System.Drawing.Size(685, 77)
        Me.panSelect.TabIndex = 11
        '
        'radgroupWOSelect
        '
        Me.radgroupWOSelect.AutoSizeInLayoutControl = True
        Me.radgroupWOSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radgroupWOSelect.Location = New System.Drawing.Point(2, 2)
        Me.radgroupWOSelect.Name = "radgroupWOSelect"
        Me.radgroupWOSelect.Properties.Appearance.Options.UseTextOptions = True
        Me.radgroupWOSelect.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.radgroupWOSelect.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Create new work order for job", True, Nothing, "radOldDRNunber"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Select existing work order to add surce job", True, Nothing, "radNewDRNumber")})
        Me.radgroupWOSelect.Properties.ItemVertAlignment = DevExpress.XtraEditors.RadioItemVertAlignment.Top
        Me.radgroupWOSelect.Size = New System.Drawing.Size(681, 73)
        Me.radgroupWOSelect.TabIndex = 14
        '
        'gridWorkOrders
        '
        Me.gridWorkOrders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TablePanel1.SetColumn(Me.gridWorkOrders, 0)
        Me.gridWorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridWorkOrders.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Location = New System.Drawing.Point(4, 89)
        Me.gridWorkOrders.MainView = Me.gviewMainViewWorkOrders
        Me.gridWorkOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Name = "gridWorkOrders"
        Me.gridWorkOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon})
        Me.TablePanel1.SetRow(Me.gridWorkOrders, 1)
        Me.gridWorkOrders.Size = New System.Drawing.Size(685, 211)
        Me.gridWorkOrders.TabIndex = 12
        Me.gridWorkOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewWorkOrders})
        '
        'gviewMainViewWorkOrders
        '
        Me.gviewMainViewWorkOrders.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolUrgency, Me.mycolStatusSending, Me.mycolStatusCompletion, Me.colPercentCompleted, Me.colWorkOrderNumber, Me.colContractorType, Me.colWorkOrderTitle, Me.colDateDueBeginRescheduled, Me.colDateDueEndRescheduled, Me.mycolRescheduling, Me.colIncharged, Me.colComponentNumber, Me.colGeneralDepartment, Me.colItemStamp, Me.GridColumn3, Me.colIsUrgent, Me.colIsReaded, Me.colIsTechnicalDataEnclosed, Me.GridColumn4, Me.colLanguage, Me.colWorkOrderJobSource, Me.colWorkType, Me.colWorkOrderGroupTitle, Me.colCompanyDepartment, Me.colComponentTree, Me.colCreatedBySingature, Me.colDateIssue, Me.colDateDueBegin, Me.colDateDueEnd, Me.colDateRange, Me.colReschedulingBegin, Me.colReschedulingEnd, Me.colReschedulingReason, Me.colStatusNewEdit, Me.colStatusGeneral, Me.colStatusCompletion, Me.colStatusDue, Me.colWorkDescription, Me.colRemarks, Me.colNotes, Me.colContractorItemStamp, Me.colContractorCard, Me.colTechnicalManagerItemStamp, Me.colTechnicalManagerCard, Me.colManufacturerItemStamp, Me.colManufacturerCard, Me.colConnectionString, Me.colVesselsConnectionString})
        Me.gviewMainViewWorkOrders.DetailHeight = 431
        Me.gviewMainViewWorkOrders.GridControl = Me.gridWorkOrders
        Me.gviewMainViewWorkOrders.Images = Me.IMLTV
        Me.gviewMainViewWorkOrders.Name = "gviewMainViewWorkOrders"
        Me.gviewMainViewWorkOrders.OptionsBehavior.Editable = False
        Me.gviewMainViewWorkOrders.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewWorkOrders.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewWorkOrders.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewWorkOrders.OptionsPrint.PrintDetails = True
        Me.gviewMainViewWorkOrders.OptionsPrint.PrintPreview = True
        Me.gviewMainViewWorkOrders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewWorkOrders.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewWorkOrders.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewWorkOrders.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewWorkOrders.OptionsView.ShowIndicator = False
        '
        'mycolUrgency
        '
        Me.mycolUrgency.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolUrgency.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolUrgency.Caption = " "
        Me.mycolUrgency.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolUrgency.FieldName = "mycolUrgency"
        Me.mycolUrgency.ImageOptions.ImageIndex = 34
        Me.mycolUrgency.MinWidth = 35
        Me.mycolUrgency.Name = "mycolUrgency"
        Me.mycolUrgency.OptionsColumn.AllowEdit = False
        Me.mycolUrgency.OptionsColumn.AllowFocus = False
        Me.mycolUrgency.OptionsColumn.AllowMove = False
        Me.mycolUrgency.OptionsColumn.AllowSize = False
        Me.mycolUrgency.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolUrgency.OptionsColumn.FixedWidth = True
        Me.mycolUrgency.OptionsColumn.ReadOnly = True
        Me.mycolUrgency.OptionsFilter.AllowFilter = False
        Me.mycolUrgency.ToolTip = "Urgency"
        Me.mycolUrgency.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolUrgency.Visible = True
        Me.mycolUrgency.VisibleIndex = 0
        Me.mycolUrgency.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolStatusSending
        '
        Me.mycolStatusSending.Caption = " "
        Me.mycolStatusSending.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusSending.FieldName = "mycolStatusSending"
        Me.mycolStatusSending.ImageOptions.ImageIndex = 36
        Me.mycolStatusSending.MaxWidth = 35
        Me.mycolStatusSending.MinWidth = 35
        Me.mycolStatusSending.Name = "mycolStatusSending"
        Me.mycolStatusSending.OptionsColumn.AllowEdit = False
        Me.mycolStatusSending.OptionsColumn.AllowFocus = False
        Me.mycolStatusSending.OptionsColumn.AllowMove = False
        Me.mycolStatusSending.OptionsColumn.AllowSize = False
        Me.mycolStatusSending.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusSending.OptionsColumn.FixedWidth = True
        Me.mycolStatusSending.OptionsColumn.ReadOnly = True
        Me.mycolStatusSending.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusSending.ToolTip = "Sending stastus"
        Me.mycolStatusSending.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusSending.Visible = True
        Me.mycolStatusSending.VisibleIndex = 1
        Me.mycolStatusSending.Width = 35
        '
        'mycolStatusCompletion
        '
        Me.mycolStatusCompletion.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolStatusCompletion.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolStatusCompletion.Caption = " "
        Me.mycolStatusCompletion.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusCompletion.FieldName = "mycolStatusCompletion"
        Me.mycolStatusCompletion.ImageOptions.ImageIndex = 5
        Me.mycolStatusCompletion.MinWidth = 35
        Me.mycolStatusCompletion.Name = "mycolStatusCompletion"
        Me.mycolStatusCompletion.OptionsColumn.AllowEdit = False
        Me.mycolStatusCompletion.OptionsColumn.AllowFocus = False
        Me.mycolStatusCompletion.OptionsColumn.AllowMove = False
        Me.mycolStatusCompletion.OptionsColumn.AllowSize = False
        Me.mycolStatusCompletion.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusCompletion.OptionsColumn.FixedWidth = True
        Me.mycolStatusCompletion.OptionsColumn.ReadOnly = True
        Me.mycolStatusCompletion.OptionsFilter.AllowFilter = False
        Me.mycolStatusCompletion.ToolTip = "Completion status"
        Me.mycolStatusCompletion.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusCompletion.Visible = True
        Me.mycolStatusCompletion.VisibleIndex = 2
        Me.mycolStatusCompletion.Width = 35
        '
        'colPercentCompleted
        '
        Me.colPercentCompleted.AppearanceCell.Options.UseTextOptions = True
        Me.colPercentCompleted.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPercentCompleted.AppearanceHeader.Options.UseTextOptions = True
        Me.colPercentCompleted.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPercentCompleted.Caption = "[%]"
        Me.colPercentCompleted.FieldName = "PercentCompleted"
        Me.colPercentCompleted.MaxWidth = 35
        Me.colPercentCompleted.MinWidth = 35
        Me.colPercentCompleted.Name = "colPercentCompleted"
        Me.colPercentCompleted.OptionsColumn.AllowEdit = False
        Me.colPercentCompleted.OptionsColumn.AllowFocus = False
        Me.colPercentCompleted.OptionsColumn.AllowMove = False
        Me.colPercentCompleted.OptionsColumn.AllowSize = False
        Me.colPercentCompleted.OptionsColumn.ReadOnly = True
        Me.colPercentCompleted.ToolTip = "Percent completed"
        Me.colPercentCompleted.Visible = True
        Me.colPercentCompleted.VisibleIndex = 3
        Me.colPercentCompleted.Width = 35
        '
        'colWorkOrderNumber
        '
        Me.colWorkOrderNumber.Caption = "Number"
        Me.colWorkOrderNumber.FieldName = "WorkOrderNumber"
        Me.colWorkOrderNumber.MaxWidth = 111
        Me.colWorkOrderNumber.MinWidth = 111
        Me.colWorkOrderNumber.Name = "colWorkOrderNumber"
        Me.colWorkOrderNumber.OptionsColumn.AllowEdit = False
        Me.colWorkOrderNumber.OptionsColumn.AllowFocus = False
        Me.colWorkOrderNumber.OptionsColumn.AllowMove = False
        Me.colWorkOrderNumber.OptionsColumn.AllowSize = False
        Me.colWorkOrderNumber.OptionsColumn.FixedWidth = True
        Me.colWorkOrderNumber.OptionsColumn.ReadOnly = True
        Me.colWorkOrderNumber.Visible = True
        Me.colWorkOrderNumber.VisibleIndex = 4
        Me.colWorkOrderNumber.Width = 111
        '
        'colContractorType
        '
        Me.colContractorType.Caption = "Contractor"
        Me.colContractorType.FieldName = "ContractorType"
        Me.colContractorType.MaxWidth = 76
        Me.colContractorType.MinWidth = 76
        Me.colContractorType.Name = "colContractorType"
        Me.colContractorType.OptionsColumn.AllowEdit = False
        Me.colContractorType.OptionsColumn.AllowFocus = False
        Me.colContractorType.OptionsColumn.AllowMove = False
        Me.colContractorType.OptionsColumn.AllowSize = False
        Me.colContractorType.OptionsColumn.FixedWidth = True
        Me.colContractorType.OptionsColumn.ReadOnly = True
        Me.colContractorType.Visible = True
        Me.colContractorType.VisibleIndex = 6
        Me.colContractorType.Width = 76
        '
        'colWorkOrderTitle
        '
        Me.colWorkOrderTitle.Caption = "Title"
        Me.colWorkOrderTitle.FieldName = "WorkOrderTitle"
        Me.colWorkOrderTitle.MinWidth = 234
        Me.colWorkOrderTitle.Name = "colWorkOrderTitle"
        Me.colWorkOrderTitle.OptionsColumn.AllowEdit = False
        Me.colWorkOrderTitle.OptionsColumn.AllowFocus = False
        Me.colWorkOrderTitle.OptionsColumn.ReadOnly = True
        Me.colWorkOrderTitle.Visible = True
        Me.colWorkOrderTitle.VisibleIndex = 5
        Me.colWorkOrderTitle.Width = 234
        '
        'colDateDueBeginRescheduled
        '
        Me.colDateDueBeginRescheduled.Caption = "Date begin"
        Me.colDateDueBeginRescheduled.FieldName = "DateDueBeginRescheduled"
        Me.colDateDueBeginRescheduled.MaxWidth = 81
        Me.colDateDueBeginRescheduled.MinWidth = 81
        Me.colDateDueBeginRescheduled.Name = "colDateDueBeginRescheduled"
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowEdit = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowFocus = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowMove = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowSize = False
        Me.colDateDueBeginRescheduled.OptionsColumn.FixedWidth = True
        Me.colDateDueBeginRescheduled.OptionsColumn.ReadOnly = True
        Me.colDateDueBeginRescheduled.Visible = True
        Me.colDateDueBeginRescheduled.VisibleIndex = 7
        Me.colDateDueBeginRescheduled.Width = 81
        '
        'colDateDueEndRescheduled
        '
        Me.colDateDueEndRescheduled.Caption = "Date end"
        Me.colDateDueEndRescheduled.FieldName = "DateDueEndRescheduled"
        Me.colDateDueEndRescheduled.MaxWidth = 81
        Me.colDateDueEndRescheduled.MinWidth = 81
        Me.colDateDueEndRescheduled.Name = "colDateDueEndRescheduled"
        Me.colDateDueEndRescheduled.OptionsColumn.AllowEdit = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowFocus = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowMove = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowSize = False
        Me.colDateDueEndRescheduled.OptionsColumn.FixedWidth = True
        Me.colDateDueEndRescheduled.OptionsColumn.ReadOnly = True
        Me.colDateDueEndRescheduled.Visible = True
        Me.colDateDueEndRescheduled.VisibleIndex = 8
        Me.colDateDueEndRescheduled.Width = 81
        '
        'mycolRescheduling
        '
        Me.mycolRescheduling.AppearanceCell.Options.UseTextOptions = True
        Me.mycolRescheduling.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolRescheduling.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolRescheduling.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolRescheduling.Caption = "Rescheduling"
        Me.mycolRescheduling.FieldName = "mycolRescheduling"
        Me.mycolRescheduling.MaxWidth = 87
        Me.mycolRescheduling.MinWidth = 87
        Me.mycolRescheduling.Name = "mycolRescheduling"
        Me.mycolRescheduling.OptionsColumn.AllowEdit = False
        Me.mycolRescheduling.OptionsColumn.AllowFocus = False
        Me.mycolRescheduling.OptionsColumn.AllowMove = False
        Me.mycolRescheduling.OptionsColumn.AllowSize = False
        Me.mycolRescheduling.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolRescheduling.OptionsColumn.FixedWidth = True
        Me.mycolRescheduling.OptionsColumn.ReadOnly = True
        Me.mycolRescheduling.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolRescheduling.Visible = True
        Me.mycolRescheduling.VisibleIndex = 9
        Me.mycolRescheduling.Width = 87
        '
        'colIncharged
        '
        Me.colIncharged.Caption = "Incharged"
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MaxWidth = 105
        Me.colIncharged.MinWidth = 105
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.OptionsColumn.AllowEdit = False
        Me.colIncharged.OptionsColumn.AllowFocus = False
        Me.colIncharged.OptionsColumn.AllowMove = False
        Me.colIncharged.OptionsColumn.AllowSize = False
        Me.colIncharged.OptionsColumn.FixedWidth = True
        Me.colIncharged.OptionsColumn.ReadOnly = True
        Me.colIncharged.Visible = True
        Me.colIncharged.VisibleIndex = 10
        Me.colIncharged.Width = 105
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Component"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MinWidth = 129
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.FixedWidth = True
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 11
        Me.colComponentNumber.Width = 129
        '
        'colGeneralDepartment
        '
        Me.colGeneralDepartment.FieldName = "GeneralDepartment"
        Me.colGeneralDepartment.MinWidth = 129
        Me.colGeneralDepartment.Name = "colGeneralDepartment"
        Me.colGeneralDepartment.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartment.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartment.OptionsColumn.AllowMove = False
        Me.colGeneralDepartment.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartment.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartment.Visible = True
        Me.colGeneralDepartment.VisibleIndex = 12
        Me.colGeneralDepartment.Width = 129
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'GridColumn3
        '
        Me.GridColumn3.FieldName = "IsDeleted"
        Me.GridColumn3.MinWidth = 24
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Width = 87
        '
        'colIsUrgent
        '
        Me.colIsUrgent.FieldName = "IsUrgent"
        Me.colIsUrgent.MinWidth = 24
        Me.colIsUrgent.Name = "colIsUrgent"
        Me.colIsUrgent.Width = 87
        '
        'colIsReaded
        '
        Me.colIsReaded.FieldName = "IsReaded"
        Me.colIsReaded.MinWidth = 24
        Me.colIsReaded.Name = "colIsReaded"
        Me.colIsReaded.Width = 87
        '
        'colIsTechnicalDataEnclosed
        '
        Me.colIsTechnicalDataEnclosed.FieldName = "IsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosed.MinWidth = 24
        Me.colIsTechnicalDataEnclosed.Name = "colIsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosed.Width = 87
        '
        'GridColumn4
        '
        Me.GridColumn4.FieldName = "Count"
        Me.GridColumn4.MinWidth = 24
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Width = 87
        '
        'colLanguage
        '
        Me.colLanguage.FieldName = "Language"
        Me.colLanguage.MinWidth = 24
        Me.colLanguage.Name = "colLanguage"
        Me.colLanguage.Width = 87
        '
        'colWorkOrderJobSource
        '
        Me.colWorkOrderJobSource.FieldName = "WorkOrderJobSource"
        Me.colWorkOrderJobSource.MinWidth = 24
        Me.colWorkOrderJobSource.Name = "colWorkOrderJobSource"
        Me.colWorkOrderJobSource.Width = 24
        '
        'colWorkType
        '
        Me.colWorkType.FieldName = "WorkType"
        Me.colWorkType.MinWidth = 24
        Me.colWorkType.Name = "colWorkType"
        Me.colWorkType.Width = 24
        '
        'colWorkOrderGroupTitle
        '
        Me.colWorkOrderGroupTitle.FieldName = "WorkOrderGroupTitle"
        Me.colWorkOrderGroupTitle.MinWidth = 24
        Me.colWorkOrderGroupTitle.Name = "colWorkOrderGroupTitle"
        Me.colWorkOrderGroupTitle.Width = 24
        '
        'colCompanyDepartment
        '
        Me.colCompanyDepartment.FieldName = "CompanyDepartment"
        Me.colCompanyDepartment.MinWidth = 24
        Me.colCompanyDepartment.Name = "colCompanyDepartment"
        Me.colCompanyDepartment.Width = 24
        '
        'colComponentTree
        '
        Me.colComponentTree.FieldName = "ComponentTree"
        Me.colComponentTree.MinWidth = 24
        Me.colComponentTree.Name = "colComponentTree"
        Me.colComponentTree.Width = 24
        '
        'colCreatedBySingature
        '
        Me.colCreatedBySingature.FieldName = "CreatedBySingature"
        Me.colCreatedBySingature.MinWidth = 24
        Me.colCreatedBySingature.Name = "colCreatedBySingature"
        Me.colCreatedBySingature.Width = 24
        '
        'colDateIssue
        '
        Me.colDateIssue.FieldName = "DateIssue"
        Me.colDateIssue.MinWidth = 24
        Me.colDateIssue.Name = "colDateIssue"
        Me.colDateIssue.Width = 24
        '
        'colDateDueBegin
        '
        Me.colDateDueBegin.FieldName = "DateDueBegin"
        Me.colDateDueBegin.MinWidth = 24
        Me.colDateDueBegin.Name = "colDateDueBegin"
        Me.colDateDueBegin.Width = 24
        '
        'colDateDueEnd
        '
        Me.colDateDueEnd.FieldName = "DateDueEnd"
        Me.colDateDueEnd.MinWidth = 24
        Me.colDateDueEnd.Name = "colDateDueEnd"
        Me.colDateDueEnd.Width = 24
        '
        'colDateRange
        '
        Me.colDateRange.FieldName = "DateRange"
        Me.colDateRange.MinWidth = 24
        Me.colDateRange.Name = "colDateRange"
        Me.colDateRange.Width = 24
        '
        'colReschedulingBegin
        '
        Me.colReschedulingBegin.FieldName = "ReschedulingBegin"
        Me.colReschedulingBegin.MinWidth = 24
        Me.colReschedulingBegin.Name = "colReschedulingBegin"
        Me.colReschedulingBegin.Width = 24
        '
        'colReschedulingEnd
        '
        Me.colReschedulingEnd.FieldName = "ReschedulingEnd"
        Me.colReschedulingEnd.MinWidth = 24
        Me.colReschedulingEnd.Name = "colReschedulingEnd"
        Me.colReschedulingEnd.Width = 24
        '
        'colReschedulingReason
        '
        Me.colReschedulingReason.FieldName = "ReschedulingReason"
        Me.colReschedulingReason.MinWidth = 24
        Me.colReschedulingReason.Name = "colReschedulingReason"
        Me.colReschedulingReason.Width = 24
        '
        'colStatusNewEdit
        '
        Me.colStatusNewEdit.FieldName = "StatusNewEdit"
        Me.colStatusNewEdit.MinWidth = 24
        Me.colStatusNewEdit.Name = "colStatusNewEdit"
        Me.colStatusNewEdit.Width = 24
        '
        'colStatusGeneral
        '
        Me.colStatusGeneral.FieldName = "StatusGeneral"
        Me.colStatusGeneral.MinWidth = 24
        Me.colStatusGeneral.Name = "colStatusGeneral"
        Me.colStatusGeneral.Width = 24
        '
        'colStatusCompletion
        '
        Me.colStatusCompletion.FieldName = "StatusCompletion"
        Me.colStatusCompletion.MinWidth = 24
        Me.colStatusCompletion.Name = "colStatusCompletion"
        Me.colStatusCompletion.Width = 24
        '
        'colStatusDue
        '
        Me.colStatusDue.FieldName = "StatusDue"
        Me.colStatusDue.MinWidth = 24
        Me.colStatusDue.Name = "colStatusDue"
        Me.colStatusDue.Width = 24
        '
        'colWorkDescription
        '
        Me.colWorkDescription.FieldName = "WorkDescription"
        Me.colWorkDescription.MinWidth = 24
        Me.colWorkDescription.Name = "colWorkDescription"
        Me.colWorkDescription.Width = 24
        '
        'colRemarks
        '
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 24
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.Width = 24
        '
        'colNotes
        '
        Me.colNotes.FieldName = "Notes"
        Me.colNotes.MinWidth = 24
        Me.colNotes.Name = "colNotes"
        Me.colNotes.Width = 24
        '
        'colContractorItemStamp
        '
        Me.colContractorItemStamp.FieldName = "ContractorItemStamp"
        Me.colContractorItemStamp.MinWidth = 24
        Me.colContractorItemStamp.Name = "colContractorItemStamp"
        Me.colContractorItemStamp.Width = 24
        '
        'colContractorCard
        '
        Me.colContractorCard.FieldName = "ContractorCard"
        Me.colContractorCard.MinWidth = 24
        Me.colContractorCard.Name = "colContractorCard"
        Me.colContractorCard.Width = 24
        '
        'colTechnicalManagerItemStamp
        '
        Me.colTechnicalManagerItemStamp.FieldName = "TechnicalManagerItemStamp"
        Me.colTechnicalManagerItemStamp.MinWidth = 24
        Me.colTechnicalManagerItemStamp.Name = "colTechnicalManagerItemStamp"
        Me.colTechnicalManagerItemStamp.Width = 24
        '
        'colTechnicalManagerCard
        '
        Me.colTechnicalManagerCard.FieldName = "TechnicalManagerCard"
        Me.colTechnicalManagerCard.MinWidth = 24
        Me.colTechnicalManagerCard.Name = "colTechnicalManagerCard"
        Me.colTechnicalManagerCard.Width = 24
        '
        'colManufacturerItemStamp
        '
        Me.colManufacturerItemStamp.FieldName = "ManufacturerItemStamp"
        Me.colManufacturerItemStamp.MinWidth = 24
        Me.colManufacturerItemStamp.Name = "colManufacturerItemStamp"
        Me.colManufacturerItemStamp.Width = 24
        '
        'colManufacturerCard
        '
        Me.colManufacturerCard.FieldName = "ManufacturerCard"
        Me.colManufacturerCard.MinWidth = 24
        Me.colManufacturerCard.Name = "colManufacturerCard"
        Me.colManufacturerCard.Width = 24
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 24
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 24
        '
        'IMLTV
        '
        Me.IMLTV.ImageStream = CType(resources.GetObject("IMLTV.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderClosed_4_32, "FolderClosed_4_32", GetType(My.Resources.Resources), 0)
        Me.IMLTV.Images.SetKeyName(0, "FolderClosed_4_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderOpen_4_32, "FolderOpen_4_32", GetType(My.Resources.Resources), 1)
        Me.IMLTV.Images.SetKeyName(1, "FolderOpen_4_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Help_16_1, "Help_16_1", GetType(My.Resources.Resources), 2)
        Me.IMLTV.Images.SetKeyName(2, "Help_16_1")
        Me.IMLTV.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 3)
        Me.IMLTV.Images.SetKeyName(3, "Info_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WaitAnim_32_1, "WaitAnim_32_1", GetType(My.Resources.Resources), 4)
        Me.IMLTV.Images.SetKeyName(4, "WaitAnim_32_1")
        Me.IMLTV.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 5)
        Me.IMLTV.Images.SetKeyName(5, "Ok_24")
        Me.IMLTV.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 6)
        Me.IMLTV.Images.SetKeyName(6, "Cross_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Warning_32, "Warning_32", GetType(My.Resources.Resources), 7)
        Me.IMLTV.Images.SetKeyName(7, "Warning_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Exclamation_32, "Exclamation_32", GetType(My.Resources.Resources), 8)
        Me.IMLTV.Images.SetKeyName(8, "Exclamation_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Consumables_32, "Consumables_32", GetType(My.Resources.Resources), 9)
        Me.IMLTV.Images.SetKeyName(9, "Consumables_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.ConsumGroups_32, "ConsumGroups_32", GetType(My.Resources.Resources), 10)
        Me.IMLTV.Images.SetKeyName(10, "ConsumGroups_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.CurrencyUSD_32, "CurrencyUSD_32", GetType(My.Resources.Resources), 11)
        Me.IMLTV.Images.SetKeyName(11, "CurrencyUSD_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Database_32, "Database_32", GetType(My.Resources.Resources), 12)
        Me.IMLTV.Images.SetKeyName(12, "Database_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 13)
        Me.IMLTV.Images.SetKeyName(13, "LogChanges_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 14)
        Me.IMLTV.Images.SetKeyName(14, "Loope_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Reload_32, "Reload_32", GetType(My.Resources.Resources), 15)
        Me.IMLTV.Images.SetKeyName(15, "Reload_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Select_16, "Select_16", GetType(My.Resources.Resources), 16)
        Me.IMLTV.Images.SetKeyName(16, "Select_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Tools_32, "Tools_32", GetType(My.Resources.Resources), 17)
        Me.IMLTV.Images.SetKeyName(17, "Tools_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Wheel_16, "Wheel_16", GetType(My.Resources.Resources), 18)
        Me.IMLTV.Images.SetKeyName(18, "Wheel_16")
        Me.IMLTV.Images.SetKeyName(19, "fileprint.png")
        Me.IMLTV.Images.SetKeyName(20, "filesaveas.png")
        Me.IMLTV.Images.SetKeyName(21, "Engine_32.png")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderClosedLocked_32, "FolderClosedLocked_32", GetType(My.Resources.Resources), 22)
        Me.IMLTV.Images.SetKeyName(22, "FolderClosedLocked_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderOpenLocked_32, "FolderOpenLocked_32", GetType(My.Resources.Resources), 23)
        Me.IMLTV.Images.SetKeyName(23, "FolderOpenLocked_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.ToolsFolder_32, "ToolsFolder_32", GetType(My.Resources.Resources), 24)
        Me.IMLTV.Images.SetKeyName(24, "ToolsFolder_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Label_Red_16, "Label_Red_16", GetType(My.Resources.Resources), 25)
        Me.IMLTV.Images.SetKeyName(25, "Label_Red_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.UserGreen_16, "UserGreen_16", GetType(My.Resources.Resources), 26)
        Me.IMLTV.Images.SetKeyName(26, "UserGreen_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 27)
        Me.IMLTV.Images.SetKeyName(27, "DocAdvanced_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 28)
        Me.IMLTV.Images.SetKeyName(28, "DifferAdvance_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.JobLayouts_16, "JobLayouts_16", GetType(My.Resources.Resources), 29)
        Me.IMLTV.Images.SetKeyName(29, "JobLayouts_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.AdvanceDifferADV_32, "AdvanceDifferADV_32", GetType(My.Resources.Resources), 30)
        Me.IMLTV.Images.SetKeyName(30, "AdvanceDifferADV_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.AdvanceDifferDIF_32, "AdvanceDifferDIF_32", GetType(My.Resources.Resources), 31)
        Me.IMLTV.Images.SetKeyName(31, "AdvanceDifferDIF_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 32)
        Me.IMLTV.Images.SetKeyName(32, "Empty_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Counter_16, "Counter_16", GetType(My.Resources.Resources), 33)
        Me.IMLTV.Images.SetKeyName(33, "Counter_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Urgent_16, "Urgent_16", GetType(My.Resources.Resources), 34)
        Me.IMLTV.Images.SetKeyName(34, "Urgent_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(My.Resources.Resources), 35)
        Me.IMLTV.Images.SetKeyName(35, "WaitAnim_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingle_16, "WOSingle_16", GetType(My.Resources.Resources), 36)
        Me.IMLTV.Images.SetKeyName(36, "WOSingle_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleProject_16, "WOSingleProject_16", GetType(My.Resources.Resources), 37)
        Me.IMLTV.Images.SetKeyName(37, "WOSingleProject_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleSent_16, "WOSingleSent_16", GetType(My.Resources.Resources), 38)
        Me.IMLTV.Images.SetKeyName(38, "WOSingleSent_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleCanceled_16, "WOSingleCanceled_16", GetType(My.Resources.Resources), 39)
        Me.IMLTV.Images.SetKeyName(39, "WOSingleCanceled_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleFiled_16, "WOSingleFiled_16", GetType(My.Resources.Resources), 40)
        Me.IMLTV.Images.SetKeyName(40, "WOSingleFiled_16")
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
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(693, 414)
        Me.tabpanBase.TabIndex = 13
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.panSelect)
        Me.TablePanel1.Controls.Add(Me.gridWorkOrders)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 85.20004!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(693, 304)
        Me.TablePanel1.TabIndex = 11
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 364)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(693, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgWorkOrderSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 414)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgWorkOrderSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select work order"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelect.ResumeLayout(False)
        CType(Me.radgroupWOSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMLTV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents panSelect As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridWorkOrders As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewWorkOrders As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mycolUrgency As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents mycolStatusSending As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolStatusCompletion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPercentCompleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContractorType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueBeginRescheduled As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueEndRescheduled As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolRescheduling As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIncharged As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsUrgent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReaded As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTechnicalDataEnclosed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLanguage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderJobSource As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderGroupTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCompanyDepartment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTree As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBySingature As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateIssue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueBegin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateDueEnd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateRange As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReschedulingBegin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReschedulingEnd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReschedulingReason As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusNewEdit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusGeneral As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusCompletion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatusDue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNotes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContractorItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContractorCard As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTechnicalManagerItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTechnicalManagerCard As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colManufacturerItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colManufacturerCard As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IMLTV As DevExpress.Utils.ImageCollection
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents radgroupWOSelect As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
