<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogRequisitionOrders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogRequisitionOrders))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.colIsReadedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrderStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gridRequisitionOrders = New DevExpress.XtraGrid.GridControl()
        Me.popmnuRequisitionOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsUrgentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolStatusGeneralRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusCopletedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderNumberRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderTitleRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateIssueRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateOrderRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDateSendingRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBySingatureRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumberRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartmentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStampRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeletedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateSendingRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSendingStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReceivingStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.printsysLogRequisitionOrders = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkRequisitionOrders = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxOrders = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.gridRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuRequisitionOrders.SuspendLayout()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysLogRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkRequisitionOrders.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxOrders.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colIsReadedRO
        '
        Me.colIsReadedRO.FieldName = "IsReaded"
        Me.colIsReadedRO.MinWidth = 24
        Me.colIsReadedRO.Name = "colIsReadedRO"
        Me.colIsReadedRO.Width = 24
        '
        'colOrderStatusRO
        '
        Me.colOrderStatusRO.FieldName = "OrderStatus"
        Me.colOrderStatusRO.MinWidth = 24
        Me.colOrderStatusRO.Name = "colOrderStatusRO"
        Me.colOrderStatusRO.Width = 24
        '
        'gridRequisitionOrders
        '
        Me.gridRequisitionOrders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridRequisitionOrders.ContextMenuStrip = Me.popmnuRequisitionOrders
        Me.gridRequisitionOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRequisitionOrders.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrders.Location = New System.Drawing.Point(2, 28)
        Me.gridRequisitionOrders.MainView = Me.gviewMainView
        Me.gridRequisitionOrders.Margin = New System.Windows.Forms.Padding(4)
        Me.gridRequisitionOrders.Name = "gridRequisitionOrders"
        Me.gridRequisitionOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon})
        Me.gridRequisitionOrders.Size = New System.Drawing.Size(1034, 482)
        Me.gridRequisitionOrders.TabIndex = 1
        Me.gridRequisitionOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuRequisitionOrders
        '
        Me.popmnuRequisitionOrders.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuRequisitionOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewRequisitionOrder})
        Me.popmnuRequisitionOrders.Name = "popmnuJobs"
        Me.popmnuRequisitionOrders.Size = New System.Drawing.Size(229, 30)
        '
        'ViewRequisitionOrder
        '
        Me.ViewRequisitionOrder.Image = My.Resources.Resources.Info_16
        Me.ViewRequisitionOrder.Name = "ViewRequisitionOrder"
        Me.ViewRequisitionOrder.Size = New System.Drawing.Size(228, 26)
        Me.ViewRequisitionOrder.Text = "View requisition order"
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsUrgentRO, Me.mycolStatusGeneralRO, Me.mycolStatusCopletedRO, Me.colRequisitionOrderNumberRO, Me.colRequisitionOrderTitleRO, Me.colDateIssueRO, Me.colDateOrderRO, Me.mycolDateSendingRO, Me.colCreatedBySingatureRO, Me.colComponentNumberRO, Me.colGeneralDepartmentRO, Me.colItemStampRO, Me.colIsDeletedRO, Me.colIsUrgentRO, Me.colIsReadedRO, Me.colDateSendingRO, Me.colOrderStatusRO, Me.colSendingStatusRO, Me.colReceivingStatusRO})
        Me.gviewMainView.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsReadedRO
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = False
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Gray
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colOrderStatusRO
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Filed"
        StyleFormatCondition3.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition3.Appearance.Options.UseForeColor = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Column = Me.colOrderStatusRO
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = "Canceled"
        Me.gviewMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3})
        Me.gviewMainView.GridControl = Me.gridRequisitionOrders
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
        'mycolIsUrgentRO
        '
        Me.mycolIsUrgentRO.Caption = " "
        Me.mycolIsUrgentRO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsUrgentRO.FieldName = "mycolIsUrgent"
        Me.mycolIsUrgentRO.ImageOptions.ImageIndex = 7
        Me.mycolIsUrgentRO.MaxWidth = 35
        Me.mycolIsUrgentRO.MinWidth = 35
        Me.mycolIsUrgentRO.Name = "mycolIsUrgentRO"
        Me.mycolIsUrgentRO.OptionsColumn.AllowEdit = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowFocus = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowMove = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowSize = False
        Me.mycolIsUrgentRO.OptionsColumn.FixedWidth = True
        Me.mycolIsUrgentRO.OptionsColumn.ReadOnly = True
        Me.mycolIsUrgentRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsUrgentRO.OptionsFilter.AllowFilter = False
        Me.mycolIsUrgentRO.ToolTip = "Order priority"
        Me.mycolIsUrgentRO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsUrgentRO.Visible = True
        Me.mycolIsUrgentRO.VisibleIndex = 0
        Me.mycolIsUrgentRO.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolStatusGeneralRO
        '
        Me.mycolStatusGeneralRO.Caption = " "
        Me.mycolStatusGeneralRO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusGeneralRO.FieldName = "mycolStatusGeneral"
        Me.mycolStatusGeneralRO.ImageOptions.ImageIndex = 10
        Me.mycolStatusGeneralRO.MaxWidth = 35
        Me.mycolStatusGeneralRO.MinWidth = 35
        Me.mycolStatusGeneralRO.Name = "mycolStatusGeneralRO"
        Me.mycolStatusGeneralRO.OptionsColumn.AllowEdit = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowFocus = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowMove = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowSize = False
        Me.mycolStatusGeneralRO.OptionsColumn.FixedWidth = True
        Me.mycolStatusGeneralRO.OptionsColumn.ReadOnly = True
        Me.mycolStatusGeneralRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusGeneralRO.OptionsFilter.AllowFilter = False
        Me.mycolStatusGeneralRO.ToolTip = "Status general"
        Me.mycolStatusGeneralRO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusGeneralRO.Visible = True
        Me.mycolStatusGeneralRO.VisibleIndex = 1
        Me.mycolStatusGeneralRO.Width = 35
        '
        'mycolStatusCopletedRO
        '
        Me.mycolStatusCopletedRO.Caption = " "
        Me.mycolStatusCopletedRO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolStatusCopletedRO.FieldName = "mycolStatusCopleted"
        Me.mycolStatusCopletedRO.ImageOptions.ImageIndex = 6
        Me.mycolStatusCopletedRO.MaxWidth = 35
        Me.mycolStatusCopletedRO.MinWidth = 35
        Me.mycolStatusCopletedRO.Name = "mycolStatusCopletedRO"
        Me.mycolStatusCopletedRO.OptionsColumn.AllowEdit = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowFocus = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowMove = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowSize = False
        Me.mycolStatusCopletedRO.OptionsColumn.FixedWidth = True
        Me.mycolStatusCopletedRO.OptionsColumn.ReadOnly = True
        Me.mycolStatusCopletedRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusCopletedRO.OptionsFilter.AllowFilter = False
        Me.mycolStatusCopletedRO.ToolTip = "Status completed"
        Me.mycolStatusCopletedRO.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatusCopletedRO.Visible = True
        Me.mycolStatusCopletedRO.VisibleIndex = 2
        Me.mycolStatusCopletedRO.Width = 35
        '
        'colRequisitionOrderNumberRO
        '
        Me.colRequisitionOrderNumberRO.Caption = "Number"
        Me.colRequisitionOrderNumberRO.FieldName = "RequisitionOrderNumber"
        Me.colRequisitionOrderNumberRO.MaxWidth = 105
        Me.colRequisitionOrderNumberRO.MinWidth = 105
        Me.colRequisitionOrderNumberRO.Name = "colRequisitionOrderNumberRO"
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowEdit = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowFocus = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowMove = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowSize = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.FixedWidth = True
        Me.colRequisitionOrderNumberRO.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrderNumberRO.Visible = True
        Me.colRequisitionOrderNumberRO.VisibleIndex = 3
        Me.colRequisitionOrderNumberRO.Width = 105
        '
        'colRequisitionOrderTitleRO
        '
        Me.colRequisitionOrderTitleRO.Caption = "Title"
        Me.colRequisitionOrderTitleRO.FieldName = "RequisitionOrderTitle"
        Me.colRequisitionOrderTitleRO.MinWidth = 234
        Me.colRequisitionOrderTitleRO.Name = "colRequisitionOrderTitleRO"
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowEdit = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowFocus = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowMove = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrderTitleRO.Visible = True
        Me.colRequisitionOrderTitleRO.VisibleIndex = 4
        Me.colRequisitionOrderTitleRO.Width = 234
        '
        'colDateIssueRO
        '
        Me.colDateIssueRO.Caption = "Date issue"
        Me.colDateIssueRO.FieldName = "DateIssue"
        Me.colDateIssueRO.MaxWidth = 87
        Me.colDateIssueRO.MinWidth = 87
        Me.colDateIssueRO.Name = "colDateIssueRO"
        Me.colDateIssueRO.OptionsColumn.AllowEdit = False
        Me.colDateIssueRO.OptionsColumn.AllowFocus = False
        Me.colDateIssueRO.OptionsColumn.AllowMove = False
        Me.colDateIssueRO.OptionsColumn.AllowSize = False
        Me.colDateIssueRO.OptionsColumn.FixedWidth = True
        Me.colDateIssueRO.OptionsColumn.ReadOnly = True
        Me.colDateIssueRO.Visible = True
        Me.colDateIssueRO.VisibleIndex = 5
        Me.colDateIssueRO.Width = 87
        '
        'colDateOrderRO
        '
        Me.colDateOrderRO.Caption = "Date order"
        Me.colDateOrderRO.FieldName = "DateOrder"
        Me.colDateOrderRO.MaxWidth = 87
        Me.colDateOrderRO.MinWidth = 87
        Me.colDateOrderRO.Name = "colDateOrderRO"
        Me.colDateOrderRO.OptionsColumn.AllowEdit = False
        Me.colDateOrderRO.OptionsColumn.AllowFocus = False
        Me.colDateOrderRO.OptionsColumn.AllowMove = False
        Me.colDateOrderRO.OptionsColumn.AllowSize = False
        Me.colDateOrderRO.OptionsColumn.FixedWidth = True
        Me.colDateOrderRO.OptionsColumn.ReadOnly = True
        Me.colDateOrderRO.Visible = True
        Me.colDateOrderRO.VisibleIndex = 6
        Me.colDateOrderRO.Width = 87
        '
        'mycolDateSendingRO
        '
        Me.mycolDateSendingRO.Caption = "Date sending"
        Me.mycolDateSendingRO.FieldName = "mycolDateSending"
        Me.mycolDateSendingRO.MaxWidth = 87
        Me.mycolDateSendingRO.MinWidth = 87
        Me.mycolDateSendingRO.Name = "mycolDateSendingRO"
        Me.mycolDateSendingRO.OptionsColumn.AllowEdit = False
        Me.mycolDateSendingRO.OptionsColumn.AllowFocus = False
        Me.mycolDateSendingRO.OptionsColumn.AllowMove = False
        Me.mycolDateSendingRO.OptionsColumn.AllowSize = False
        Me.mycolDateSendingRO.OptionsColumn.FixedWidth = True
        Me.mycolDateSendingRO.OptionsColumn.ReadOnly = True
        Me.mycolDateSendingRO.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolDateSendingRO.Visible = True
        Me.mycolDateSendingRO.VisibleIndex = 7
        Me.mycolDateSendingRO.Width = 87
        '
        'colCreatedBySingatureRO
        '
        Me.colCreatedBySingatureRO.Caption = "Created by"
        Me.colCreatedBySingatureRO.FieldName = "CreatedBySingature"
        Me.colCreatedBySingatureRO.MaxWidth = 175
        Me.colCreatedBySingatureRO.MinWidth = 175
        Me.colCreatedBySingatureRO.Name = "colCreatedBySingatureRO"
        Me.colCreatedBySingatureRO.OptionsColumn.AllowEdit = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowFocus = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowMove = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowSize = False
        Me.colCreatedBySingatureRO.OptionsColumn.FixedWidth = True
        Me.colCreatedBySingatureRO.OptionsColumn.ReadOnly = True
        Me.colCreatedBySingatureRO.Visible = True
        Me.colCreatedBySingatureRO.VisibleIndex = 8
        Me.colCreatedBySingatureRO.Width = 175
        '
        'colComponentNumberRO
        '
        Me.colComponentNumberRO.Caption = "Component"
        Me.colComponentNumberRO.FieldName = "ComponentNumber"
        Me.colComponentNumberRO.MaxWidth = 129
        Me.colComponentNumberRO.MinWidth = 129
        Me.colComponentNumberRO.Name = "colComponentNumberRO"
        Me.colComponentNumberRO.OptionsColumn.AllowEdit = False
        Me.colComponentNumberRO.OptionsColumn.AllowFocus = False
        Me.colComponentNumberRO.OptionsColumn.AllowMove = False
        Me.colComponentNumberRO.OptionsColumn.AllowSize = False
        Me.colComponentNumberRO.OptionsColumn.FixedWidth = True
        Me.colComponentNumberRO.OptionsColumn.ReadOnly = True
        Me.colComponentNumberRO.Visible = True
        Me.colComponentNumberRO.VisibleIndex = 9
        Me.colComponentNumberRO.Width = 129
        '
        'colGeneralDepartmentRO
        '
        Me.colGeneralDepartmentRO.Caption = "General department"
        Me.colGeneralDepartmentRO.FieldName = "GeneralDepartment"
        Me.colGeneralDepartmentRO.MaxWidth = 140
        Me.colGeneralDepartmentRO.MinWidth = 140
        Me.colGeneralDepartmentRO.Name = "colGeneralDepartmentRO"
        Me.colGeneralDepartmentRO.OptionsColumn.AllowEdit = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowFocus = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowMove = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowSize = False
        Me.colGeneralDepartmentRO.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartmentRO.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentRO.Visible = True
        Me.colGeneralDepartmentRO.VisibleIndex = 10
        Me.colGeneralDepartmentRO.Width = 140
        '
        'colItemStampRO
        '
        Me.colItemStampRO.FieldName = "ItemStamp"
        Me.colItemStampRO.MinWidth = 24
        Me.colItemStampRO.Name = "colItemStampRO"
        Me.colItemStampRO.Width = 24
        '
        'colIsDeletedRO
        '
        Me.colIsDeletedRO.FieldName = "IsDeleted"
        Me.colIsDeletedRO.MinWidth = 24
        Me.colIsDeletedRO.Name = "colIsDeletedRO"
        Me.colIsDeletedRO.Width = 24
        '
        'colIsUrgentRO
        '
        Me.colIsUrgentRO.FieldName = "IsUrgent"
        Me.colIsUrgentRO.MinWidth = 24
        Me.colIsUrgentRO.Name = "colIsUrgentRO"
        Me.colIsUrgentRO.Width = 24
        '
        'colDateSendingRO
        '
        Me.colDateSendingRO.FieldName = "DateSending"
        Me.colDateSendingRO.MinWidth = 24
        Me.colDateSendingRO.Name = "colDateSendingRO"
        Me.colDateSendingRO.Width = 24
        '
        'colSendingStatusRO
        '
        Me.colSendingStatusRO.FieldName = "SendingStatus"
        Me.colSendingStatusRO.MinWidth = 24
        Me.colSendingStatusRO.Name = "colSendingStatusRO"
        Me.colSendingStatusRO.Width = 24
        '
        'colReceivingStatusRO
        '
        Me.colReceivingStatusRO.FieldName = "ReceivingStatus"
        Me.colReceivingStatusRO.MinWidth = 24
        Me.colReceivingStatusRO.Name = "colReceivingStatusRO"
        Me.colReceivingStatusRO.Width = 24
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.Loope_16, "Loope_16", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Loope_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Info_16")
        Me.imlIML.Images.SetKeyName(3, "Empty_16.png")
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "WaitAnim_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.Urgent_16, "Urgent_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "Urgent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "Cross_32")
        Me.imlIML.InsertImage(My.Resources.Resources.ROrders_16, "ROrders_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "ROrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingle_16, "ROSingle_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "ROSingle_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleNotSent_16, "ROSingleNotSent_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "ROSingleNotSent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleSent_16, "ROSingleSent_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "ROSingleSent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleCanceled_16, "ROSingleCanceled_16", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "ROSingleCanceled_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleFiled_16, "ROSingleFiled_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "ROSingleFiled_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleSentFixed_16, "ROSingleSentFixed_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "ROSingleSentFixed_16")
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtView.Location = New System.Drawing.Point(789, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected work order"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(956, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'printsysLogRequisitionOrders
        '
        Me.printsysLogRequisitionOrders.Links.AddRange(New Object() {Me.PrintableComponentLinkRequisitionOrders})
        '
        'PrintableComponentLinkRequisitionOrders
        '
        Me.PrintableComponentLinkRequisitionOrders.Component = Me.gridRequisitionOrders
        '
        '
        '
        Me.PrintableComponentLinkRequisitionOrders.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkRequisitionOrders.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkRequisitionOrders.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkRequisitionOrders.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkRequisitionOrders.Landscape = True
        Me.PrintableComponentLinkRequisitionOrders.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkRequisitionOrders.PrintingSystemBase = Me.printsysLogRequisitionOrders
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxOrders)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1044, 558)
        Me.tabpanBase.TabIndex = 6
        '
        'gboxOrders
        '
        Me.gboxOrders.CaptionImageOptions.Image = My.Resources.Resources.LogRequisitionOrders_16
        Me.tabpanBase.SetColumn(Me.gboxOrders, 0)
        Me.gboxOrders.Controls.Add(Me.gridRequisitionOrders)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxOrders.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxOrders.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxOrders.Location = New System.Drawing.Point(3, 3)
        Me.gboxOrders.Name = "gboxOrders"
        Me.tabpanBase.SetRow(Me.gboxOrders, 0)
        Me.gboxOrders.Size = New System.Drawing.Size(1038, 512)
        Me.gboxOrders.TabIndex = 4
        Me.gboxOrders.Text = "Requisition orders"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 521)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(1038, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(874, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmLogRequisitionOrders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 558)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLogRequisitionOrders.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 481)
        Me.Name = "frmLogRequisitionOrders"
        Me.Text = "frmLogRequisitionOrders"
        CType(Me.gridRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuRequisitionOrders.ResumeLayout(False)
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysLogRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkRequisitionOrders.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxOrders.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gridRequisitionOrders As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mycolIsUrgentRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents mycolStatusGeneralRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolStatusCopletedRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequisitionOrderNumberRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequisitionOrderTitleRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateIssueRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateOrderRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolDateSendingRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBySingatureRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumberRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGeneralDepartmentRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemStampRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeletedRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsUrgentRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReadedRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateSendingRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrderStatusRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSendingStatusRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReceivingStatusRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents popmnuRequisitionOrders As ContextMenuStrip
    Friend WithEvents ViewRequisitionOrder As ToolStripMenuItem
    Friend WithEvents printsysLogRequisitionOrders As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkRequisitionOrders As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxOrders As DevExpress.XtraEditors.GroupControl
End Class
