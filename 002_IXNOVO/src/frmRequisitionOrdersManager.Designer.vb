<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRequisitionOrdersManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRequisitionOrdersManager))
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition5 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.colOrderStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.popmnuRequisitionOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRequisitionOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ClsRORequisitionOrderHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysRequisitionOrders = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkRequisitionOrder = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.gridRequisitionOrders = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolIsMonitRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsUrgentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusGeneralRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolStatusCopletedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderNumberRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colRequisitionOrderTitleRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateIssueRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateOrderRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDateSendingRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreatedBySingatureRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolTechnicalManager = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumberRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGeneralDepartmentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStampRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeletedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsUrgentRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsMonitRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsReadedRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateSendingRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSendingStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReceivingStatusRO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReadedTM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxRequisitionOrders = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxButtons = New DevExpress.XtraEditors.GroupControl()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxFilter = New DevExpress.XtraEditors.GroupControl()
        Me.chkSaveAsDefault = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPriority = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSearchAllCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCanceled = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFiled = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSent = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNotSent = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbchkSelectedYears = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.rbtgroupYears = New DevExpress.XtraEditors.RadioGroup()
        Me.popmnuRequisitionOrders.SuspendLayout()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsRORequisitionOrderHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkRequisitionOrder.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxRequisitionOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxRequisitionOrders.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxButtons.SuspendLayout()
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFilter.SuspendLayout()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCanceled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFiled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNotSent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbchkSelectedYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtgroupYears.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colOrderStatusRO
        '
        Me.colOrderStatusRO.FieldName = "OrderStatus"
        Me.colOrderStatusRO.MinWidth = 24
        Me.colOrderStatusRO.Name = "colOrderStatusRO"
        Me.colOrderStatusRO.Width = 24
        '
        'popmnuRequisitionOrders
        '
        Me.popmnuRequisitionOrders.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuRequisitionOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewRequisitionOrder, Me.ToolStripSeparator1, Me.NewRequisitionOrder, Me.EditRequisitionOrder, Me.CancelRequisitionOrder, Me.DeleteRequisitionOrder})
        Me.popmnuRequisitionOrders.Name = "popmnuJobs"
        Me.popmnuRequisitionOrders.Size = New System.Drawing.Size(241, 140)
        '
        'ViewRequisitionOrder
        '
        Me.ViewRequisitionOrder.Image = My.Resources.Resources.Info_16
        Me.ViewRequisitionOrder.Name = "ViewRequisitionOrder"
        Me.ViewRequisitionOrder.Size = New System.Drawing.Size(240, 26)
        Me.ViewRequisitionOrder.Text = "View requisition order"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(237, 6)
        '
        'NewRequisitionOrder
        '
        Me.NewRequisitionOrder.Image = My.Resources.Resources.ROSingle_16
        Me.NewRequisitionOrder.Name = "NewRequisitionOrder"
        Me.NewRequisitionOrder.Size = New System.Drawing.Size(240, 26)
        Me.NewRequisitionOrder.Text = "New requisition order"
        '
        'EditRequisitionOrder
        '
        Me.EditRequisitionOrder.Image = My.Resources.Resources.Wheel_24
        Me.EditRequisitionOrder.Name = "EditRequisitionOrder"
        Me.EditRequisitionOrder.Size = New System.Drawing.Size(240, 26)
        Me.EditRequisitionOrder.Text = "Edit requisition order"
        '
        'CancelRequisitionOrder
        '
        Me.CancelRequisitionOrder.Image = My.Resources.Resources.Cross_16
        Me.CancelRequisitionOrder.Name = "CancelRequisitionOrder"
        Me.CancelRequisitionOrder.Size = New System.Drawing.Size(240, 26)
        Me.CancelRequisitionOrder.Text = "Cancel requisition order"
        '
        'DeleteRequisitionOrder
        '
        Me.DeleteRequisitionOrder.Name = "DeleteRequisitionOrder"
        Me.DeleteRequisitionOrder.Size = New System.Drawing.Size(240, 26)
        Me.DeleteRequisitionOrder.Text = "Delete requisition order"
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
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleNotSent_16_N, "ROSingleNotSent_16_N", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "ROSingleNotSent_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleSent_16_N, "ROSingleSent_16_N", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "ROSingleSent_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleCanceled_16_N, "ROSingleCanceled_16_N", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "ROSingleCanceled_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleFiled_16_N, "ROSingleFiled_16_N", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "ROSingleFiled_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleSentFixed_16_N, "ROSingleSentFixed_16_N", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "ROSingleSentFixed_16_N")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleNotSent_16, "ROSingleNotSent_16", GetType(My.Resources.Resources), 16)
        Me.imlIML.Images.SetKeyName(16, "ROSingleNotSent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleSent_16, "ROSingleSent_16", GetType(My.Resources.Resources), 17)
        Me.imlIML.Images.SetKeyName(17, "ROSingleSent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleCanceled_16, "ROSingleCanceled_16", GetType(My.Resources.Resources), 18)
        Me.imlIML.Images.SetKeyName(18, "ROSingleCanceled_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleFiled_16, "ROSingleFiled_16", GetType(My.Resources.Resources), 19)
        Me.imlIML.Images.SetKeyName(19, "ROSingleFiled_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROSingleSentFixed_16, "ROSingleSentFixed_16", GetType(My.Resources.Resources), 20)
        Me.imlIML.Images.SetKeyName(20, "ROSingleSentFixed_16")
        Me.imlIML.Images.SetKeyName(21, "Ok_16-Ani.gif")
        Me.imlIML.Images.SetKeyName(22, "newmail_16x16.png")
        '
        'printsysRequisitionOrders
        '
        Me.printsysRequisitionOrders.Links.AddRange(New Object() {Me.PrintableComponentLinkRequisitionOrder})
        '
        'PrintableComponentLinkRequisitionOrder
        '
        Me.PrintableComponentLinkRequisitionOrder.Component = Me.gridRequisitionOrders
        '
        'PrintableComponentLinkRequisitionOrder.ImageCollection
        '
        Me.PrintableComponentLinkRequisitionOrder.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkRequisitionOrder.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkRequisitionOrder.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkRequisitionOrder.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkRequisitionOrder.Landscape = True
        Me.PrintableComponentLinkRequisitionOrder.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkRequisitionOrder.PrintingSystemBase = Me.printsysRequisitionOrders
        Me.PrintableComponentLinkRequisitionOrder.RtfReportHeader = resources.GetString("PrintableComponentLinkRequisitionOrder.RtfReportHeader")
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
        Me.gridRequisitionOrders.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit})
        Me.gridRequisitionOrders.Size = New System.Drawing.Size(879, 713)
        Me.gridRequisitionOrders.TabIndex = 0
        Me.gridRequisitionOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView, Me.GridView1, Me.GridView2})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolIsMonitRO, Me.mycolIsUrgentRO, Me.mycolStatusGeneralRO, Me.mycolStatusCopletedRO, Me.colRequisitionOrderNumberRO, Me.colRequisitionOrderTitleRO, Me.colDateIssueRO, Me.colDateOrderRO, Me.mycolDateSendingRO, Me.colCreatedBySingatureRO, Me.mycolTechnicalManager, Me.colComponentNumberRO, Me.colGeneralDepartmentRO, Me.colItemStampRO, Me.colIsDeletedRO, Me.colIsUrgentRO, Me.colIsMonitRO, Me.colIsReadedRO, Me.colDateSendingRO, Me.colOrderStatusRO, Me.colSendingStatusRO, Me.colReceivingStatusRO, Me.colReadedTM})
        Me.gviewMainView.DetailHeight = 431
        StyleFormatCondition3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition3.Appearance.Options.UseFont = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
        StyleFormatCondition3.Expression = "Iif([IsReaded]=True Or [IsReadedTechnicalManager]=True,False  ,True )"
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Gray
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colOrderStatusRO
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = "Filed"
        StyleFormatCondition5.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition5.Appearance.Options.UseForeColor = True
        StyleFormatCondition5.ApplyToRow = True
        StyleFormatCondition5.Column = Me.colOrderStatusRO
        StyleFormatCondition5.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition5.Value1 = "Canceled"
        Me.gviewMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition3, StyleFormatCondition1, StyleFormatCondition5})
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
        'mycolIsMonitRO
        '
        Me.mycolIsMonitRO.Caption = " "
        Me.mycolIsMonitRO.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsMonitRO.FieldName = "mycolIsMonit"
        Me.mycolIsMonitRO.ImageOptions.ImageIndex = 22
        Me.mycolIsMonitRO.MaxWidth = 35
        Me.mycolIsMonitRO.MinWidth = 35
        Me.mycolIsMonitRO.Name = "mycolIsMonitRO"
        Me.mycolIsMonitRO.OptionsColumn.AllowEdit = False
        Me.mycolIsMonitRO.OptionsColumn.AllowFocus = False
        Me.mycolIsMonitRO.OptionsColumn.AllowMove = False
        Me.mycolIsMonitRO.OptionsColumn.AllowShowHide = False
        Me.mycolIsMonitRO.OptionsColumn.AllowSize = False
        Me.mycolIsMonitRO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.mycolIsMonitRO.OptionsColumn.FixedWidth = True
        Me.mycolIsMonitRO.OptionsColumn.ReadOnly = True
        Me.mycolIsMonitRO.OptionsColumn.TabStop = False
        Me.mycolIsMonitRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsMonitRO.OptionsFilter.AllowFilter = False
        Me.mycolIsMonitRO.ToolTip = "Is monit sent"
        Me.mycolIsMonitRO.UnboundDataType = GetType(Object)
        Me.mycolIsMonitRO.Visible = True
        Me.mycolIsMonitRO.VisibleIndex = 0
        Me.mycolIsMonitRO.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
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
        Me.mycolIsUrgentRO.OptionsColumn.AllowShowHide = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowSize = False
        Me.mycolIsUrgentRO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolIsUrgentRO.OptionsColumn.FixedWidth = True
        Me.mycolIsUrgentRO.OptionsColumn.ReadOnly = True
        Me.mycolIsUrgentRO.OptionsColumn.TabStop = False
        Me.mycolIsUrgentRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsUrgentRO.OptionsFilter.AllowFilter = False
        Me.mycolIsUrgentRO.ToolTip = "Is requisition order urgent"
        Me.mycolIsUrgentRO.UnboundDataType = GetType(Object)
        Me.mycolIsUrgentRO.Visible = True
        Me.mycolIsUrgentRO.VisibleIndex = 1
        Me.mycolIsUrgentRO.Width = 35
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
        Me.mycolStatusGeneralRO.OptionsColumn.AllowShowHide = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowSize = False
        Me.mycolStatusGeneralRO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusGeneralRO.OptionsColumn.FixedWidth = True
        Me.mycolStatusGeneralRO.OptionsColumn.ReadOnly = True
        Me.mycolStatusGeneralRO.OptionsColumn.TabStop = False
        Me.mycolStatusGeneralRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusGeneralRO.OptionsFilter.AllowFilter = False
        Me.mycolStatusGeneralRO.ToolTip = "Status general"
        Me.mycolStatusGeneralRO.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Me.mycolStatusGeneralRO.Visible = True
        Me.mycolStatusGeneralRO.VisibleIndex = 2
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
        Me.mycolStatusCopletedRO.OptionsColumn.AllowShowHide = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowSize = False
        Me.mycolStatusCopletedRO.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatusCopletedRO.OptionsColumn.FixedWidth = True
        Me.mycolStatusCopletedRO.OptionsColumn.ReadOnly = True
        Me.mycolStatusCopletedRO.OptionsColumn.TabStop = False
        Me.mycolStatusCopletedRO.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatusCopletedRO.OptionsFilter.AllowFilter = False
        Me.mycolStatusCopletedRO.ToolTip = "Status completed"
        Me.mycolStatusCopletedRO.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Me.mycolStatusCopletedRO.Visible = True
        Me.mycolStatusCopletedRO.VisibleIndex = 3
        Me.mycolStatusCopletedRO.Width = 35
        '
        'colRequisitionOrderNumberRO
        '
        Me.colRequisitionOrderNumberRO.Caption = "Number"
        Me.colRequisitionOrderNumberRO.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colRequisitionOrderNumberRO.FieldName = "RequisitionOrderNumber"
        Me.colRequisitionOrderNumberRO.MaxWidth = 105
        Me.colRequisitionOrderNumberRO.MinWidth = 105
        Me.colRequisitionOrderNumberRO.Name = "colRequisitionOrderNumberRO"
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowEdit = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowFocus = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowMove = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowShowHide = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.AllowSize = False
        Me.colRequisitionOrderNumberRO.OptionsColumn.FixedWidth = True
        Me.colRequisitionOrderNumberRO.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrderNumberRO.OptionsColumn.TabStop = False
        Me.colRequisitionOrderNumberRO.Visible = True
        Me.colRequisitionOrderNumberRO.VisibleIndex = 4
        Me.colRequisitionOrderNumberRO.Width = 105
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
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
        Me.colRequisitionOrderTitleRO.OptionsColumn.AllowShowHide = False
        Me.colRequisitionOrderTitleRO.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrderTitleRO.OptionsColumn.TabStop = False
        Me.colRequisitionOrderTitleRO.Visible = True
        Me.colRequisitionOrderTitleRO.VisibleIndex = 5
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
        Me.colDateIssueRO.OptionsColumn.AllowShowHide = False
        Me.colDateIssueRO.OptionsColumn.AllowSize = False
        Me.colDateIssueRO.OptionsColumn.FixedWidth = True
        Me.colDateIssueRO.OptionsColumn.ReadOnly = True
        Me.colDateIssueRO.OptionsColumn.TabStop = False
        Me.colDateIssueRO.Visible = True
        Me.colDateIssueRO.VisibleIndex = 6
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
        Me.colDateOrderRO.OptionsColumn.AllowShowHide = False
        Me.colDateOrderRO.OptionsColumn.AllowSize = False
        Me.colDateOrderRO.OptionsColumn.FixedWidth = True
        Me.colDateOrderRO.OptionsColumn.ReadOnly = True
        Me.colDateOrderRO.OptionsColumn.TabStop = False
        Me.colDateOrderRO.Visible = True
        Me.colDateOrderRO.VisibleIndex = 7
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
        Me.mycolDateSendingRO.OptionsColumn.AllowShowHide = False
        Me.mycolDateSendingRO.OptionsColumn.AllowSize = False
        Me.mycolDateSendingRO.OptionsColumn.FixedWidth = True
        Me.mycolDateSendingRO.OptionsColumn.ReadOnly = True
        Me.mycolDateSendingRO.OptionsColumn.TabStop = False
        Me.mycolDateSendingRO.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolDateSendingRO.Visible = True
        Me.mycolDateSendingRO.VisibleIndex = 8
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
        Me.colCreatedBySingatureRO.OptionsColumn.AllowShowHide = False
        Me.colCreatedBySingatureRO.OptionsColumn.AllowSize = False
        Me.colCreatedBySingatureRO.OptionsColumn.FixedWidth = True
        Me.colCreatedBySingatureRO.OptionsColumn.ReadOnly = True
        Me.colCreatedBySingatureRO.OptionsColumn.TabStop = False
        Me.colCreatedBySingatureRO.Visible = True
        Me.colCreatedBySingatureRO.VisibleIndex = 9
        Me.colCreatedBySingatureRO.Width = 175
        '
        'mycolTechnicalManager
        '
        Me.mycolTechnicalManager.Caption = "Technical manager"
        Me.mycolTechnicalManager.FieldName = "mycolTechnicalManager"
        Me.mycolTechnicalManager.MaxWidth = 175
        Me.mycolTechnicalManager.MinWidth = 175
        Me.mycolTechnicalManager.Name = "mycolTechnicalManager"
        Me.mycolTechnicalManager.OptionsColumn.AllowEdit = False
        Me.mycolTechnicalManager.OptionsColumn.AllowFocus = False
        Me.mycolTechnicalManager.OptionsColumn.AllowMove = False
        Me.mycolTechnicalManager.OptionsColumn.AllowShowHide = False
        Me.mycolTechnicalManager.OptionsColumn.AllowSize = False
        Me.mycolTechnicalManager.OptionsColumn.FixedWidth = True
        Me.mycolTechnicalManager.OptionsColumn.ReadOnly = True
        Me.mycolTechnicalManager.OptionsColumn.TabStop = False
        Me.mycolTechnicalManager.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolTechnicalManager.Visible = True
        Me.mycolTechnicalManager.VisibleIndex = 10
        Me.mycolTechnicalManager.Width = 175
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
        Me.colComponentNumberRO.OptionsColumn.AllowShowHide = False
        Me.colComponentNumberRO.OptionsColumn.AllowSize = False
        Me.colComponentNumberRO.OptionsColumn.FixedWidth = True
        Me.colComponentNumberRO.OptionsColumn.ReadOnly = True
        Me.colComponentNumberRO.OptionsColumn.TabStop = False
        Me.colComponentNumberRO.Visible = True
        Me.colComponentNumberRO.VisibleIndex = 11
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
        Me.colGeneralDepartmentRO.OptionsColumn.AllowShowHide = False
        Me.colGeneralDepartmentRO.OptionsColumn.AllowSize = False
        Me.colGeneralDepartmentRO.OptionsColumn.FixedWidth = True
        Me.colGeneralDepartmentRO.OptionsColumn.ReadOnly = True
        Me.colGeneralDepartmentRO.OptionsColumn.TabStop = False
        Me.colGeneralDepartmentRO.Visible = True
        Me.colGeneralDepartmentRO.VisibleIndex = 12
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
        'colIsMonitRO
        '
        Me.colIsMonitRO.Caption = " "
        Me.colIsMonitRO.FieldName = "IsMonit"
        Me.colIsMonitRO.MinWidth = 25
        Me.colIsMonitRO.Name = "colIsMonitRO"
        Me.colIsMonitRO.Width = 25
        '
        'colIsReadedRO
        '
        Me.colIsReadedRO.FieldName = "IsReaded"
        Me.colIsReadedRO.MinWidth = 24
        Me.colIsReadedRO.Name = "colIsReadedRO"
        Me.colIsReadedRO.Width = 24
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
        'colReadedTM
        '
        Me.colReadedTM.Caption = "Readed TM"
        Me.colReadedTM.FieldName = "IsReadedTechnicalManager"
        Me.colReadedTM.MinWidth = 24
        Me.colReadedTM.Name = "colReadedTM"
        Me.colReadedTM.Width = 87
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.gridRequisitionOrders
        Me.GridView1.Name = "GridView1"
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.gridRequisitionOrders
        Me.GridView2.Name = "GridView2"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 290.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 43.18!)})
        Me.tabpanBase.Controls.Add(Me.gboxRequisitionOrders)
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1179, 749)
        Me.tabpanBase.TabIndex = 1
        '
        'gboxRequisitionOrders
        '
        Me.gboxRequisitionOrders.CaptionImageOptions.Image = My.Resources.Resources.ROrders_16
        Me.tabpanBase.SetColumn(Me.gboxRequisitionOrders, 1)
        Me.gboxRequisitionOrders.Controls.Add(Me.gridRequisitionOrders)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxRequisitionOrders.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxRequisitionOrders.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxRequisitionOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxRequisitionOrders.Location = New System.Drawing.Point(293, 3)
        Me.gboxRequisitionOrders.Name = "gboxRequisitionOrders"
        Me.tabpanBase.SetRow(Me.gboxRequisitionOrders, 0)
        Me.gboxRequisitionOrders.Size = New System.Drawing.Size(883, 743)
        Me.gboxRequisitionOrders.TabIndex = 4
        Me.gboxRequisitionOrders.Text = "Requisition orders"
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxButtons)
        Me.TablePanel2.Controls.Add(Me.gboxFilter)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 305.6006!)})
        Me.TablePanel2.Size = New System.Drawing.Size(290, 749)
        Me.TablePanel2.TabIndex = 0
        '
        'gboxButtons
        '
        Me.TablePanel2.SetColumn(Me.gboxButtons, 0)
        Me.gboxButtons.Controls.Add(Me.cbtCancel)
        Me.gboxButtons.Controls.Add(Me.cbtNew)
        Me.gboxButtons.Controls.Add(Me.cbtDelete)
        Me.gboxButtons.Controls.Add(Me.cbtView)
        Me.gboxButtons.Controls.Add(Me.cbtEdit)
        Me.gboxButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxButtons.Location = New System.Drawing.Point(4, 4)
        Me.gboxButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxButtons.Name = "gboxButtons"
        Me.TablePanel2.SetRow(Me.gboxButtons, 0)
        Me.gboxButtons.Size = New System.Drawing.Size(282, 435)
        Me.gboxButtons.TabIndex = 0
        Me.gboxButtons.Text = "Commands"
        '
        'cbtCancel
        '
        Me.cbtCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtCancel.Location = New System.Drawing.Point(14, 139)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(158, 28)
        Me.cbtCancel.TabIndex = 3
        Me.cbtCancel.Text = "Cancel requisition order"
        Me.cbtCancel.ToolTip = "Cancel selected requisition order with all positions"
        Me.cbtCancel.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNew.Location = New System.Drawing.Point(14, 68)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(158, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New requisition order"
        Me.cbtNew.ToolTip = "New selected requisition order"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDelete.Location = New System.Drawing.Point(14, 175)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(158, 28)
        Me.cbtDelete.TabIndex = 4
        Me.cbtDelete.Text = "Delete requisition order"
        Me.cbtDelete.ToolTip = "Delete selected requisition order"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtView.Location = New System.Drawing.Point(14, 34)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(158, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View requisition order"
        Me.cbtView.ToolTip = "View selected requisition order"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEdit.Location = New System.Drawing.Point(14, 104)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(158, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit requisition order"
        Me.cbtEdit.ToolTip = "Edit selected requisition order"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxFilter
        '
        Me.TablePanel2.SetColumn(Me.gboxFilter, 0)
        Me.gboxFilter.Controls.Add(Me.chkSaveAsDefault)
        Me.gboxFilter.Controls.Add(Me.cmbGeneralDepartment)
        Me.gboxFilter.Controls.Add(Me.LabelControl2)
        Me.gboxFilter.Controls.Add(Me.cmbPriority)
        Me.gboxFilter.Controls.Add(Me.LabelControl3)
        Me.gboxFilter.Controls.Add(Me.cbtSearchAllCriteria)
        Me.gboxFilter.Controls.Add(Me.PanelControl3)
        Me.gboxFilter.Controls.Add(Me.PanelControl1)
        Me.gboxFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFilter.Location = New System.Drawing.Point(4, 447)
        Me.gboxFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFilter.Name = "gboxFilter"
        Me.TablePanel2.SetRow(Me.gboxFilter, 1)
        Me.gboxFilter.Size = New System.Drawing.Size(282, 298)
        Me.gboxFilter.TabIndex = 0
        Me.gboxFilter.Text = "Filter"
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(6, 266)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Properties.Caption = "Save as default"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(114, 24)
        Me.chkSaveAsDefault.TabIndex = 5
        '
        'cmbGeneralDepartment
        '
        Me.cmbGeneralDepartment.Location = New System.Drawing.Point(108, 126)
        Me.cmbGeneralDepartment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
        Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGeneralDepartment.Properties.Sorted = True
        Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGeneralDepartment.Size = New System.Drawing.Size(167, 22)
        Me.cmbGeneralDepartment.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(0, 129)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "General dept:"
        '
        'cmbPriority
        '
        Me.cmbPriority.Location = New System.Drawing.Point(108, 158)
        Me.cmbPriority.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPriority.Properties.Items.AddRange(New Object() {"All priority", "Not urgent", "Urgent"})
        Me.cmbPriority.Properties.Sorted = True
        Me.cmbPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPriority.Size = New System.Drawing.Size(167, 22)
        Me.cmbPriority.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(0, 161)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "Priority:"
        '
        'cbtSearchAllCriteria
        '
        Me.cbtSearchAllCriteria.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchAllCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchAllCriteria.Location = New System.Drawing.Point(131, 264)
        Me.cbtSearchAllCriteria.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchAllCriteria.Name = "cbtSearchAllCriteria"
        Me.cbtSearchAllCriteria.Size = New System.Drawing.Size(141, 28)
        Me.cbtSearchAllCriteria.TabIndex = 4
        Me.cbtSearchAllCriteria.Text = "Search all criteria"
        Me.cbtSearchAllCriteria.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.chkAll)
        Me.PanelControl3.Controls.Add(Me.chkCanceled)
        Me.PanelControl3.Controls.Add(Me.chkFiled)
        Me.PanelControl3.Controls.Add(Me.chkSent)
        Me.PanelControl3.Controls.Add(Me.chkNotSent)
        Me.PanelControl3.Location = New System.Drawing.Point(6, 30)
        Me.PanelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(274, 89)
        Me.PanelControl3.TabIndex = 0
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(151, 59)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Caption = "All statuses"
        Me.chkAll.Size = New System.Drawing.Size(114, 24)
        Me.chkAll.TabIndex = 4
        '
        'chkCanceled
        '
        Me.chkCanceled.Location = New System.Drawing.Point(151, 5)
        Me.chkCanceled.Name = "chkCanceled"
        Me.chkCanceled.Properties.Caption = "Canceled"
        Me.chkCanceled.Size = New System.Drawing.Size(114, 24)
        Me.chkCanceled.TabIndex = 3
        '
        'chkFiled
        '
        Me.chkFiled.Location = New System.Drawing.Point(8, 59)
        Me.chkFiled.Name = "chkFiled"
        Me.chkFiled.Properties.Caption = "Filed"
        Me.chkFiled.Size = New System.Drawing.Size(114, 24)
        Me.chkFiled.TabIndex = 2
        '
        'chkSent
        '
        Me.chkSent.Location = New System.Drawing.Point(8, 32)
        Me.chkSent.Name = "chkSent"
        Me.chkSent.Properties.Caption = "Sent"
        Me.chkSent.Size = New System.Drawing.Size(114, 24)
        Me.chkSent.TabIndex = 1
        '
        'chkNotSent
        '
        Me.chkNotSent.Location = New System.Drawing.Point(8, 5)
        Me.chkNotSent.Name = "chkNotSent"
        Me.chkNotSent.Properties.Caption = "Not sent"
        Me.chkNotSent.Size = New System.Drawing.Size(114, 24)
        Me.chkNotSent.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmbchkSelectedYears)
        Me.PanelControl1.Controls.Add(Me.rbtgroupYears)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 190)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(274, 66)
        Me.PanelControl1.TabIndex = 3
        '
        'cmbchkSelectedYears
        '
        Me.cmbchkSelectedYears.Location = New System.Drawing.Point(10, 34)
        Me.cmbchkSelectedYears.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkSelectedYears.Name = "cmbchkSelectedYears"
        Me.cmbchkSelectedYears.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkSelectedYears.Size = New System.Drawing.Size(256, 22)
        Me.cmbchkSelectedYears.TabIndex = 2
        '
        'rbtgroupYears
        '
        Me.rbtgroupYears.Location = New System.Drawing.Point(10, 5)
        Me.rbtgroupYears.Name = "rbtgroupYears"
        Me.rbtgroupYears.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All years"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected only")})
        Me.rbtgroupYears.Properties.Padding = New System.Windows.Forms.Padding(0)
        Me.rbtgroupYears.Size = New System.Drawing.Size(256, 23)
        Me.rbtgroupYears.TabIndex = 0
        '
        'frmRequisitionOrdersManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 749)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmRequisitionOrdersManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1181, 789)
        Me.Name = "frmRequisitionOrdersManager"
        Me.Text = "Requisition orders manager"
        Me.popmnuRequisitionOrders.ResumeLayout(False)
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsRORequisitionOrderHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkRequisitionOrder.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxRequisitionOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxRequisitionOrders.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxButtons.ResumeLayout(False)
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFilter.ResumeLayout(False)
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCanceled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFiled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNotSent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbchkSelectedYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtgroupYears.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents popmnuRequisitionOrders As Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewRequisitionOrder As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents EditRequisitionOrder As Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRequisitionOrder As Windows.Forms.ToolStripMenuItem
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents ClsRORequisitionOrderHeaderBindingSource As BindingSource
    Friend WithEvents NewRequisitionOrder As Windows.Forms.ToolStripMenuItem
    Friend WithEvents printsysRequisitionOrders As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkRequisitionOrder As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents CancelRequisitionOrder As Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gridRequisitionOrders As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents mycolStatusGeneralRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolStatusCopletedRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequisitionOrderNumberRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents colRequisitionOrderTitleRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateIssueRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateOrderRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolDateSendingRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreatedBySingatureRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolTechnicalManager As DevExpress.XtraGrid.Columns.GridColumn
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
    Friend WithEvents colReadedTM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gboxRequisitionOrders As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxButtons As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxFilter As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkSaveAsDefault As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbGeneralDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPriority As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbtSearchAllCriteria As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCanceled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFiled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNotSent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbchkSelectedYears As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents rbtgroupYears As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mycolIsUrgentRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsMonitRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsMonitRO As DevExpress.XtraGrid.Columns.GridColumn
End Class
