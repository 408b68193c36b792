<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogWorkOrders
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
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogWorkOrders))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.colIsReaded = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStatusGeneral = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridWorkOrders = New DevExpress.XtraGrid.GridControl()
        Me.popmnuWorkOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolUrgency = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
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
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTechnicalDataEnclosed = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysWorkOrders = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkWorkOrders = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxWorkOrders = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuWorkOrders.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkWorkOrders.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxWorkOrders.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colIsReaded
        '
        Me.colIsReaded.FieldName = "IsReaded"
        Me.colIsReaded.MinWidth = 24
        Me.colIsReaded.Name = "colIsReaded"
        Me.colIsReaded.Width = 87
        '
        'colStatusGeneral
        '
        Me.colStatusGeneral.FieldName = "StatusGeneral"
        Me.colStatusGeneral.MinWidth = 24
        Me.colStatusGeneral.Name = "colStatusGeneral"
        Me.colStatusGeneral.Width = 24
        '
        'gridWorkOrders
        '
        Me.gridWorkOrders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridWorkOrders.ContextMenuStrip = Me.popmnuWorkOrders
        Me.gridWorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridWorkOrders.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Location = New System.Drawing.Point(2, 28)
        Me.gridWorkOrders.MainView = Me.gviewMainView
        Me.gridWorkOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.gridWorkOrders.Name = "gridWorkOrders"
        Me.gridWorkOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon})
        Me.gridWorkOrders.Size = New System.Drawing.Size(1010, 560)
        Me.gridWorkOrders.TabIndex = 2
        Me.gridWorkOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuWorkOrders
        '
        Me.popmnuWorkOrders.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuWorkOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewWorkOrder})
        Me.popmnuWorkOrders.Name = "popmnuJobs"
        Me.popmnuWorkOrders.Size = New System.Drawing.Size(191, 30)
        '
        'ViewWorkOrder
        '
        Me.ViewWorkOrder.Image = Global.IXNOVO.My.Resources.Resources.Info_16
        Me.ViewWorkOrder.Name = "ViewWorkOrder"
        Me.ViewWorkOrder.Size = New System.Drawing.Size(190, 26)
        Me.ViewWorkOrder.Text = "View work order"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolUrgency, Me.mycolStatusCompletion, Me.colPercentCompleted, Me.colWorkOrderNumber, Me.colContractorType, Me.colWorkOrderTitle, Me.colDateDueBeginRescheduled, Me.colDateDueEndRescheduled, Me.mycolRescheduling, Me.colIncharged, Me.colComponentNumber, Me.colGeneralDepartment, Me.colItemStamp, Me.colIsDeleted, Me.colIsUrgent, Me.colIsReaded, Me.colIsTechnicalDataEnclosed, Me.colCount, Me.colLanguage, Me.colWorkOrderJobSource, Me.colWorkType, Me.colWorkOrderGroupTitle, Me.colCompanyDepartment, Me.colComponentTree, Me.colCreatedBySingature, Me.colDateIssue, Me.colDateDueBegin, Me.colDateDueEnd, Me.colDateRange, Me.colReschedulingBegin, Me.colReschedulingEnd, Me.colReschedulingReason, Me.colStatusNewEdit, Me.colStatusGeneral, Me.colStatusCompletion, Me.colStatusDue, Me.colWorkDescription, Me.colRemarks, Me.colNotes, Me.colContractorItemStamp, Me.colContractorCard, Me.colTechnicalManagerItemStamp, Me.colTechnicalManagerCard, Me.colManufacturerItemStamp, Me.colManufacturerCard, Me.colConnectionString, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsReaded
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = False
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Gray
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colStatusGeneral
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Filed"
        StyleFormatCondition3.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition3.Appearance.Options.UseForeColor = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Column = Me.colStatusGeneral
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = "Canceled"
        Me.gviewMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3})
        Me.gviewMainView.GridControl = Me.gridWorkOrders
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsPrint.PrintDetails = True
        Me.gviewMainView.OptionsPrint.PrintPreview = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'mycolUrgency
        '
        Me.mycolUrgency.Caption = " "
        Me.mycolUrgency.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolUrgency.FieldName = "mycolUrgency"
        Me.mycolUrgency.ImageOptions.ImageIndex = 9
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
        Me.mycolUrgency.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolUrgency.Visible = True
        Me.mycolUrgency.VisibleIndex = 0
        Me.mycolUrgency.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolStatusCompletion
        '
        Me.mycolStatusCompletion.Caption = " "
        Me.mycolStatusCompletion.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusCompletion.FieldName = "mycolStatusCompletion"
        Me.mycolStatusCompletion.ImageOptions.ImageIndex = 6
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
        Me.mycolStatusCompletion.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusCompletion.Visible = True
        Me.mycolStatusCompletion.VisibleIndex = 1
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
        Me.colPercentCompleted.Visible = True
        Me.colPercentCompleted.VisibleIndex = 2
        Me.colPercentCompleted.Width = 35
        '
        'colWorkOrderNumber
        '
        Me.colWorkOrderNumber.Caption = "Number"
        Me.colWorkOrderNumber.FieldName = "WorkOrderNumber"
        Me.colWorkOrderNumber.MaxWidth = 129
        Me.colWorkOrderNumber.MinWidth = 129
        Me.colWorkOrderNumber.Name = "colWorkOrderNumber"
        Me.colWorkOrderNumber.OptionsColumn.AllowEdit = False
        Me.colWorkOrderNumber.OptionsColumn.AllowFocus = False
        Me.colWorkOrderNumber.OptionsColumn.AllowMove = False
        Me.colWorkOrderNumber.OptionsColumn.AllowSize = False
        Me.colWorkOrderNumber.OptionsColumn.FixedWidth = True
        Me.colWorkOrderNumber.OptionsColumn.ReadOnly = True
        Me.colWorkOrderNumber.Visible = True
        Me.colWorkOrderNumber.VisibleIndex = 3
        Me.colWorkOrderNumber.Width = 129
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
        Me.colContractorType.VisibleIndex = 5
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
        Me.colWorkOrderTitle.OptionsColumn.AllowMove = False
        Me.colWorkOrderTitle.OptionsColumn.ReadOnly = True
        Me.colWorkOrderTitle.Visible = True
        Me.colWorkOrderTitle.VisibleIndex = 4
        Me.colWorkOrderTitle.Width = 234
        '
        'colDateDueBeginRescheduled
        '
        Me.colDateDueBeginRescheduled.Caption = "Date begin"
        Me.colDateDueBeginRescheduled.FieldName = "DateDueBeginRescheduled"
        Me.colDateDueBeginRescheduled.MaxWidth = 87
        Me.colDateDueBeginRescheduled.MinWidth = 87
        Me.colDateDueBeginRescheduled.Name = "colDateDueBeginRescheduled"
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowEdit = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowFocus = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowMove = False
        Me.colDateDueBeginRescheduled.OptionsColumn.AllowSize = False
        Me.colDateDueBeginRescheduled.OptionsColumn.FixedWidth = True
        Me.colDateDueBeginRescheduled.OptionsColumn.ReadOnly = True
        Me.colDateDueBeginRescheduled.Visible = True
        Me.colDateDueBeginRescheduled.VisibleIndex = 6
        Me.colDateDueBeginRescheduled.Width = 87
        '
        'colDateDueEndRescheduled
        '
        Me.colDateDueEndRescheduled.Caption = "Date end"
        Me.colDateDueEndRescheduled.FieldName = "DateDueEndRescheduled"
        Me.colDateDueEndRescheduled.MaxWidth = 87
        Me.colDateDueEndRescheduled.MinWidth = 87
        Me.colDateDueEndRescheduled.Name = "colDateDueEndRescheduled"
        Me.colDateDueEndRescheduled.OptionsColumn.AllowEdit = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowFocus = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowMove = False
        Me.colDateDueEndRescheduled.OptionsColumn.AllowSize = False
        Me.colDateDueEndRescheduled.OptionsColumn.FixedWidth = True
        Me.colDateDueEndRescheduled.OptionsColumn.ReadOnly = True
        Me.colDateDueEndRescheduled.Visible = True
        Me.colDateDueEndRescheduled.VisibleIndex = 7
        Me.colDateDueEndRescheduled.Width = 87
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
        Me.mycolRescheduling.VisibleIndex = 8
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
        Me.colIncharged.VisibleIndex = 9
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
        Me.colComponentNumber.VisibleIndex = 10
        Me.colComponentNumber.Width = 129
        '
        'colGeneralDepartment
        '
        Me.colGeneralDepartment.FieldName = "GeneralDepartment"
        Me.colGeneralDepartment.MinWidth = 140
        Me.colGeneralDepartment.Name = "colGeneralDepartment"
        Me.colGeneralDepartment.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartment.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartment.OptionsColumn.AllowMove = False
        Me.colGeneralDepartment.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartment.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartment.Visible = True
        Me.colGeneralDepartment.VisibleIndex = 11
        Me.colGeneralDepartment.Width = 140
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colIsUrgent
        '
        Me.colIsUrgent.FieldName = "IsUrgent"
        Me.colIsUrgent.MinWidth = 24
        Me.colIsUrgent.Name = "colIsUrgent"
        Me.colIsUrgent.Width = 87
        '
        'colIsTechnicalDataEnclosed
        '
        Me.colIsTechnicalDataEnclosed.FieldName = "IsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosed.MinWidth = 24
        Me.colIsTechnicalDataEnclosed.Name = "colIsTechnicalDataEnclosed"
        Me.colIsTechnicalDataEnclosed.Width = 87
        '
        'colCount
        '
        Me.colCount.FieldName = "Count"
        Me.colCount.MinWidth = 24
        Me.colCount.Name = "colCount"
        Me.colCount.Width = 87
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
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Loope_16, "Loope_16", GetType(Global.IXNOVO.My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Loope_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Info_16, "Info_16", GetType(Global.IXNOVO.My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Info_16")
        Me.imlIML.Images.SetKeyName(3, "Empty_16.png")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(Global.IXNOVO.My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "DifferAdvance_32")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(Global.IXNOVO.My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "WaitAnim_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Ok_24, "Ok_24", GetType(Global.IXNOVO.My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Ok_24")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.WOSingle_16, "WOSingle_16", GetType(Global.IXNOVO.My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "WOSingle_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.WOrders_16, "WOrders_16", GetType(Global.IXNOVO.My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "WOrders_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Urgent_16, "Urgent_16", GetType(Global.IXNOVO.My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "Urgent_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Cross_16, "Cross_16", GetType(Global.IXNOVO.My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "Cross_16")
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = CType(1, DevExpress.XtraEditors.ImageLocation)
        Me.cbtView.Location = New System.Drawing.Point(765, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected work order"
        Me.cbtView.ToolTipIconType = CType(5, DevExpress.Utils.ToolTipIconType)
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(932, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'printsysWorkOrders
        '
        Me.printsysWorkOrders.Links.AddRange(New Object() {Me.PrintableComponentLinkWorkOrders})
        '
        'PrintableComponentLinkWorkOrders
        '
        Me.PrintableComponentLinkWorkOrders.Component = Me.gridWorkOrders
        '
        '
        '
        Me.PrintableComponentLinkWorkOrders.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkWorkOrders.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkWorkOrders.ImageCollection.InsertImage(Global.IXNOVO.My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.PrintableComponentLinkWorkOrders.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkWorkOrders.Landscape = True
        Me.PrintableComponentLinkWorkOrders.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkWorkOrders.PrintingSystemBase = Me.printsysWorkOrders
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxWorkOrders)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1020, 636)
        Me.tabpanBase.TabIndex = 5
        '
        'gboxWorkOrders
        '
        Me.gboxWorkOrders.CaptionImageOptions.Image = Global.IXNOVO.My.Resources.Resources.LogWorkOrders_16
        Me.tabpanBase.SetColumn(Me.gboxWorkOrders, 0)
        Me.gboxWorkOrders.Controls.Add(Me.gridWorkOrders)
        ButtonImageOptions1.Image = Global.IXNOVO.My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = Global.IXNOVO.My.Resources.Resources.Printer_16_1
        Me.gboxWorkOrders.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxWorkOrders.CustomHeaderButtonsLocation = CType(2, DevExpress.Utils.GroupElementLocation)
        Me.gboxWorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxWorkOrders.Location = New System.Drawing.Point(3, 3)
        Me.gboxWorkOrders.Name = "gboxWorkOrders"
        Me.tabpanBase.SetRow(Me.gboxWorkOrders, 0)
        Me.gboxWorkOrders.Size = New System.Drawing.Size(1014, 590)
        Me.gboxWorkOrders.TabIndex = 4
        Me.gboxWorkOrders.Text = "Work orders"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 599)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1014, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(850, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmLogWorkOrders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 636)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLogWorkOrders.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 481)
        Me.Name = "frmLogWorkOrders"
        Me.Text = "frmLogWorkOrders"
        CType(Me.gridWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuWorkOrders.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkWorkOrders.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxWorkOrders.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gridWorkOrders As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mycolUrgency As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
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
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsUrgent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReaded As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTechnicalDataEnclosed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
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
    Friend WithEvents popmnuWorkOrders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewWorkOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printsysWorkOrders As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkWorkOrders As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxWorkOrders As DevExpress.XtraEditors.GroupControl
End Class
