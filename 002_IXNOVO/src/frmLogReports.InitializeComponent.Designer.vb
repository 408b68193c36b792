Partial Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE FORMS DESIGNER
    'IT CAN BE MODIFIED USING THE FORMS DESIGNER.  
    'DO NOT MODIFY IT IN THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogReports))
        Me.colAPNResult = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsArchive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gboxJobReports = New DevExpress.XtraEditors.GroupControl()
        Me.gridJobReports = New DevExpress.XtraGrid.GridControl()
        Me.popmnuJobReports = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewJobReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewJobReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditJobReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteJobReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReportCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDetails = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.mycolIsArchive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsCriticalEquipment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsReportCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colJobTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDetails = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsConfirmRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogConfirmName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogConfirmPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReportSource = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWorkOrderPercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPNValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMALogReportItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysLogReports = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkReports = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.gboxCommands = New DevExpress.XtraEditors.GroupControl()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.chkSaveAsDefault = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControlJobsComponents = New DevExpress.XtraEditors.PanelControl()
        Me.chkCriticalEquipment = New DevExpress.XtraEditors.CheckEdit()
        Me.txtComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtJobNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSearchByComponent = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByJob = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByCriticalEquipment = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClearAllReports = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControlDates = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtResetDates = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpToDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpFromDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbPredefindDateRange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSearchByDate = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbSelectedDevice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtShowAllReports = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByDevice = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControlPositions = New DevExpress.XtraEditors.PanelControl()
        Me.cbtSearchByPosition = New DevExpress.XtraEditors.SimpleButton()
        Me.rbtgroupPositions = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbSelectedPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PanelControlResults = New DevExpress.XtraEditors.PanelControl()
        Me.cbtSearchByAutomation = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbchkTestResults = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.rbtgroupAutomation = New DevExpress.XtraEditors.RadioGroup()
        Me.PanelControlUsers = New DevExpress.XtraEditors.PanelControl()
        Me.cbtSearchByUser = New DevExpress.XtraEditors.SimpleButton()
        Me.rbtgroupUsers = New DevExpress.XtraEditors.RadioGroup()
        Me.cmbchkUsers = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        CType(Me.gboxJobReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxJobReports.SuspendLayout()
        CType(Me.gridJobReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuJobReports.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMALogReportItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysLogReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkReports.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCommands.SuspendLayout()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlJobsComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlJobsComponents.SuspendLayout()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlDates.SuspendLayout()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPredefindDateRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSelectedDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlPositions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlPositions.SuspendLayout()
        CType(Me.rbtgroupPositions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSelectedPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlResults.SuspendLayout()
        CType(Me.cmbchkTestResults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtgroupAutomation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlUsers.SuspendLayout()
        CType(Me.rbtgroupUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'colAPNResult
        '
        Me.colAPNResult.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNResult.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNResult.Caption = "Test result"
        Me.colAPNResult.FieldName = "APNResult"
        Me.colAPNResult.MaxWidth = 87
        Me.colAPNResult.MinWidth = 87
        Me.colAPNResult.Name = "colAPNResult"
        Me.colAPNResult.OptionsColumn.AllowEdit = False
        Me.colAPNResult.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAPNResult.OptionsColumn.AllowMove = False
        Me.colAPNResult.OptionsColumn.FixedWidth = True
        Me.colAPNResult.OptionsColumn.ReadOnly = True
        Me.colAPNResult.Visible = True
        Me.colAPNResult.VisibleIndex = 19
        Me.colAPNResult.Width = 87
        '
        'colIsArchive
        '
        Me.colIsArchive.Caption = "IsArchive"
        Me.colIsArchive.FieldName = "IsArchive"
        Me.colIsArchive.MinWidth = 24
        Me.colIsArchive.Name = "colIsArchive"
        Me.colIsArchive.Width = 87
        '
        'gboxJobReports
        '
        Me.gboxJobReports.CaptionImageOptions.Image = My.Resources.Resources.LogReports_16
        Me.tabpanBase.SetColumn(Me.gboxJobReports, 1)
        Me.gboxJobReports.Controls.Add(Me.gridJobReports)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxJobReports.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxJobReports.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxJobReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxJobReports.Location = New System.Drawing.Point(315, 4)
        Me.gboxJobReports.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxJobReports.Name = "gboxJobReports"
        Me.tabpanBase.SetRow(Me.gboxJobReports, 0)
        Me.gboxJobReports.Size = New System.Drawing.Size(766, 826)
        Me.gboxJobReports.TabIndex = 0
        Me.gboxJobReports.Text = "Job reports"
        '
        'gridJobReports
        '
        Me.gridJobReports.ContextMenuStrip = Me.popmnuJobReports
        Me.gridJobReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobReports.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobReports.Location = New System.Drawing.Point(2, 28)
        Me.gridJobReports.MainView = Me.gviewMainView
        Me.gridJobReports.Margin = New System.Windows.Forms.Padding(4)
        Me.gridJobReports.Name = "gridJobReports"
        Me.gridJobReports.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDetails, Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit})
        Me.gridJobReports.Size = New System.Drawing.Size(762, 796)
        Me.gridJobReports.TabIndex = 0
        Me.gridJobReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuJobReports
        '
        Me.popmnuJobReports.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuJobReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewJobReport, Me.ToolStripSeparator1, Me.NewJobReport, Me.EditJobReport, Me.DeleteJobReport})
        Me.popmnuJobReports.Name = "popmnuConsumables"
        Me.popmnuJobReports.Size = New System.Drawing.Size(198, 114)
        '
        'ViewJobReport
        '
        Me.ViewJobReport.Image = My.Resources.Resources.Info_16
        Me.ViewJobReport.Name = "ViewJobReport"
        Me.ViewJobReport.Size = New System.Drawing.Size(197, 26)
        Me.ViewJobReport.Text = "View job report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'NewJobReport
        '
        Me.NewJobReport.Image = My.Resources.Resources.LogReports_16
        Me.NewJobReport.Name = "NewJobReport"
        Me.NewJobReport.Size = New System.Drawing.Size(197, 26)
        Me.NewJobReport.Text = "New job report"
        Me.NewJobReport.Visible = False
        '
        'EditJobReport
        '
        Me.EditJobReport.Image = My.Resources.Resources.Wheel_24
        Me.EditJobReport.Name = "EditJobReport"
        Me.EditJobReport.Size = New System.Drawing.Size(197, 26)
        Me.EditJobReport.Text = "Edit job report"
        '
        'DeleteJobReport
        '
        Me.DeleteJobReport.Image = My.Resources.Resources.Cross_32
        Me.DeleteJobReport.Name = "DeleteJobReport"
        Me.DeleteJobReport.Size = New System.Drawing.Size(197, 26)
        Me.DeleteJobReport.Text = "Delete job report"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsReportCompleted, Me.colComponentNumber, Me.colComponentTitle, Me.mycolIsArchive, Me.mycolIsCriticalEquipment, Me.mycolIsReportCompleted, Me.mycolIsConfirmRequired, Me.mycolAdvancedReport, Me.colJobNumber, Me.colJobTitle, Me.colDateTime, Me.colRunHours, Me.colDetails, Me.colLogUserName, Me.colLogUserPosition, Me.colIsConfirmRequired, Me.colLogConfirmName, Me.colLogConfirmPosition, Me.colAdvancedReport, Me.colReportSource, Me.colWorkOrderPercent, Me.colAPNCode, Me.colAPNValue, Me.colAPNResult, Me.colConnectionString, Me.colIsArchive})
        Me.gviewMainView.DetailHeight = 431
        StyleFormatCondition1.Appearance.BackColor = System.Drawing.Color.Red
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition1.Appearance.Options.UseBackColor = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colAPNResult
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = "Not passed"
        StyleFormatCondition2.Appearance.BackColor = System.Drawing.Color.Silver
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition2.Appearance.Options.UseBackColor = True
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colAPNResult
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Not tested"
        StyleFormatCondition3.Appearance.ForeColor = System.Drawing.Color.Gray
        StyleFormatCondition3.Appearance.Options.UseForeColor = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Column = Me.colIsArchive
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = True
        Me.gviewMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3})
        Me.gviewMainView.GridControl = Me.gridJobReports
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsFind.SearchInPreview = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.PrintFilterInfo = True
        Me.gviewMainView.OptionsPrint.PrintFooter = False
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.NeverAnimate
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.RowAutoHeight = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colIsReportCompleted
        '
        Me.colIsReportCompleted.FieldName = "IsReportCompleted"
        Me.colIsReportCompleted.MinWidth = 24
        Me.colIsReportCompleted.Name = "colIsReportCompleted"
        Me.colIsReportCompleted.Width = 87
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Component"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentNumber.MaxWidth = 105
        Me.colComponentNumber.MinWidth = 105
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowShowHide = False
        Me.colComponentNumber.OptionsColumn.AllowSize = False
        Me.colComponentNumber.OptionsColumn.FixedWidth = True
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 7
        Me.colComponentNumber.Width = 105
        '
        'colComponentTitle
        '
        Me.colComponentTitle.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.MaxWidth = 350
        Me.colComponentTitle.MinWidth = 175
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.OptionsColumn.AllowEdit = False
        Me.colComponentTitle.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentTitle.OptionsColumn.AllowMove = False
        Me.colComponentTitle.OptionsColumn.AllowShowHide = False
        Me.colComponentTitle.OptionsColumn.ReadOnly = True
        Me.colComponentTitle.Visible = True
        Me.colComponentTitle.VisibleIndex = 8
        Me.colComponentTitle.Width = 175
        '
        'RepositoryItemMemoEditDetails
        '
        Me.RepositoryItemMemoEditDetails.Name = "RepositoryItemMemoEditDetails"
        '
        'mycolIsArchive
        '
        Me.mycolIsArchive.Caption = " "
        Me.mycolIsArchive.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsArchive.FieldName = "mycolIsArchive"
        Me.mycolIsArchive.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsArchive.ImageOptions.ImageIndex = 10
        Me.mycolIsArchive.MaxWidth = 35
        Me.mycolIsArchive.MinWidth = 35
        Me.mycolIsArchive.Name = "mycolIsArchive"
        Me.mycolIsArchive.OptionsColumn.AllowMove = False
        Me.mycolIsArchive.OptionsColumn.AllowSize = False
        Me.mycolIsArchive.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsArchive.OptionsColumn.FixedWidth = True
        Me.mycolIsArchive.OptionsFilter.AllowFilter = False
        Me.mycolIsArchive.ToolTip = "Archive report"
        Me.mycolIsArchive.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsArchive.Visible = True
        Me.mycolIsArchive.VisibleIndex = 0
        Me.mycolIsArchive.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolIsCriticalEquipment
        '
        Me.mycolIsCriticalEquipment.Caption = " "
        Me.mycolIsCriticalEquipment.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsCriticalEquipment.FieldName = "mycolIsCriticalEquipment"
        Me.mycolIsCriticalEquipment.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsCriticalEquipment.ImageOptions.ImageIndex = 9
        Me.mycolIsCriticalEquipment.MaxWidth = 35
        Me.mycolIsCriticalEquipment.MinWidth = 35
        Me.mycolIsCriticalEquipment.Name = "mycolIsCriticalEquipment"
        Me.mycolIsCriticalEquipment.OptionsColumn.AllowMove = False
        Me.mycolIsCriticalEquipment.OptionsColumn.AllowSize = False
        Me.mycolIsCriticalEquipment.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsCriticalEquipment.OptionsColumn.FixedWidth = True
        Me.mycolIsCriticalEquipment.OptionsFilter.AllowFilter = False
        Me.mycolIsCriticalEquipment.ToolTip = "Critical equipment job report"
        Me.mycolIsCriticalEquipment.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsCriticalEquipment.Visible = True
        Me.mycolIsCriticalEquipment.VisibleIndex = 1
        Me.mycolIsCriticalEquipment.Width = 35
        '
        'mycolIsReportCompleted
        '
        Me.mycolIsReportCompleted.Caption = " "
        Me.mycolIsReportCompleted.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsReportCompleted.FieldName = "mycolIsReportCompleted"
        Me.mycolIsReportCompleted.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsReportCompleted.ImageOptions.ImageIndex = 5
        Me.mycolIsReportCompleted.MaxWidth = 35
        Me.mycolIsReportCompleted.MinWidth = 35
        Me.mycolIsReportCompleted.Name = "mycolIsReportCompleted"
        Me.mycolIsReportCompleted.OptionsColumn.AllowMove = False
        Me.mycolIsReportCompleted.OptionsColumn.AllowSize = False
        Me.mycolIsReportCompleted.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsReportCompleted.OptionsColumn.FixedWidth = True
        Me.mycolIsReportCompleted.OptionsFilter.AllowFilter = False
        Me.mycolIsReportCompleted.ToolTip = "Report completed"
        Me.mycolIsReportCompleted.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsReportCompleted.Visible = True
        Me.mycolIsReportCompleted.VisibleIndex = 2
        Me.mycolIsReportCompleted.Width = 35
        '
        'mycolIsConfirmRequired
        '
        Me.mycolIsConfirmRequired.Caption = " "
        Me.mycolIsConfirmRequired.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsConfirmRequired.FieldName = "mycolIsConfirmRequired"
        Me.mycolIsConfirmRequired.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolIsConfirmRequired.ImageOptions.ImageIndex = 6
        Me.mycolIsConfirmRequired.MaxWidth = 35
        Me.mycolIsConfirmRequired.MinWidth = 35
        Me.mycolIsConfirmRequired.Name = "mycolIsConfirmRequired"
        Me.mycolIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.mycolIsConfirmRequired.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.mycolIsConfirmRequired.OptionsFilter.AllowFilter = False
        Me.mycolIsConfirmRequired.ToolTip = "Report confirm required"
        Me.mycolIsConfirmRequired.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsConfirmRequired.Visible = True
        Me.mycolIsConfirmRequired.VisibleIndex = 3
        Me.mycolIsConfirmRequired.Width = 35
        '
        'mycolAdvancedReport
        '
        Me.mycolAdvancedReport.Caption = " "
        Me.mycolAdvancedReport.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolAdvancedReport.FieldName = "mycolAdvancedReport"
        Me.mycolAdvancedReport.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolAdvancedReport.ImageOptions.ImageIndex = 7
        Me.mycolAdvancedReport.MaxWidth = 35
        Me.mycolAdvancedReport.MinWidth = 35
        Me.mycolAdvancedReport.Name = "mycolAdvancedReport"
        Me.mycolAdvancedReport.OptionsColumn.AllowMove = False
        Me.mycolAdvancedReport.OptionsColumn.AllowSize = False
        Me.mycolAdvancedReport.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolAdvancedReport.OptionsColumn.FixedWidth = True
        Me.mycolAdvancedReport.OptionsFilter.AllowFilter = False
        Me.mycolAdvancedReport.ToolTip = "Advanced report enclosed"
        Me.mycolAdvancedReport.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolAdvancedReport.Visible = True
        Me.mycolAdvancedReport.VisibleIndex = 4
        Me.mycolAdvancedReport.Width = 35
        '
        'colJobNumber
        '
        Me.colJobNumber.Caption = "Number"
        Me.colJobNumber.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colJobNumber.FieldName = "JobNumber"
        Me.colJobNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colJobNumber.MaxWidth = 120
        Me.colJobNumber.MinWidth = 120
        Me.colJobNumber.Name = "colJobNumber"
        Me.colJobNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colJobNumber.OptionsColumn.AllowMove = False
        Me.colJobNumber.OptionsColumn.AllowSize = False
        Me.colJobNumber.OptionsColumn.FixedWidth = True
        Me.colJobNumber.Visible = True
        Me.colJobNumber.VisibleIndex = 5
        Me.colJobNumber.Width = 120
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colJobTitle
        '
        Me.colJobTitle.AppearanceCell.Options.UseTextOptions = True
        Me.colJobTitle.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colJobTitle.Caption = "Title"
        Me.colJobTitle.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colJobTitle.FieldName = "JobTitle"
        Me.colJobTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colJobTitle.MaxWidth = 350
        Me.colJobTitle.MinWidth = 175
        Me.colJobTitle.Name = "colJobTitle"
        Me.colJobTitle.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colJobTitle.OptionsColumn.AllowMove = False
        Me.colJobTitle.OptionsColumn.ReadOnly = True
        Me.colJobTitle.Visible = True
        Me.colJobTitle.VisibleIndex = 6
        Me.colJobTitle.Width = 256
        '
        'colDateTime
        '
        Me.colDateTime.Caption = "Date"
        Me.colDateTime.FieldName = "DateTime"
        Me.colDateTime.MaxWidth = 81
        Me.colDateTime.MinWidth = 81
        Me.colDateTime.Name = "colDateTime"
        Me.colDateTime.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDateTime.OptionsColumn.AllowMove = False
        Me.colDateTime.OptionsColumn.AllowSize = False
        Me.colDateTime.OptionsColumn.FixedWidth = True
        Me.colDateTime.Visible = True
        Me.colDateTime.VisibleIndex = 9
        Me.colDateTime.Width = 81
        '
        'colRunHours
        '
        Me.colRunHours.AppearanceCell.Options.UseTextOptions = True
        Me.colRunHours.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHours.Caption = "Run hours"
        Me.colRunHours.FieldName = "RunHours"
        Me.colRunHours.MaxWidth = 70
        Me.colRunHours.MinWidth = 70
        Me.colRunHours.Name = "colRunHours"
        Me.colRunHours.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRunHours.OptionsColumn.AllowMove = False
        Me.colRunHours.OptionsColumn.AllowSize = False
        Me.colRunHours.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRunHours.OptionsColumn.FixedWidth = True
        Me.colRunHours.Visible = True
        Me.colRunHours.VisibleIndex = 10
        Me.colRunHours.Width = 70
        '
        'colDetails
        '
        Me.colDetails.Caption = "Details"
        Me.colDetails.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colDetails.FieldName = "Details"
        Me.colDetails.MinWidth = 350
        Me.colDetails.Name = "colDetails"
        Me.colDetails.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDetails.OptionsColumn.AllowMove = False
        Me.colDetails.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDetails.Visible = True
        Me.colDetails.VisibleIndex = 11
        Me.colDetails.Width = 350
        '
        'colLogUserName
        '
        Me.colLogUserName.AppearanceCell.Options.UseTextOptions = True
        Me.colLogUserName.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colLogUserName.Caption = "Reported by"
        Me.colLogUserName.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colLogUserName.FieldName = "LogUserName"
        Me.colLogUserName.MaxWidth = 151
        Me.colLogUserName.MinWidth = 151
        Me.colLogUserName.Name = "colLogUserName"
        Me.colLogUserName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserName.OptionsColumn.AllowMove = False
        Me.colLogUserName.OptionsColumn.AllowSize = False
        Me.colLogUserName.OptionsColumn.FixedWidth = True
        Me.colLogUserName.Visible = True
        Me.colLogUserName.VisibleIndex = 12
        Me.colLogUserName.Width = 151
        '
        'colLogUserPosition
        '
        Me.colLogUserPosition.Caption = "Position"
        Me.colLogUserPosition.FieldName = "LogUserPosition"
        Me.colLogUserPosition.MaxWidth = 105
        Me.colLogUserPosition.MinWidth = 105
        Me.colLogUserPosition.Name = "colLogUserPosition"
        Me.colLogUserPosition.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserPosition.OptionsColumn.AllowMove = False
        Me.colLogUserPosition.OptionsColumn.AllowSize = False
        Me.colLogUserPosition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserPosition.OptionsColumn.FixedWidth = True
        Me.colLogUserPosition.Visible = True
        Me.colLogUserPosition.VisibleIndex = 13
        Me.colLogUserPosition.Width = 105
        '
        'colIsConfirmRequired
        '
        Me.colIsConfirmRequired.FieldName = "IsConfirmRequired"
        Me.colIsConfirmRequired.MinWidth = 24
        Me.colIsConfirmRequired.Name = "colIsConfirmRequired"
        Me.colIsConfirmRequired.OptionsColumn.AllowMove = False
        Me.colIsConfirmRequired.OptionsColumn.AllowSize = False
        Me.colIsConfirmRequired.OptionsColumn.FixedWidth = True
        Me.colIsConfirmRequired.Width = 87
        '
        'colLogConfirmName
        '
        Me.colLogConfirmName.AppearanceCell.Options.UseTextOptions = True
        Me.colLogConfirmName.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colLogConfirmName.Caption = "Confirmed by"
        Me.colLogConfirmName.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colLogConfirmName.FieldName = "LogConfirmName"
        Me.colLogConfirmName.MaxWidth = 151
        Me.colLogConfirmName.MinWidth = 151
        Me.colLogConfirmName.Name = "colLogConfirmName"
        Me.colLogConfirmName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogConfirmName.OptionsColumn.AllowMove = False
        Me.colLogConfirmName.OptionsColumn.AllowSize = False
        Me.colLogConfirmName.OptionsColumn.FixedWidth = True
        Me.colLogConfirmName.Visible = True
        Me.colLogConfirmName.VisibleIndex = 14
        Me.colLogConfirmName.Width = 151
        '
        'colLogConfirmPosition
        '
        Me.colLogConfirmPosition.Caption = "Position"
        Me.colLogConfirmPosition.FieldName = "LogConfirmPosition"
        Me.colLogConfirmPosition.MaxWidth = 105
        Me.colLogConfirmPosition.MinWidth = 105
        Me.colLogConfirmPosition.Name = "colLogConfirmPosition"
        Me.colLogConfirmPosition.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogConfirmPosition.OptionsColumn.AllowMove = False
        Me.colLogConfirmPosition.OptionsColumn.AllowSize = False
        Me.colLogConfirmPosition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogConfirmPosition.OptionsColumn.FixedWidth = True
        Me.colLogConfirmPosition.Visible = True
        Me.colLogConfirmPosition.VisibleIndex = 15
        Me.colLogConfirmPosition.Width = 105
        '
        'colAdvancedReport
        '
        Me.colAdvancedReport.FieldName = "AdvancedReport"
        Me.colAdvancedReport.MinWidth = 24
        Me.colAdvancedReport.Name = "colAdvancedReport"
        Me.colAdvancedReport.Width = 87
        '
        'colReportSource
        '
        Me.colReportSource.Caption = "Work order"
        Me.colReportSource.FieldName = "ReportSource"
        Me.colReportSource.MaxWidth = 94
        Me.colReportSource.MinWidth = 94
        Me.colReportSource.Name = "colReportSource"
        Me.colReportSource.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colReportSource.OptionsColumn.AllowMove = False
        Me.colReportSource.OptionsColumn.AllowSize = False
        Me.colReportSource.OptionsColumn.FixedWidth = True
        Me.colReportSource.Width = 94
        '
        'colWorkOrderPercent
        '
        Me.colWorkOrderPercent.AppearanceCell.Options.UseTextOptions = True
        Me.colWorkOrderPercent.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colWorkOrderPercent.Caption = "Percent"
        Me.colWorkOrderPercent.FieldName = "WorkOrderPercent"
        Me.colWorkOrderPercent.MaxWidth = 59
        Me.colWorkOrderPercent.MinWidth = 59
        Me.colWorkOrderPercent.Name = "colWorkOrderPercent"
        Me.colWorkOrderPercent.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colWorkOrderPercent.OptionsColumn.AllowMove = False
        Me.colWorkOrderPercent.OptionsColumn.AllowSize = False
        Me.colWorkOrderPercent.OptionsColumn.FixedWidth = True
        Me.colWorkOrderPercent.Visible = True
        Me.colWorkOrderPercent.VisibleIndex = 16
        Me.colWorkOrderPercent.Width = 59
        '
        'colAPNCode
        '
        Me.colAPNCode.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNCode.Caption = "APN code"
        Me.colAPNCode.FieldName = "APNCode"
        Me.colAPNCode.MaxWidth = 81
        Me.colAPNCode.MinWidth = 70
        Me.colAPNCode.Name = "colAPNCode"
        Me.colAPNCode.OptionsColumn.AllowEdit = False
        Me.colAPNCode.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAPNCode.OptionsColumn.AllowMove = False
        Me.colAPNCode.OptionsColumn.AllowShowHide = False
        Me.colAPNCode.OptionsColumn.FixedWidth = True
        Me.colAPNCode.OptionsColumn.ReadOnly = True
        Me.colAPNCode.Visible = True
        Me.colAPNCode.VisibleIndex = 17
        Me.colAPNCode.Width = 70
        '
        'colAPNValue
        '
        Me.colAPNValue.AppearanceCell.Options.UseTextOptions = True
        Me.colAPNValue.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAPNValue.Caption = "APN Value"
        Me.colAPNValue.FieldName = "APNValue"
        Me.colAPNValue.MaxWidth = 81
        Me.colAPNValue.MinWidth = 70
        Me.colAPNValue.Name = "colAPNValue"
        Me.colAPNValue.OptionsColumn.AllowEdit = False
        Me.colAPNValue.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAPNValue.OptionsColumn.AllowMove = False
        Me.colAPNValue.OptionsColumn.FixedWidth = True
        Me.colAPNValue.OptionsColumn.ReadOnly = True
        Me.colAPNValue.Visible = True
        Me.colAPNValue.VisibleIndex = 18
        Me.colAPNValue.Width = 70
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Info_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.UserGreen_16, "UserGreen_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "UserGreen_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DocAdvanced_16, "DocAdvanced_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "DocAdvanced_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WaitAnim_16_new, "WaitAnim_16_new", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "WaitAnim_16_new")
        Me.imlIML.InsertImage(My.Resources.Resources.Exclamation_16, "Exclamation_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "Exclamation_16")
        Me.imlIML.Images.SetKeyName(10, "WOSingleFiled_16_N.png")
        '
        'cbtPrint
        '
        Me.cbtPrint.ImageOptions.Image = CType(resources.GetObject("cbtPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.cbtPrint.Location = New System.Drawing.Point(150, 66)
        Me.cbtPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtPrint.Name = "cbtPrint"
        Me.cbtPrint.Size = New System.Drawing.Size(127, 27)
        Me.cbtPrint.TabIndex = 3
        Me.cbtPrint.Text = "Print reports"
        Me.cbtPrint.ToolTip = "Prints list of filtered reports"
        Me.cbtPrint.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtView.Location = New System.Drawing.Point(150, 30)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(127, 28)
        Me.cbtView.TabIndex = 2
        Me.cbtView.Text = "View report"
        Me.cbtView.ToolTip = "View selected report"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtDelete.Location = New System.Drawing.Point(11, 65)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(130, 28)
        Me.cbtDelete.TabIndex = 1
        Me.cbtDelete.Text = "Delete report"
        Me.cbtDelete.ToolTip = "Delete selected report"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEdit.Location = New System.Drawing.Point(11, 30)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(130, 28)
        Me.cbtEdit.TabIndex = 0
        Me.cbtEdit.Text = "Edit report"
        Me.cbtEdit.ToolTip = "Edit selected report"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMALogReportItemBindingSource
        '
        Me.ClsMALogReportItemBindingSource.DataSource = GetType(clsMALogReportItem)
        '
        'printsysLogReports
        '
        Me.printsysLogReports.Links.AddRange(New Object() {Me.PrintableComponentLinkReports})
        '
        'PrintableComponentLinkReports
        '
        Me.PrintableComponentLinkReports.Component = Me.gridJobReports
        '
        '
        '
        Me.PrintableComponentLinkReports.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkReports.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkReports.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkReports.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkReports.Landscape = True
        Me.PrintableComponentLinkReports.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkReports.PrintingSystemBase = Me.printsysLogReports
        '
        'gboxCommands
        '
        Me.TablePanel2.SetColumn(Me.gboxCommands, 0)
        Me.gboxCommands.Controls.Add(Me.cbtPrint)
        Me.gboxCommands.Controls.Add(Me.cbtDelete)
        Me.gboxCommands.Controls.Add(Me.cbtView)
        Me.gboxCommands.Controls.Add(Me.cbtEdit)
        Me.gboxCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCommands.Location = New System.Drawing.Point(4, 4)
        Me.gboxCommands.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCommands.Name = "gboxCommands"
        Me.TablePanel2.SetRow(Me.gboxCommands, 0)
        Me.gboxCommands.Size = New System.Drawing.Size(297, 243)
        Me.gboxCommands.TabIndex = 0
        Me.gboxCommands.Text = "Commands"
        '
        'gboxSearch
        '
        Me.TablePanel2.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.chkSaveAsDefault)
        Me.gboxSearch.Controls.Add(Me.LabelControl6)
        Me.gboxSearch.Controls.Add(Me.PanelControlJobsComponents)
        Me.gboxSearch.Controls.Add(Me.cbtClearAllReports)
        Me.gboxSearch.Controls.Add(Me.PanelControlDates)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByAll)
        Me.gboxSearch.Controls.Add(Me.cmbSelectedDevice)
        Me.gboxSearch.Controls.Add(Me.cbtShowAllReports)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDevice)
        Me.gboxSearch.Controls.Add(Me.PanelControlPositions)
        Me.gboxSearch.Controls.Add(Me.PanelControlResults)
        Me.gboxSearch.Controls.Add(Me.PanelControlUsers)
        Me.gboxSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSearch.Location = New System.Drawing.Point(4, 255)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel2.SetRow(Me.gboxSearch, 1)
        Me.gboxSearch.Size = New System.Drawing.Size(297, 569)
        Me.gboxSearch.TabIndex = 0
        Me.gboxSearch.Text = "Filter reports"
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(11, 536)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSaveAsDefault.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSaveAsDefault.Properties.Caption = "Save as default"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(123, 24)
        Me.chkSaveAsDefault.TabIndex = 40
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(-6, 251)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl6.TabIndex = 43
        Me.LabelControl6.Text = "Device:"
        '
        'PanelControlJobsComponents
        '
        Me.PanelControlJobsComponents.Controls.Add(Me.chkCriticalEquipment)
        Me.PanelControlJobsComponents.Controls.Add(Me.txtComponentNumber)
        Me.PanelControlJobsComponents.Controls.Add(Me.LabelControl2)
        Me.PanelControlJobsComponents.Controls.Add(Me.txtJobNumber)
        Me.PanelControlJobsComponents.Controls.Add(Me.LabelControl1)
        Me.PanelControlJobsComponents.Controls.Add(Me.cbtSearchByComponent)
        Me.PanelControlJobsComponents.Controls.Add(Me.cbtSearchByJob)
        Me.PanelControlJobsComponents.Controls.Add(Me.cbtSearchByCriticalEquipment)
        Me.PanelControlJobsComponents.Location = New System.Drawing.Point(5, 32)
        Me.PanelControlJobsComponents.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControlJobsComponents.Name = "PanelControlJobsComponents"
        Me.PanelControlJobsComponents.Size = New System.Drawing.Size(287, 100)
        Me.PanelControlJobsComponents.TabIndex = 4
        '
        'chkCriticalEquipment
        '
        Me.chkCriticalEquipment.Location = New System.Drawing.Point(16, 36)
        Me.chkCriticalEquipment.Name = "chkCriticalEquipment"
        Me.chkCriticalEquipment.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCriticalEquipment.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCriticalEquipment.Properties.Caption = "Critical equipment jobs only"
        Me.chkCriticalEquipment.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCriticalEquipment.Size = New System.Drawing.Size(230, 24)
        Me.chkCriticalEquipment.TabIndex = 39
        '
        'txtComponentNumber
        '
        Me.txtComponentNumber.Location = New System.Drawing.Point(107, 68)
        Me.txtComponentNumber.Name = "txtComponentNumber"
        Me.txtComponentNumber.Properties.MaxLength = 50
        Me.txtComponentNumber.Size = New System.Drawing.Size(139, 22)
        Me.txtComponentNumber.TabIndex = 41
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(3, 71)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl2.TabIndex = 42
        Me.LabelControl2.Text = "Component no:"
        '
        'txtJobNumber
        '
        Me.txtJobNumber.Location = New System.Drawing.Point(107, 7)
        Me.txtJobNumber.Name = "txtJobNumber"
        Me.txtJobNumber.Properties.MaxLength = 20
        Me.txtJobNumber.Size = New System.Drawing.Size(139, 22)
        Me.txtJobNumber.TabIndex = 39
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(33, 10)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl1.TabIndex = 40
        Me.LabelControl1.Text = "Job no:"
        '
        'cbtSearchByComponent
        '
        Me.cbtSearchByComponent.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByComponent.Location = New System.Drawing.Point(253, 65)
        Me.cbtSearchByComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByComponent.Name = "cbtSearchByComponent"
        Me.cbtSearchByComponent.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByComponent.TabIndex = 5
        Me.cbtSearchByComponent.ToolTip = "Search reports by component number only"
        Me.cbtSearchByComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByJob
        '
        Me.cbtSearchByJob.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByJob.Location = New System.Drawing.Point(254, 4)
        Me.cbtSearchByJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByJob.Name = "cbtSearchByJob"
        Me.cbtSearchByJob.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByJob.TabIndex = 1
        Me.cbtSearchByJob.ToolTip = "Search reports by job number only"
        Me.cbtSearchByJob.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByCriticalEquipment
        '
        Me.cbtSearchByCriticalEquipment.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByCriticalEquipment.Location = New System.Drawing.Point(254, 34)
        Me.cbtSearchByCriticalEquipment.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByCriticalEquipment.Name = "cbtSearchByCriticalEquipment"
        Me.cbtSearchByCriticalEquipment.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByCriticalEquipment.TabIndex = 3
        Me.cbtSearchByCriticalEquipment.ToolTip = "Search reports by critical equipment job only"
        Me.cbtSearchByCriticalEquipment.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClearAllReports
        '
        Me.cbtClearAllReports.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtClearAllReports.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtClearAllReports.Location = New System.Drawing.Point(11, 499)
        Me.cbtClearAllReports.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearAllReports.Name = "cbtClearAllReports"
        Me.cbtClearAllReports.Size = New System.Drawing.Size(122, 30)
        Me.cbtClearAllReports.TabIndex = 16
        Me.cbtClearAllReports.Text = "Clear all"
        Me.cbtClearAllReports.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControlDates
        '
        Me.PanelControlDates.Controls.Add(Me.LabelControl5)
        Me.PanelControlDates.Controls.Add(Me.cbtResetDates)
        Me.PanelControlDates.Controls.Add(Me.LabelControl4)
        Me.PanelControlDates.Controls.Add(Me.dtpToDate)
        Me.PanelControlDates.Controls.Add(Me.LabelControl3)
        Me.PanelControlDates.Controls.Add(Me.dtpFromDate)
        Me.PanelControlDates.Controls.Add(Me.cmbPredefindDateRange)
        Me.PanelControlDates.Controls.Add(Me.cbtSearchByDate)
        Me.PanelControlDates.Location = New System.Drawing.Point(5, 138)
        Me.PanelControlDates.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControlDates.Name = "PanelControlDates"
        Me.PanelControlDates.Size = New System.Drawing.Size(287, 101)
        Me.PanelControlDates.TabIndex = 2
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(-17, 73)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(152, 16)
        Me.LabelControl5.TabIndex = 42
        Me.LabelControl5.Text = "Predefined date range:"
        '
        'cbtResetDates
        '
        Me.cbtResetDates.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtResetDates.Location = New System.Drawing.Point(9, 20)
        Me.cbtResetDates.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtResetDates.Name = "cbtResetDates"
        Me.cbtResetDates.Size = New System.Drawing.Size(60, 28)
        Me.cbtResetDates.TabIndex = 35
        Me.cbtResetDates.Text = "Reset"
        Me.cbtResetDates.ToolTip = "Reset dates to maximum range"
        Me.cbtResetDates.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(67, 40)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl4.TabIndex = 42
        Me.LabelControl4.Text = "To date:"
        '
        'dtpToDate
        '
        Me.dtpToDate.EditValue = Nothing
        Me.dtpToDate.Location = New System.Drawing.Point(142, 37)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpToDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpToDate.Size = New System.Drawing.Size(104, 22)
        Me.dtpToDate.TabIndex = 42
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(67, 8)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl3.TabIndex = 41
        Me.LabelControl3.Text = "From date:"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.EditValue = Nothing
        Me.dtpFromDate.Location = New System.Drawing.Point(142, 5)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFromDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFromDate.Size = New System.Drawing.Size(104, 22)
        Me.dtpFromDate.TabIndex = 41
        '
        'cmbPredefindDateRange
        '
        Me.cmbPredefindDateRange.EditValue = "Last 2 weeks"
        Me.cmbPredefindDateRange.Location = New System.Drawing.Point(142, 70)
        Me.cmbPredefindDateRange.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPredefindDateRange.Name = "cmbPredefindDateRange"
        Me.cmbPredefindDateRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPredefindDateRange.Properties.Items.AddRange(New Object() {"", "Last 2 weeks", "Last 3 days", "Last month", "Last week"})
        Me.cmbPredefindDateRange.Properties.Sorted = True
        Me.cmbPredefindDateRange.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPredefindDateRange.Size = New System.Drawing.Size(136, 22)
        Me.cmbPredefindDateRange.TabIndex = 39
        '
        'cbtSearchByDate
        '
        Me.cbtSearchByDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDate.Location = New System.Drawing.Point(254, 20)
        Me.cbtSearchByDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDate.Name = "cbtSearchByDate"
        Me.cbtSearchByDate.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByDate.TabIndex = 8
        Me.cbtSearchByDate.ToolTip = "Search reports by dates only"
        Me.cbtSearchByDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByAll
        '
        Me.cbtSearchByAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchByAll.Location = New System.Drawing.Point(141, 533)
        Me.cbtSearchByAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByAll.Name = "cbtSearchByAll"
        Me.cbtSearchByAll.Size = New System.Drawing.Size(145, 30)
        Me.cbtSearchByAll.TabIndex = 15
        Me.cbtSearchByAll.Text = "Search all criteria"
        Me.cbtSearchByAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbSelectedDevice
        '
        Me.cmbSelectedDevice.Location = New System.Drawing.Point(69, 248)
        Me.cmbSelectedDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSelectedDevice.Name = "cmbSelectedDevice"
        Me.cmbSelectedDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSelectedDevice.Properties.Sorted = True
        Me.cmbSelectedDevice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSelectedDevice.Size = New System.Drawing.Size(182, 22)
        Me.cmbSelectedDevice.TabIndex = 9
        '
        'cbtShowAllReports
        '
        Me.cbtShowAllReports.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAllReports.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtShowAllReports.Location = New System.Drawing.Point(141, 499)
        Me.cbtShowAllReports.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAllReports.Name = "cbtShowAllReports"
        Me.cbtShowAllReports.Size = New System.Drawing.Size(145, 30)
        Me.cbtShowAllReports.TabIndex = 14
        Me.cbtShowAllReports.Text = "Show all reports"
        Me.cbtShowAllReports.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByDevice
        '
        Me.cbtSearchByDevice.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDevice.Location = New System.Drawing.Point(259, 245)
        Me.cbtSearchByDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDevice.Name = "cbtSearchByDevice"
        Me.cbtSearchByDevice.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByDevice.TabIndex = 10
        Me.cbtSearchByDevice.ToolTip = "Search reports by device"
        Me.cbtSearchByDevice.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControlPositions
        '
        Me.PanelControlPositions.Controls.Add(Me.cbtSearchByPosition)
        Me.PanelControlPositions.Controls.Add(Me.rbtgroupPositions)
        Me.PanelControlPositions.Controls.Add(Me.cmbSelectedPosition)
        Me.PanelControlPositions.Location = New System.Drawing.Point(5, 425)
        Me.PanelControlPositions.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControlPositions.Name = "PanelControlPositions"
        Me.PanelControlPositions.Size = New System.Drawing.Size(287, 66)
        Me.PanelControlPositions.TabIndex = 13
        '
        'cbtSearchByPosition
        '
        Me.cbtSearchByPosition.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByPosition.Location = New System.Drawing.Point(256, 31)
        Me.cbtSearchByPosition.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByPosition.Name = "cbtSearchByPosition"
        Me.cbtSearchByPosition.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByPosition.TabIndex = 3
        Me.cbtSearchByPosition.ToolTip = "Search reports by users positions only"
        Me.cbtSearchByPosition.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'rbtgroupPositions
        '
        Me.rbtgroupPositions.Location = New System.Drawing.Point(6, 5)
        Me.rbtgroupPositions.Name = "rbtgroupPositions"
        Me.rbtgroupPositions.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All positions"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected position")})
        Me.rbtgroupPositions.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupPositions.Size = New System.Drawing.Size(275, 23)
        Me.rbtgroupPositions.TabIndex = 19
        '
        'cmbSelectedPosition
        '
        Me.cmbSelectedPosition.Enabled = False
        Me.cmbSelectedPosition.Location = New System.Drawing.Point(6, 34)
        Me.cmbSelectedPosition.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSelectedPosition.Name = "cmbSelectedPosition"
        Me.cmbSelectedPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSelectedPosition.Properties.Sorted = True
        Me.cmbSelectedPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSelectedPosition.Size = New System.Drawing.Size(242, 22)
        Me.cmbSelectedPosition.TabIndex = 3
        '
        'PanelControlResults
        '
        Me.PanelControlResults.Controls.Add(Me.cbtSearchByAutomation)
        Me.PanelControlResults.Controls.Add(Me.cmbchkTestResults)
        Me.PanelControlResults.Controls.Add(Me.rbtgroupAutomation)
        Me.PanelControlResults.Location = New System.Drawing.Point(5, 278)
        Me.PanelControlResults.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControlResults.Name = "PanelControlResults"
        Me.PanelControlResults.Size = New System.Drawing.Size(287, 65)
        Me.PanelControlResults.TabIndex = 11
        '
        'cbtSearchByAutomation
        '
        Me.cbtSearchByAutomation.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByAutomation.Location = New System.Drawing.Point(256, 31)
        Me.cbtSearchByAutomation.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByAutomation.Name = "cbtSearchByAutomation"
        Me.cbtSearchByAutomation.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByAutomation.TabIndex = 3
        Me.cbtSearchByAutomation.ToolTip = "Search reports by automation test results"
        Me.cbtSearchByAutomation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbchkTestResults
        '
        Me.cmbchkTestResults.EditValue = ""
        Me.cmbchkTestResults.Enabled = False
        Me.cmbchkTestResults.Location = New System.Drawing.Point(6, 34)
        Me.cmbchkTestResults.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkTestResults.Name = "cmbchkTestResults"
        Me.cmbchkTestResults.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkTestResults.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Passed"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Not passed"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Not tested")})
        Me.cmbchkTestResults.Size = New System.Drawing.Size(242, 22)
        Me.cmbchkTestResults.TabIndex = 2
        '
        'rbtgroupAutomation
        '
        Me.rbtgroupAutomation.Location = New System.Drawing.Point(6, 5)
        Me.rbtgroupAutomation.Name = "rbtgroupAutomation"
        Me.rbtgroupAutomation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All automation results"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected results")})
        Me.rbtgroupAutomation.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.rbtgroupAutomation.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupAutomation.Size = New System.Drawing.Size(275, 22)
        Me.rbtgroupAutomation.TabIndex = 18
        '
        'PanelControlUsers
        '
        Me.PanelControlUsers.Controls.Add(Me.cbtSearchByUser)
        Me.PanelControlUsers.Controls.Add(Me.rbtgroupUsers)
        Me.PanelControlUsers.Controls.Add(Me.cmbchkUsers)
        Me.PanelControlUsers.Location = New System.Drawing.Point(5, 351)
        Me.PanelControlUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControlUsers.Name = "PanelControlUsers"
        Me.PanelControlUsers.Size = New System.Drawing.Size(287, 66)
        Me.PanelControlUsers.TabIndex = 12
        '
        'cbtSearchByUser
        '
        Me.cbtSearchByUser.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByUser.Location = New System.Drawing.Point(256, 31)
        Me.cbtSearchByUser.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByUser.Name = "cbtSearchByUser"
        Me.cbtSearchByUser.Size = New System.Drawing.Size(25, 27)
        Me.cbtSearchByUser.TabIndex = 3
        Me.cbtSearchByUser.ToolTip = "Search reports by users only"
        Me.cbtSearchByUser.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'rbtgroupUsers
        '
        Me.rbtgroupUsers.Location = New System.Drawing.Point(6, 5)
        Me.rbtgroupUsers.Name = "rbtgroupUsers"
        Me.rbtgroupUsers.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All users"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected users")})
        Me.rbtgroupUsers.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupUsers.Size = New System.Drawing.Size(275, 23)
        Me.rbtgroupUsers.TabIndex = 21
        '
        'cmbchkUsers
        '
        Me.cmbchkUsers.Enabled = False
        Me.cmbchkUsers.Location = New System.Drawing.Point(6, 34)
        Me.cmbchkUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkUsers.Name = "cmbchkUsers"
        Me.cmbchkUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkUsers.Size = New System.Drawing.Size(242, 22)
        Me.cmbchkUsers.TabIndex = 2
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 310.7993!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 42.34!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.gboxJobReports)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1085, 834)
        Me.tabpanBase.TabIndex = 1
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxCommands)
        Me.TablePanel2.Controls.Add(Me.gboxSearch)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 138.8001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 577.1992!)})
        Me.TablePanel2.Size = New System.Drawing.Size(305, 828)
        Me.TablePanel2.TabIndex = 1
        '
        'frmLogReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1085, 834)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLogReports.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1087, 728)
        Me.Name = "frmLogReports"
        Me.Text = "frmLogReports"
        CType(Me.gboxJobReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxJobReports.ResumeLayout(False)
        CType(Me.gridJobReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuJobReports.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMALogReportItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysLogReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkReports.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCommands.ResumeLayout(False)
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlJobsComponents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlJobsComponents.ResumeLayout(False)
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlDates.ResumeLayout(False)
        CType(Me.dtpToDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPredefindDateRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSelectedDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlPositions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlPositions.ResumeLayout(False)
        CType(Me.rbtgroupPositions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSelectedPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlResults.ResumeLayout(False)
        CType(Me.cmbchkTestResults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtgroupAutomation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlUsers.ResumeLayout(False)
        CType(Me.rbtgroupUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
