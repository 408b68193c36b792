Partial Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleExpression1 As DevExpress.XtraEditors.FormatConditionRuleExpression = New DevExpress.XtraEditors.FormatConditionRuleExpression()
        Dim GridFormatRule2 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleExpression2 As DevExpress.XtraEditors.FormatConditionRuleExpression = New DevExpress.XtraEditors.FormatConditionRuleExpression()
        Dim GridFormatRule3 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleExpression3 As DevExpress.XtraEditors.FormatConditionRuleExpression = New DevExpress.XtraEditors.FormatConditionRuleExpression()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTasksManager))
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.colDateDue = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsOverdue = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.cbtShowAllActiveTasks = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbCreatedBy = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsPositionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSearchByCreatedBy = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbTaskTo = New DevExpress.XtraEditors.LookUpEdit()
        Me.dtpToTaskDueDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpToTaskDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpFromTaskDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtTaskDescription = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaskTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaskNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsDueDate = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbTaskPriority = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTaskStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtShowMyTasks = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchAllTasksCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAllTasks = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClearAllTasks = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskPriority = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskDueDate = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskDate = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskTo = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskDescription = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskTitle = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByTaskNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxTaskCommands = New DevExpress.XtraEditors.GroupControl()
        Me.cbtDeleteTask = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditTask = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewTask = New DevExpress.XtraEditors.SimpleButton()
        Me.dbgTasks = New DevExpress.XtraGrid.GridControl()
        Me.popmnuTasks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTask = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsTAListItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.advgridvMainView = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLocation = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colClipping = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVesselName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsUrgent = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMyUrgent = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colTANumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colTitle = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colStatus = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDateCreated = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDescription = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.printsysTasks = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkTasks = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.splitBase = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gboxTasksList = New DevExpress.XtraEditors.GroupControl()
        Me.ganttTasks = New DevExpress.XtraGantt.GanttControl()
        Me.colTANumberGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTitleGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDateDueGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colProgressGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDateCreatedGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colItemStampGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colLocationGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colClippingGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselNameGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselIMONoGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsUrgentGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsPrivateGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colStatusGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDurationGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDescriptionGantt = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.ClsTAListItemBindingSourceGantt = New System.Windows.Forms.BindingSource(Me.components)
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.colItemStamp2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colLocation2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colClipping2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselName2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselIMONo1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsUrgent2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsPrivate1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTANumber2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTitle2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colStatus2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDateCreated2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDateDue2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDutation1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDescription2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colItemStamp1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colLocation1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colClipping1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselName1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colVesselIMONo = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsUrgent1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colIsPrivate = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTANumber1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTitle1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colStatus1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDateCreated1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDateDue1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDutation = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colDescription1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.cmbCreatedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsPositionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToTaskDueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToTaskDueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToTaskDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToTaskDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromTaskDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromTaskDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsDueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaskStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTaskCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTaskCommands.SuspendLayout()
        CType(Me.dbgTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuTasks.SuspendLayout()
        CType(Me.ClsTAListItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.advgridvMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkTasks.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.splitBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitBase.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBase.Panel1.SuspendLayout()
        CType(Me.splitBase.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBase.Panel2.SuspendLayout()
        Me.splitBase.SuspendLayout()
        CType(Me.gboxTasksList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTasksList.SuspendLayout()
        CType(Me.ganttTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsTAListItemBindingSourceGantt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'colDateDue
        '
        Me.colDateDue.FieldName = "DateDue"
        Me.colDateDue.MinWidth = 105
        Me.colDateDue.Name = "colDateDue"
        Me.colDateDue.OptionsColumn.FixedWidth = True
        Me.colDateDue.Visible = True
        Me.colDateDue.Width = 105
        '
        'colIsOverdue
        '
        Me.colIsOverdue.Caption = "TreeListColumn1"
        Me.colIsOverdue.FieldName = "IsOverdue"
        Me.colIsOverdue.Name = "colIsOverdue"
        '
        'gboxSearch
        '
        Me.TablePanel2.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.cbtShowAllActiveTasks)
        Me.gboxSearch.Controls.Add(Me.cmbCreatedBy)
        Me.gboxSearch.Controls.Add(Me.LabelControl9)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByCreatedBy)
        Me.gboxSearch.Controls.Add(Me.cmbTaskTo)
        Me.gboxSearch.Controls.Add(Me.dtpToTaskDueDate)
        Me.gboxSearch.Controls.Add(Me.dtpToTaskDate)
        Me.gboxSearch.Controls.Add(Me.dtpFromTaskDate)
        Me.gboxSearch.Controls.Add(Me.txtTaskDescription)
        Me.gboxSearch.Controls.Add(Me.txtTaskTitle)
        Me.gboxSearch.Controls.Add(Me.txtTaskNumber)
        Me.gboxSearch.Controls.Add(Me.LabelControl8)
        Me.gboxSearch.Controls.Add(Me.chkIsDueDate)
        Me.gboxSearch.Controls.Add(Me.LabelControl7)
        Me.gboxSearch.Controls.Add(Me.LabelControl6)
        Me.gboxSearch.Controls.Add(Me.LabelControl5)
        Me.gboxSearch.Controls.Add(Me.LabelControl4)
        Me.gboxSearch.Controls.Add(Me.LabelControl3)
        Me.gboxSearch.Controls.Add(Me.LabelControl2)
        Me.gboxSearch.Controls.Add(Me.LabelControl1)
        Me.gboxSearch.Controls.Add(Me.cmbTaskPriority)
        Me.gboxSearch.Controls.Add(Me.cmbTaskStatus)
        Me.gboxSearch.Controls.Add(Me.cbtShowMyTasks)
        Me.gboxSearch.Controls.Add(Me.cbtSearchAllTasksCriteria)
        Me.gboxSearch.Controls.Add(Me.cbtShowAllTasks)
        Me.gboxSearch.Controls.Add(Me.cbtClearAllTasks)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskPriority)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskDueDate)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskDate)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskStatus)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskTo)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskDescription)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskTitle)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByTaskNumber)
        Me.gboxSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSearch.Location = New System.Drawing.Point(4, 204)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel2.SetRow(Me.gboxSearch, 1)
        Me.gboxSearch.Size = New System.Drawing.Size(279, 455)
        Me.gboxSearch.TabIndex = 2
        Me.gboxSearch.Text = "Filter tasks"
        '
        'cbtShowAllActiveTasks
        '
        Me.cbtShowAllActiveTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtShowAllActiveTasks.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllActiveTasks.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtShowAllActiveTasks.Location = New System.Drawing.Point(94, 385)
        Me.cbtShowAllActiveTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAllActiveTasks.Name = "cbtShowAllActiveTasks"
        Me.cbtShowAllActiveTasks.Size = New System.Drawing.Size(178, 28)
        Me.cbtShowAllActiveTasks.TabIndex = 22
        Me.cbtShowAllActiveTasks.Text = "Show all active tasks"
        Me.cbtShowAllActiveTasks.ToolTip = "Show active tasks all users"
        Me.cbtShowAllActiveTasks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbCreatedBy
        '
        Me.cmbCreatedBy.EditValue = ""
        Me.cmbCreatedBy.Location = New System.Drawing.Point(87, 121)
        Me.cmbCreatedBy.Name = "cmbCreatedBy"
        ButtonImageOptions1.Image = My.Resources.Resources.Cross_16
        Me.cmbCreatedBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, ButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbCreatedBy.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("PositionPolish", "Position Polish", 92, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbCreatedBy.Properties.DataSource = Me.ClsPositionBindingSource
        Me.cmbCreatedBy.Properties.DisplayMember = "PositionPolish"
        Me.cmbCreatedBy.Properties.ShowHeader = False
        Me.cmbCreatedBy.Properties.ValueMember = "Prefix"
        Me.cmbCreatedBy.Size = New System.Drawing.Size(149, 26)
        Me.cmbCreatedBy.TabIndex = 6
        '
        'ClsPositionBindingSource
        '
        Me.ClsPositionBindingSource.DataSource = GetType(clsPosition)
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(11, 126)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl9.TabIndex = 23
        Me.LabelControl9.Text = "Creation:"
        '
        'cbtSearchByCreatedBy
        '
        Me.cbtSearchByCreatedBy.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByCreatedBy.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByCreatedBy.Location = New System.Drawing.Point(245, 120)
        Me.cbtSearchByCreatedBy.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByCreatedBy.Name = "cbtSearchByCreatedBy"
        Me.cbtSearchByCreatedBy.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByCreatedBy.TabIndex = 7
        Me.cbtSearchByCreatedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbTaskTo
        '
        Me.cmbTaskTo.EditValue = ""
        Me.cmbTaskTo.Location = New System.Drawing.Point(87, 153)
        Me.cmbTaskTo.Name = "cmbTaskTo"
        ButtonImageOptions2.Image = My.Resources.Resources.Cross_16
        Me.cmbTaskTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, ButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbTaskTo.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("PositionPolish", "Position Polish", 92, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbTaskTo.Properties.DataSource = Me.ClsPositionBindingSource
        Me.cmbTaskTo.Properties.DisplayMember = "PositionPolish"
        Me.cmbTaskTo.Properties.ShowHeader = False
        Me.cmbTaskTo.Properties.ValueMember = "Prefix"
        Me.cmbTaskTo.Size = New System.Drawing.Size(149, 26)
        Me.cmbTaskTo.TabIndex = 8
        '
        'dtpToTaskDueDate
        '
        Me.dtpToTaskDueDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpToTaskDueDate.Location = New System.Drawing.Point(129, 286)
        Me.dtpToTaskDueDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToTaskDueDate.Name = "dtpToTaskDueDate"
        Me.dtpToTaskDueDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpToTaskDueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToTaskDueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToTaskDueDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpToTaskDueDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpToTaskDueDate.TabIndex = 16
        '
        'dtpToTaskDate
        '
        Me.dtpToTaskDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpToTaskDate.Location = New System.Drawing.Point(129, 254)
        Me.dtpToTaskDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToTaskDate.Name = "dtpToTaskDate"
        Me.dtpToTaskDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpToTaskDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToTaskDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToTaskDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpToTaskDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpToTaskDate.TabIndex = 13
        '
        'dtpFromTaskDate
        '
        Me.dtpFromTaskDate.EditValue = New Date(2013, 9, 2, 19, 40, 47, 0)
        Me.dtpFromTaskDate.Location = New System.Drawing.Point(129, 222)
        Me.dtpFromTaskDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFromTaskDate.Name = "dtpFromTaskDate"
        Me.dtpFromTaskDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFromTaskDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFromTaskDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFromTaskDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpFromTaskDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpFromTaskDate.TabIndex = 12
        '
        'txtTaskDescription
        '
        Me.txtTaskDescription.Location = New System.Drawing.Point(87, 93)
        Me.txtTaskDescription.Name = "txtTaskDescription"
        Me.txtTaskDescription.Properties.MaxLength = 1000
        Me.txtTaskDescription.Size = New System.Drawing.Size(149, 22)
        Me.txtTaskDescription.TabIndex = 4
        '
        'txtTaskTitle
        '
        Me.txtTaskTitle.Location = New System.Drawing.Point(87, 61)
        Me.txtTaskTitle.Name = "txtTaskTitle"
        Me.txtTaskTitle.Properties.MaxLength = 200
        Me.txtTaskTitle.Size = New System.Drawing.Size(149, 22)
        Me.txtTaskTitle.TabIndex = 2
        '
        'txtTaskNumber
        '
        Me.txtTaskNumber.Location = New System.Drawing.Point(87, 30)
        Me.txtTaskNumber.Name = "txtTaskNumber"
        Me.txtTaskNumber.Properties.MaxLength = 20
        Me.txtTaskNumber.Size = New System.Drawing.Size(149, 22)
        Me.txtTaskNumber.TabIndex = 0
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(53, 322)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl8.TabIndex = 7
        Me.LabelControl8.Text = "Priority:"
        '
        'chkIsDueDate
        '
        Me.chkIsDueDate.EditValue = True
        Me.chkIsDueDate.Location = New System.Drawing.Point(8, 285)
        Me.chkIsDueDate.Name = "chkIsDueDate"
        Me.chkIsDueDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsDueDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsDueDate.Properties.Caption = "To due date:"
        Me.chkIsDueDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsDueDate.Size = New System.Drawing.Size(114, 24)
        Me.chkIsDueDate.TabIndex = 15
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(7, 257)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "To date created:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(7, 225)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "From date created:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(12, 191)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Status:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(13, 158)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Realization:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(4, 96)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(77, 16)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Description:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(13, 64)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Title:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(13, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Number:"
        '
        'cmbTaskPriority
        '
        Me.cmbTaskPriority.Location = New System.Drawing.Point(129, 319)
        Me.cmbTaskPriority.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTaskPriority.Name = "cmbTaskPriority"
        Me.cmbTaskPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskPriority.Properties.Items.AddRange(New Object() {"All", "Not urgent", "Urgent"})
        Me.cmbTaskPriority.Properties.Sorted = True
        Me.cmbTaskPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTaskPriority.Size = New System.Drawing.Size(108, 22)
        Me.cmbTaskPriority.TabIndex = 18
        '
        'cmbTaskStatus
        '
        Me.cmbTaskStatus.Location = New System.Drawing.Point(87, 188)
        Me.cmbTaskStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTaskStatus.Name = "cmbTaskStatus"
        Me.cmbTaskStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTaskStatus.Properties.Items.AddRange(New Object() {"", "Completed", "Full executed", "In progress", "Project", "Returned"})
        Me.cmbTaskStatus.Properties.Sorted = True
        Me.cmbTaskStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTaskStatus.Size = New System.Drawing.Size(150, 22)
        Me.cmbTaskStatus.TabIndex = 10
        '
        'cbtShowMyTasks
        '
        Me.cbtShowMyTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtShowMyTasks.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowMyTasks.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtShowMyTasks.Location = New System.Drawing.Point(94, 349)
        Me.cbtShowMyTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowMyTasks.Name = "cbtShowMyTasks"
        Me.cbtShowMyTasks.Size = New System.Drawing.Size(178, 28)
        Me.cbtShowMyTasks.TabIndex = 21
        Me.cbtShowMyTasks.Text = "Show my active tasks"
        Me.cbtShowMyTasks.ToolTip = "Show active tasks logged in user"
        Me.cbtShowMyTasks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchAllTasksCriteria
        '
        Me.cbtSearchAllTasksCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtSearchAllTasksCriteria.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchAllTasksCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchAllTasksCriteria.Location = New System.Drawing.Point(94, 421)
        Me.cbtSearchAllTasksCriteria.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchAllTasksCriteria.Name = "cbtSearchAllTasksCriteria"
        Me.cbtSearchAllTasksCriteria.Size = New System.Drawing.Size(178, 28)
        Me.cbtSearchAllTasksCriteria.TabIndex = 24
        Me.cbtSearchAllTasksCriteria.Text = "Search all criteria"
        Me.cbtSearchAllTasksCriteria.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtShowAllTasks
        '
        Me.cbtShowAllTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtShowAllTasks.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllTasks.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtShowAllTasks.Location = New System.Drawing.Point(7, 421)
        Me.cbtShowAllTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAllTasks.Name = "cbtShowAllTasks"
        Me.cbtShowAllTasks.Size = New System.Drawing.Size(80, 28)
        Me.cbtShowAllTasks.TabIndex = 23
        Me.cbtShowAllTasks.Text = "Show all"
        Me.cbtShowAllTasks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClearAllTasks
        '
        Me.cbtClearAllTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtClearAllTasks.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtClearAllTasks.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtClearAllTasks.Location = New System.Drawing.Point(7, 349)
        Me.cbtClearAllTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearAllTasks.Name = "cbtClearAllTasks"
        Me.cbtClearAllTasks.Size = New System.Drawing.Size(80, 28)
        Me.cbtClearAllTasks.TabIndex = 20
        Me.cbtClearAllTasks.Text = "Clear all"
        Me.cbtClearAllTasks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskPriority
        '
        Me.cbtSearchByTaskPriority.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskPriority.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskPriority.Location = New System.Drawing.Point(245, 316)
        Me.cbtSearchByTaskPriority.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskPriority.Name = "cbtSearchByTaskPriority"
        Me.cbtSearchByTaskPriority.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskPriority.TabIndex = 19
        Me.cbtSearchByTaskPriority.ToolTip = "Search tasks by priority only"
        Me.cbtSearchByTaskPriority.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskDueDate
        '
        Me.cbtSearchByTaskDueDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskDueDate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskDueDate.Location = New System.Drawing.Point(245, 283)
        Me.cbtSearchByTaskDueDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskDueDate.Name = "cbtSearchByTaskDueDate"
        Me.cbtSearchByTaskDueDate.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskDueDate.TabIndex = 17
        Me.cbtSearchByTaskDueDate.ToolTip = "Search tasks by due date only"
        Me.cbtSearchByTaskDueDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskDate
        '
        Me.cbtSearchByTaskDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskDate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskDate.Location = New System.Drawing.Point(245, 234)
        Me.cbtSearchByTaskDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskDate.Name = "cbtSearchByTaskDate"
        Me.cbtSearchByTaskDate.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskDate.TabIndex = 14
        Me.cbtSearchByTaskDate.ToolTip = "Search tasks by date only"
        Me.cbtSearchByTaskDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskStatus
        '
        Me.cbtSearchByTaskStatus.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskStatus.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskStatus.Location = New System.Drawing.Point(245, 185)
        Me.cbtSearchByTaskStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskStatus.Name = "cbtSearchByTaskStatus"
        Me.cbtSearchByTaskStatus.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskStatus.TabIndex = 11
        Me.cbtSearchByTaskStatus.ToolTip = "Search tasks by realization status only"
        Me.cbtSearchByTaskStatus.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskTo
        '
        Me.cbtSearchByTaskTo.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskTo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskTo.Location = New System.Drawing.Point(245, 152)
        Me.cbtSearchByTaskTo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskTo.Name = "cbtSearchByTaskTo"
        Me.cbtSearchByTaskTo.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskTo.TabIndex = 9
        Me.cbtSearchByTaskTo.ToolTip = "Search tasks by users only"
        Me.cbtSearchByTaskTo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskDescription
        '
        Me.cbtSearchByTaskDescription.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskDescription.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskDescription.Location = New System.Drawing.Point(245, 90)
        Me.cbtSearchByTaskDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskDescription.Name = "cbtSearchByTaskDescription"
        Me.cbtSearchByTaskDescription.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskDescription.TabIndex = 5
        Me.cbtSearchByTaskDescription.ToolTip = "Search tasks by description only"
        Me.cbtSearchByTaskDescription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskTitle
        '
        Me.cbtSearchByTaskTitle.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskTitle.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskTitle.Location = New System.Drawing.Point(245, 58)
        Me.cbtSearchByTaskTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskTitle.Name = "cbtSearchByTaskTitle"
        Me.cbtSearchByTaskTitle.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskTitle.TabIndex = 3
        Me.cbtSearchByTaskTitle.ToolTip = "Search tasks by title only"
        Me.cbtSearchByTaskTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByTaskNumber
        '
        Me.cbtSearchByTaskNumber.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByTaskNumber.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSearchByTaskNumber.Location = New System.Drawing.Point(245, 27)
        Me.cbtSearchByTaskNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByTaskNumber.Name = "cbtSearchByTaskNumber"
        Me.cbtSearchByTaskNumber.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByTaskNumber.TabIndex = 1
        Me.cbtSearchByTaskNumber.ToolTip = "Search tasks by number only"
        Me.cbtSearchByTaskNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxTaskCommands
        '
        Me.TablePanel2.SetColumn(Me.gboxTaskCommands, 0)
        Me.gboxTaskCommands.Controls.Add(Me.cbtDeleteTask)
        Me.gboxTaskCommands.Controls.Add(Me.cbtEditTask)
        Me.gboxTaskCommands.Controls.Add(Me.cbtNewTask)
        Me.gboxTaskCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTaskCommands.Location = New System.Drawing.Point(4, 4)
        Me.gboxTaskCommands.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxTaskCommands.Name = "gboxTaskCommands"
        Me.TablePanel2.SetRow(Me.gboxTaskCommands, 0)
        Me.gboxTaskCommands.Size = New System.Drawing.Size(279, 192)
        Me.gboxTaskCommands.TabIndex = 1
        Me.gboxTaskCommands.Text = "Commands"
        '
        'cbtDeleteTask
        '
        Me.cbtDeleteTask.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDeleteTask.Location = New System.Drawing.Point(6, 101)
        Me.cbtDeleteTask.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteTask.Name = "cbtDeleteTask"
        Me.cbtDeleteTask.Size = New System.Drawing.Size(158, 28)
        Me.cbtDeleteTask.TabIndex = 2
        Me.cbtDeleteTask.Text = "Delete task"
        Me.cbtDeleteTask.ToolTip = "Delete selected task"
        Me.cbtDeleteTask.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditTask
        '
        Me.cbtEditTask.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEditTask.Location = New System.Drawing.Point(6, 65)
        Me.cbtEditTask.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditTask.Name = "cbtEditTask"
        Me.cbtEditTask.Size = New System.Drawing.Size(158, 28)
        Me.cbtEditTask.TabIndex = 1
        Me.cbtEditTask.Text = "Edit task"
        Me.cbtEditTask.ToolTip = "Edit selected task"
        Me.cbtEditTask.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtNewTask
        '
        Me.cbtNewTask.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNewTask.Location = New System.Drawing.Point(6, 30)
        Me.cbtNewTask.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewTask.Name = "cbtNewTask"
        Me.cbtNewTask.Size = New System.Drawing.Size(158, 28)
        Me.cbtNewTask.TabIndex = 0
        Me.cbtNewTask.Text = "New task"
        Me.cbtNewTask.ToolTip = "Define new task"
        Me.cbtNewTask.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dbgTasks
        '
        Me.dbgTasks.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.dbgTasks.ContextMenuStrip = Me.popmnuTasks
        Me.dbgTasks.DataSource = Me.ClsTAListItemBindingSource
        Me.dbgTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgTasks.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTasks.Location = New System.Drawing.Point(2, 28)
        Me.dbgTasks.MainView = Me.advgridvMainView
        Me.dbgTasks.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgTasks.Name = "dbgTasks"
        Me.dbgTasks.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit})
        Me.dbgTasks.Size = New System.Drawing.Size(853, 396)
        Me.dbgTasks.TabIndex = 2
        Me.dbgTasks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.advgridvMainView})
        '
        'popmnuTasks
        '
        Me.popmnuTasks.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTasks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewTask, Me.ToolStripSeparator1, Me.NewTask, Me.EditTask, Me.DeleteTask})
        Me.popmnuTasks.Name = "popmnuPositions"
        Me.popmnuTasks.Size = New System.Drawing.Size(157, 114)
        '
        'ViewTask
        '
        Me.ViewTask.Image = My.Resources.Resources.Info_32
        Me.ViewTask.Name = "ViewTask"
        Me.ViewTask.Size = New System.Drawing.Size(156, 26)
        Me.ViewTask.Text = "View task"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'NewTask
        '
        Me.NewTask.Image = My.Resources.Resources.Tasks_32
        Me.NewTask.Name = "NewTask"
        Me.NewTask.Size = New System.Drawing.Size(156, 26)
        Me.NewTask.Text = "New task"
        '
        'EditTask
        '
        Me.EditTask.Image = My.Resources.Resources.Wheel_24
        Me.EditTask.Name = "EditTask"
        Me.EditTask.Size = New System.Drawing.Size(156, 26)
        Me.EditTask.Text = "Edit task"
        '
        'DeleteTask
        '
        Me.DeleteTask.Image = My.Resources.Resources.Cross_32
        Me.DeleteTask.Name = "DeleteTask"
        Me.DeleteTask.Size = New System.Drawing.Size(156, 26)
        Me.DeleteTask.Text = "Delete task"
        '
        'ClsTAListItemBindingSource
        '
        Me.ClsTAListItemBindingSource.DataSource = GetType(clsTAListItem)
        '
        'advgridvMainView
        '
        Me.advgridvMainView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.advgridvMainView.Appearance.GroupRow.Options.UseBackColor = True
        Me.advgridvMainView.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand1})
        Me.advgridvMainView.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colItemStamp, Me.colLocation, Me.colClipping, Me.colVesselName, Me.colMyUrgent, Me.colIsUrgent, Me.colTANumber, Me.colTitle, Me.colStatus, Me.colDateCreated, Me.colDateDue, Me.colDescription})
        Me.advgridvMainView.DetailHeight = 431
        Me.advgridvMainView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        GridFormatRule1.Column = Me.colDateDue
        GridFormatRule1.Name = "Format0"
        FormatConditionRuleExpression1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        FormatConditionRuleExpression1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        FormatConditionRuleExpression1.Appearance.Options.UseFont = True
        FormatConditionRuleExpression1.Appearance.Options.UseForeColor = True
        FormatConditionRuleExpression1.Expression = "([Status] != 'Completed') And ([DateDue] = Today())"
        GridFormatRule1.Rule = FormatConditionRuleExpression1
        GridFormatRule2.Column = Me.colDateDue
        GridFormatRule2.Name = "Format1"
        FormatConditionRuleExpression2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        FormatConditionRuleExpression2.Appearance.ForeColor = System.Drawing.Color.Red
        FormatConditionRuleExpression2.Appearance.Options.UseFont = True
        FormatConditionRuleExpression2.Appearance.Options.UseForeColor = True
        FormatConditionRuleExpression2.Expression = "([Status] != 'Completed') And ([DateDue] < Today())"
        GridFormatRule2.Rule = FormatConditionRuleExpression2
        GridFormatRule3.ApplyToRow = True
        GridFormatRule3.Name = "Format2"
        FormatConditionRuleExpression3.Appearance.ForeColor = System.Drawing.Color.DarkGray
        FormatConditionRuleExpression3.Appearance.Options.UseForeColor = True
        FormatConditionRuleExpression3.Expression = "[Status] = 'Completed'"
        GridFormatRule3.Rule = FormatConditionRuleExpression3
        Me.advgridvMainView.FormatRules.Add(GridFormatRule1)
        Me.advgridvMainView.FormatRules.Add(GridFormatRule2)
        Me.advgridvMainView.FormatRules.Add(GridFormatRule3)
        Me.advgridvMainView.GridControl = Me.dbgTasks
        Me.advgridvMainView.GroupCount = 3
        Me.advgridvMainView.Images = Me.imlIML
        Me.advgridvMainView.Name = "advgridvMainView"
        Me.advgridvMainView.OptionsBehavior.AutoExpandAllGroups = True
        Me.advgridvMainView.OptionsBehavior.Editable = False
        Me.advgridvMainView.OptionsBehavior.ReadOnly = True
        Me.advgridvMainView.OptionsCustomization.AllowBandMoving = False
        Me.advgridvMainView.OptionsCustomization.AllowColumnMoving = False
        Me.advgridvMainView.OptionsCustomization.AllowGroup = False
        Me.advgridvMainView.OptionsCustomization.AllowQuickHideColumns = False
        Me.advgridvMainView.OptionsFind.AlwaysVisible = True
        Me.advgridvMainView.OptionsPrint.ExpandAllDetails = True
        Me.advgridvMainView.OptionsPrint.PrintPreview = True
        Me.advgridvMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.advgridvMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.advgridvMainView.OptionsView.AllowHtmlDrawHeaders = True
        Me.advgridvMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateFocusedItem
        Me.advgridvMainView.OptionsView.AutoCalcPreviewLineCount = True
        Me.advgridvMainView.OptionsView.ColumnAutoWidth = True
        Me.advgridvMainView.OptionsView.ShowChildrenInGroupPanel = True
        Me.advgridvMainView.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.advgridvMainView.OptionsView.ShowIndicator = False
        Me.advgridvMainView.OptionsView.ShowPreview = True
        Me.advgridvMainView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.advgridvMainView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colLocation, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colClipping, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colVesselName, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDescription, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colTANumber, DevExpress.Data.ColumnSortOrder.Descending)})
        Me.advgridvMainView.Tag = "RemoteSelect"
        '
        'gridBand1
        '
        Me.gridBand1.Caption = "Tasks"
        Me.gridBand1.Columns.Add(Me.colItemStamp)
        Me.gridBand1.Columns.Add(Me.colLocation)
        Me.gridBand1.Columns.Add(Me.colClipping)
        Me.gridBand1.Columns.Add(Me.colVesselName)
        Me.gridBand1.Columns.Add(Me.colIsUrgent)
        Me.gridBand1.Columns.Add(Me.colMyUrgent)
        Me.gridBand1.Columns.Add(Me.colTANumber)
        Me.gridBand1.Columns.Add(Me.colTitle)
        Me.gridBand1.Columns.Add(Me.colStatus)
        Me.gridBand1.Columns.Add(Me.colDateCreated)
        Me.gridBand1.Columns.Add(Me.colDateDue)
        Me.gridBand1.Columns.Add(Me.colDescription)
        Me.gridBand1.MinWidth = 1166
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 0
        Me.gridBand1.Width = 1166
        '
        'colItemStamp
        '
        Me.colItemStamp.Caption = " "
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colLocation
        '
        Me.colLocation.Caption = "Location"
        Me.colLocation.FieldName = "Location"
        Me.colLocation.MinWidth = 94
        Me.colLocation.Name = "colLocation"
        Me.colLocation.OptionsColumn.FixedWidth = True
        Me.colLocation.OptionsFilter.AllowFilter = False
        Me.colLocation.Visible = True
        Me.colLocation.Width = 94
        '
        'colClipping
        '
        Me.colClipping.Caption = "Clipping"
        Me.colClipping.FieldName = "Clipping"
        Me.colClipping.ImageOptions.ImageIndex = 2
        Me.colClipping.MinWidth = 11
        Me.colClipping.Name = "colClipping"
        Me.colClipping.OptionsColumn.FixedWidth = True
        Me.colClipping.OptionsFilter.AllowFilter = False
        Me.colClipping.Visible = True
        Me.colClipping.Width = 11
        '
        'colVesselName
        '
        Me.colVesselName.Caption = "Vessel"
        Me.colVesselName.FieldName = "VesselName"
        Me.colVesselName.MinWidth = 169
        Me.colVesselName.Name = "colVesselName"
        Me.colVesselName.OptionsColumn.FixedWidth = True
        Me.colVesselName.Visible = True
        Me.colVesselName.Width = 169
        '
        'colIsUrgent
        '
        Me.colIsUrgent.Caption = "DBUrgent"
        Me.colIsUrgent.FieldName = "IsUrgent"
        Me.colIsUrgent.MinWidth = 24
        Me.colIsUrgent.Name = "colIsUrgent"
        Me.colIsUrgent.Width = 87
        '
        'colMyUrgent
        '
        Me.colMyUrgent.AppearanceCell.Options.UseTextOptions = True
        Me.colMyUrgent.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMyUrgent.Caption = "Urgency"
        Me.colMyUrgent.FieldName = "colMyUrgent"
        Me.colMyUrgent.ImageOptions.ImageIndex = 0
        Me.colMyUrgent.MinWidth = 87
        Me.colMyUrgent.Name = "colMyUrgent"
        Me.colMyUrgent.OptionsColumn.FixedWidth = True
        Me.colMyUrgent.OptionsFilter.AllowFilter = False
        Me.colMyUrgent.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.colMyUrgent.Visible = True
        Me.colMyUrgent.Width = 87
        '
        'colTANumber
        '
        Me.colTANumber.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.colTANumber.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colTANumber.AppearanceCell.Options.UseFont = True
        Me.colTANumber.AppearanceCell.Options.UseForeColor = True
        Me.colTANumber.Caption = "Number"
        Me.colTANumber.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colTANumber.FieldName = "TANumber"
        Me.colTANumber.MinWidth = 129
        Me.colTANumber.Name = "colTANumber"
        Me.colTANumber.OptionsColumn.FixedWidth = True
        Me.colTANumber.Visible = True
        Me.colTANumber.Width = 129
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colTitle
        '
        Me.colTitle.Caption = "Title"
        Me.colTitle.FieldName = "Title"
        Me.colTitle.MinWidth = 59
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.Width = 288
        '
        'colStatus
        '
        Me.colStatus.Caption = "Status"
        Me.colStatus.FieldName = "Status"
        Me.colStatus.MinWidth = 105
        Me.colStatus.Name = "colStatus"
        Me.colStatus.OptionsColumn.FixedWidth = True
        Me.colStatus.Visible = True
        Me.colStatus.Width = 105
        '
        'colDateCreated
        '
        Me.colDateCreated.Caption = "Created date"
        Me.colDateCreated.FieldName = "DateCreated"
        Me.colDateCreated.MinWidth = 105
        Me.colDateCreated.Name = "colDateCreated"
        Me.colDateCreated.OptionsColumn.FixedWidth = True
        Me.colDateCreated.Visible = True
        Me.colDateCreated.Width = 105
        '
        'colDescription
        '
        Me.colDescription.AppearanceCell.ForeColor = System.Drawing.Color.Silver
        Me.colDescription.AppearanceCell.Options.UseForeColor = True
        Me.colDescription.FieldName = "Description"
        Me.colDescription.MinWidth = 24
        Me.colDescription.Name = "colDescription"
        Me.colDescription.RowIndex = 1
        Me.colDescription.Width = 1166
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Warning_32.png")
        Me.imlIML.Images.SetKeyName(1, "Transparent_48.png")
        Me.imlIML.Images.SetKeyName(2, "Clip_32.png")
        Me.imlIML.Images.SetKeyName(3, "Tools_32.png")
        Me.imlIML.Images.SetKeyName(4, "WaitAnim_16.gif")
        Me.imlIML.Images.SetKeyName(5, "ArrowGreen_16.png")
        Me.imlIML.Images.SetKeyName(6, "Ok_32.png")
        Me.imlIML.Images.SetKeyName(7, "CargoShip_Black.png")
        Me.imlIML.Images.SetKeyName(8, "office-building.png")
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'printsysTasks
        '
        Me.printsysTasks.Links.AddRange(New Object() {Me.PrintableComponentLinkTasks})
        '
        'PrintableComponentLinkTasks
        '
        Me.PrintableComponentLinkTasks.Component = Me.dbgTasks
        '
        'PrintableComponentLinkTasks.ImageCollection
        '
        Me.PrintableComponentLinkTasks.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkTasks.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkTasks.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_120x24, "VOYAGER_120x24", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkTasks.ImageCollection.Images.SetKeyName(0, "VOYAGER_120x24")
        Me.PrintableComponentLinkTasks.Landscape = True
        Me.PrintableComponentLinkTasks.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkTasks.PrintingSystemBase = Me.printsysTasks
        Me.PrintableComponentLinkTasks.RtfReportHeader = resources.GetString("PrintableComponentLinkTasks.RtfReportHeader")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 287.2997!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 48.7!)})
        Me.tabpanBase.Controls.Add(Me.splitBase)
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1150, 663)
        Me.tabpanBase.TabIndex = 30
        '
        'splitBase
        '
        Me.tabpanBase.SetColumn(Me.splitBase, 1)
        Me.splitBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitBase.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.splitBase.Horizontal = False
        Me.splitBase.Location = New System.Drawing.Point(290, 3)
        Me.splitBase.Name = "splitBase"
        '
        'splitBase.Panel1
        '
        Me.splitBase.Panel1.Controls.Add(Me.gboxTasksList)
        Me.splitBase.Panel1.Text = "Panel1"
        '
        'splitBase.Panel2
        '
        Me.splitBase.Panel2.Controls.Add(Me.ganttTasks)
        Me.splitBase.Panel2.Text = "Panel2"
        Me.tabpanBase.SetRow(Me.splitBase, 0)
        Me.splitBase.Size = New System.Drawing.Size(857, 657)
        Me.splitBase.SplitterPosition = 426
        Me.splitBase.TabIndex = 3
        '
        'gboxTasksList
        '
        Me.gboxTasksList.Controls.Add(Me.dbgTasks)
        ButtonImageOptions3.Image = My.Resources.Resources.Printer_16_1
        ButtonImageOptions4.Image = My.Resources.Resources.Help_16_1
        Me.gboxTasksList.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print list of the tasks", 1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxTasksList.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxTasksList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTasksList.Location = New System.Drawing.Point(0, 0)
        Me.gboxTasksList.Name = "gboxTasksList"
        Me.gboxTasksList.Size = New System.Drawing.Size(857, 426)
        Me.gboxTasksList.TabIndex = 0
        Me.gboxTasksList.Text = "Tasks list"
        '
        'ganttTasks
        '
        Me.ganttTasks.ChartMappings.BaselineFinishDateFieldName = "DateDue"
        Me.ganttTasks.ChartMappings.BaselineStartDateFieldName = "DateCreated"
        Me.ganttTasks.ChartMappings.FinishDateFieldName = "DateDue"
        Me.ganttTasks.ChartMappings.PredecessorsFieldName = ""
        Me.ganttTasks.ChartMappings.ProgressFieldName = "ProgressPercent"
        Me.ganttTasks.ChartMappings.StartDateFieldName = "DateCreated"
        Me.ganttTasks.ChartMappings.TextFieldName = "Title"
        Me.ganttTasks.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colTANumberGantt, Me.colTitleGantt, Me.colDateDueGantt, Me.colProgressGantt, Me.colDateCreatedGantt, Me.colItemStampGantt, Me.colLocationGantt, Me.colClippingGantt, Me.colVesselNameGantt, Me.colVesselIMONoGantt, Me.colIsUrgentGantt, Me.colIsPrivateGantt, Me.colStatusGantt, Me.colDurationGantt, Me.colDescriptionGantt, Me.colIsOverdue})
        Me.ganttTasks.ContextMenuStrip = Me.popmnuTasks
        Me.ganttTasks.CustomizationFormBounds = New System.Drawing.Rectangle(1184, 536, 314, 325)
        Me.ganttTasks.DataSource = Me.ClsTAListItemBindingSourceGantt
        Me.ganttTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ganttTasks.Location = New System.Drawing.Point(0, 0)
        Me.ganttTasks.Name = "ganttTasks"
        Me.ganttTasks.OptionsBehavior.Editable = False
        Me.ganttTasks.OptionsBehavior.PopulateServiceColumns = True
        Me.ganttTasks.OptionsBehavior.UpdateDependentTaskProgress = DevExpress.Utils.DefaultBoolean.[True]
        Me.ganttTasks.OptionsCustomization.AllowBandMoving = False
        Me.ganttTasks.OptionsCustomization.AllowColumnMoving = False
        Me.ganttTasks.OptionsCustomization.AllowModifyProgress = DevExpress.Utils.DefaultBoolean.[True]
        Me.ganttTasks.OptionsCustomization.AllowQuickHideColumns = False
        Me.ganttTasks.OptionsCustomization.AllowSort = False
        Me.ganttTasks.OptionsCustomization.CustomizationFormSearchBoxVisible = True
        Me.ganttTasks.OptionsCustomization.CustomizationFormSnapMode = DevExpress.Utils.Controls.SnapMode.None
        Me.ganttTasks.OptionsMainTimeRuler.MinUnit = DevExpress.XtraGantt.GanttTimescaleUnit.Month
        Me.ganttTasks.OptionsMenu.EnableColumnMenu = False
        Me.ganttTasks.OptionsMenu.EnableFooterMenu = False
        Me.ganttTasks.OptionsMenu.ShowExpandCollapseItems = False
        Me.ganttTasks.OptionsNavigation.AutoMoveRowFocus = True
        Me.ganttTasks.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.ganttTasks.OptionsSelection.SelectNodesOnRightClick = True
        Me.ganttTasks.OptionsSplitter.FixedPanel = DevExpress.XtraGantt.GanttFixedPanel.TreeList
        Me.ganttTasks.OptionsView.FocusRectStyle = DevExpress.XtraTreeList.DrawFocusRectStyle.RowFocus
        Me.ganttTasks.OptionsView.ShowBaselines = True
        Me.ganttTasks.Size = New System.Drawing.Size(857, 219)
        Me.ganttTasks.SplitterPosition = 480
        Me.ganttTasks.TabIndex = 0
        Me.ganttTasks.TreeListMappings.KeyFieldName = "ItemStamp"
        Me.ganttTasks.TreeListMappings.ParentFieldName = "Location"
        '
        'colTANumberGantt
        '
        Me.colTANumberGantt.Caption = "Number"
        Me.colTANumberGantt.FieldName = "TANumber"
        Me.colTANumberGantt.Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left
        Me.colTANumberGantt.MaxWidth = 120
        Me.colTANumberGantt.MinWidth = 120
        Me.colTANumberGantt.Name = "colTANumberGantt"
        Me.colTANumberGantt.Visible = True
        Me.colTANumberGantt.VisibleIndex = 0
        Me.colTANumberGantt.Width = 120
        '
        'colTitleGantt
        '
        Me.colTitleGantt.FieldName = "Title"
        Me.colTitleGantt.Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left
        Me.colTitleGantt.MinWidth = 250
        Me.colTitleGantt.Name = "colTitleGantt"
        Me.colTitleGantt.Visible = True
        Me.colTitleGantt.VisibleIndex = 1
        Me.colTitleGantt.Width = 292
        '
        'colDateDueGantt
        '
        Me.colDateDueGantt.Caption = "Due date"
        Me.colDateDueGantt.FieldName = "DateDue"
        Me.colDateDueGantt.Fixed = DevExpress.XtraTreeList.Columns.FixedStyle.Left
        Me.colDateDueGantt.MaxWidth = 100
        Me.colDateDueGantt.MinWidth = 100
        Me.colDateDueGantt.Name = "colDateDueGantt"
        Me.colDateDueGantt.Visible = True
        Me.colDateDueGantt.VisibleIndex = 2
        Me.colDateDueGantt.Width = 100
        '
        'colProgressGantt
        '
        Me.colProgressGantt.FieldName = "ProgressPercent"
        Me.colProgressGantt.Name = "colProgressGantt"
        '
        'colDateCreatedGantt
        '
        Me.colDateCreatedGantt.Caption = "Created"
        Me.colDateCreatedGantt.FieldName = "DateCreated"
        Me.colDateCreatedGantt.Name = "colDateCreatedGantt"
        Me.colDateCreatedGantt.Width = 64
        '
        'colItemStampGantt
        '
        Me.colItemStampGantt.FieldName = "ItemStamp"
        Me.colItemStampGantt.Name = "colItemStampGantt"
        '
        'colLocationGantt
        '
        Me.colLocationGantt.FieldName = "Location"
        Me.colLocationGantt.Name = "colLocationGantt"
        '
        'colClippingGantt
        '
        Me.colClippingGantt.FieldName = "Clipping"
        Me.colClippingGantt.Name = "colClippingGantt"
        '
        'colVesselNameGantt
        '
        Me.colVesselNameGantt.FieldName = "VesselName"
        Me.colVesselNameGantt.Name = "colVesselNameGantt"
        '
        'colVesselIMONoGantt
        '
        Me.colVesselIMONoGantt.FieldName = "VesselIMONo"
        Me.colVesselIMONoGantt.Name = "colVesselIMONoGantt"
        '
        'colIsUrgentGantt
        '
        Me.colIsUrgentGantt.FieldName = "IsUrgent"
        Me.colIsUrgentGantt.Name = "colIsUrgentGantt"
        '
        'colIsPrivateGantt
        '
        Me.colIsPrivateGantt.FieldName = "IsPrivate"
        Me.colIsPrivateGantt.Name = "colIsPrivateGantt"
        '
        'colStatusGantt
        '
        Me.colStatusGantt.FieldName = "Status"
        Me.colStatusGantt.Name = "colStatusGantt"
        '
        'colDurationGantt
        '
        Me.colDurationGantt.FieldName = "Duration"
        Me.colDurationGantt.Name = "colDurationGantt"
        '
        'colDescriptionGantt
        '
        Me.colDescriptionGantt.FieldName = "Description"
        Me.colDescriptionGantt.Name = "colDescriptionGantt"
        '
        'ClsTAListItemBindingSourceGantt
        '
        Me.ClsTAListItemBindingSourceGantt.DataSource = GetType(clsTAListItem)
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxTaskCommands)
        Me.TablePanel2.Controls.Add(Me.gboxSearch)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 462.7993!)})
        Me.TablePanel2.Size = New System.Drawing.Size(287, 663)
        Me.TablePanel2.TabIndex = 0
        '
        'colItemStamp2
        '
        Me.colItemStamp2.FieldName = "ItemStamp"
        Me.colItemStamp2.Name = "colItemStamp2"
        Me.colItemStamp2.Visible = True
        Me.colItemStamp2.VisibleIndex = 0
        '
        'colLocation2
        '
        Me.colLocation2.FieldName = "Location"
        Me.colLocation2.Name = "colLocation2"
        Me.colLocation2.Visible = True
        Me.colLocation2.VisibleIndex = 1
        '
        'colClipping2
        '
        Me.colClipping2.FieldName = "Clipping"
        Me.colClipping2.Name = "colClipping2"
        Me.colClipping2.Visible = True
        Me.colClipping2.VisibleIndex = 2
        '
        'colVesselName2
        '
        Me.colVesselName2.FieldName = "VesselName"
        Me.colVesselName2.Name = "colVesselName2"
        Me.colVesselName2.Visible = True
        Me.colVesselName2.VisibleIndex = 3
        '
        'colVesselIMONo1
        '
        Me.colVesselIMONo1.FieldName = "VesselIMONo"
        Me.colVesselIMONo1.Name = "colVesselIMONo1"
        Me.colVesselIMONo1.Visible = True
        Me.colVesselIMONo1.VisibleIndex = 4
        '
        'colIsUrgent2
        '
        Me.colIsUrgent2.FieldName = "IsUrgent"
        Me.colIsUrgent2.Name = "colIsUrgent2"
        Me.colIsUrgent2.Visible = True
        Me.colIsUrgent2.VisibleIndex = 5
        '
        'colIsPrivate1
        '
        Me.colIsPrivate1.FieldName = "IsPrivate"
        Me.colIsPrivate1.Name = "colIsPrivate1"
        Me.colIsPrivate1.Visible = True
        Me.colIsPrivate1.VisibleIndex = 6
        '
        'colTANumber2
        '
        Me.colTANumber2.FieldName = "TANumber"
        Me.colTANumber2.Name = "colTANumber2"
        Me.colTANumber2.Visible = True
        Me.colTANumber2.VisibleIndex = 7
        '
        'colTitle2
        '
        Me.colTitle2.FieldName = "Title"
        Me.colTitle2.Name = "colTitle2"
        Me.colTitle2.Visible = True
        Me.colTitle2.VisibleIndex = 8
        '
        'colStatus2
        '
        Me.colStatus2.FieldName = "Status"
        Me.colStatus2.Name = "colStatus2"
        Me.colStatus2.Visible = True
        Me.colStatus2.VisibleIndex = 9
        '
        'colDateCreated2
        '
        Me.colDateCreated2.FieldName = "DateCreated"
        Me.colDateCreated2.Name = "colDateCreated2"
        Me.colDateCreated2.Visible = True
        Me.colDateCreated2.VisibleIndex = 10
        '
        'colDateDue2
        '
        Me.colDateDue2.FieldName = "DateDue"
        Me.colDateDue2.Name = "colDateDue2"
        Me.colDateDue2.Visible = True
        Me.colDateDue2.VisibleIndex = 11
        '
        'colDutation1
        '
        Me.colDutation1.FieldName = "Dutation"
        Me.colDutation1.Name = "colDutation1"
        Me.colDutation1.Visible = True
        Me.colDutation1.VisibleIndex = 12
        '
        'colDescription2
        '
        Me.colDescription2.FieldName = "Description"
        Me.colDescription2.Name = "colDescription2"
        Me.colDescription2.Visible = True
        Me.colDescription2.VisibleIndex = 13
        '
        'colItemStamp1
        '
        Me.colItemStamp1.FieldName = "ItemStamp"
        Me.colItemStamp1.Name = "colItemStamp1"
        Me.colItemStamp1.Visible = True
        Me.colItemStamp1.VisibleIndex = 0
        '
        'colLocation1
        '
        Me.colLocation1.FieldName = "Location"
        Me.colLocation1.Name = "colLocation1"
        Me.colLocation1.Visible = True
        Me.colLocation1.VisibleIndex = 1
        '
        'colClipping1
        '
        Me.colClipping1.FieldName = "Clipping"
        Me.colClipping1.Name = "colClipping1"
        Me.colClipping1.Visible = True
        Me.colClipping1.VisibleIndex = 2
        '
        'colVesselName1
        '
        Me.colVesselName1.FieldName = "VesselName"
        Me.colVesselName1.Name = "colVesselName1"
        Me.colVesselName1.Visible = True
        Me.colVesselName1.VisibleIndex = 3
        '
        'colVesselIMONo
        '
        Me.colVesselIMONo.FieldName = "VesselIMONo"
        Me.colVesselIMONo.Name = "colVesselIMONo"
        Me.colVesselIMONo.Visible = True
        Me.colVesselIMONo.VisibleIndex = 4
        '
        'colIsUrgent1
        '
        Me.colIsUrgent1.FieldName = "IsUrgent"
        Me.colIsUrgent1.Name = "colIsUrgent1"
        Me.colIsUrgent1.Visible = True
        Me.colIsUrgent1.VisibleIndex = 5
        '
        'colIsPrivate
        '
        Me.colIsPrivate.FieldName = "IsPrivate"
        Me.colIsPrivate.Name = "colIsPrivate"
        Me.colIsPrivate.Visible = True
        Me.colIsPrivate.VisibleIndex = 6
        '
        'colTANumber1
        '
        Me.colTANumber1.FieldName = "TANumber"
        Me.colTANumber1.Name = "colTANumber1"
        Me.colTANumber1.Visible = True
        Me.colTANumber1.VisibleIndex = 7
        '
        'colTitle1
        '
        Me.colTitle1.FieldName = "Title"
        Me.colTitle1.Name = "colTitle1"
        Me.colTitle1.Visible = True
        Me.colTitle1.VisibleIndex = 8
        '
        'colStatus1
        '
        Me.colStatus1.FieldName = "Status"
        Me.colStatus1.Name = "colStatus1"
        Me.colStatus1.Visible = True
        Me.colStatus1.VisibleIndex = 9
        '
        'colDateCreated1
        '
        Me.colDateCreated1.FieldName = "DateCreated"
        Me.colDateCreated1.Name = "colDateCreated1"
        Me.colDateCreated1.Visible = True
        Me.colDateCreated1.VisibleIndex = 10
        '
        'colDateDue1
        '
        Me.colDateDue1.FieldName = "DateDue"
        Me.colDateDue1.Name = "colDateDue1"
        Me.colDateDue1.Visible = True
        Me.colDateDue1.VisibleIndex = 11
        '
        'colDutation
        '
        Me.colDutation.FieldName = "Dutation"
        Me.colDutation.Name = "colDutation"
        Me.colDutation.Visible = True
        Me.colDutation.VisibleIndex = 12
        '
        'colDescription1
        '
        Me.colDescription1.FieldName = "Description"
        Me.colDescription1.Name = "colDescription1"
        Me.colDescription1.Visible = True
        Me.colDescription1.VisibleIndex = 13
        '
        'frmTasksManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 663)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmTasksManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1152, 666)
        Me.Name = "frmTasksManager"
        Me.Text = "All vessels - tasks manager"
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.cmbCreatedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsPositionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToTaskDueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToTaskDueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToTaskDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToTaskDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromTaskDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromTaskDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsDueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaskStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTaskCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTaskCommands.ResumeLayout(False)
        CType(Me.dbgTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuTasks.ResumeLayout(False)
        CType(Me.ClsTAListItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.advgridvMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkTasks.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.splitBase.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBase.Panel1.ResumeLayout(False)
        CType(Me.splitBase.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBase.Panel2.ResumeLayout(False)
        CType(Me.splitBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBase.ResumeLayout(False)
        CType(Me.gboxTasksList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTasksList.ResumeLayout(False)
        CType(Me.ganttTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsTAListItemBindingSourceGantt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
