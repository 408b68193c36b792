<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogTransactions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogTransactions))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.popmnuTransactions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gridTransactions = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOwnerNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOperation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsInventarisation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsTransfer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolOperation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrder = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvoice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDetails = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colLogUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOperationPlace = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDelivererName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCurrencyDefault = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCurrencyDelivery = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeliveryUnitValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsInventarisation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTransfer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMALogTransactionItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysLogTransactions = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkLogTransactions = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxTransactions = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuTransactions.SuspendLayout()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMALogTransactionItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysLogTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkLogTransactions.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTransactions.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'popmnuTransactions
        '
        Me.popmnuTransactions.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTransactions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewTransaction, Me.ToolStripSeparator1, Me.NewTransaction, Me.EditTransaction, Me.DeleteTransaction})
        Me.popmnuTransactions.Name = "popmnuConsumables"
        Me.popmnuTransactions.Size = New System.Drawing.Size(204, 114)
        '
        'ViewTransaction
        '
        Me.ViewTransaction.Image = My.Resources.Resources.Info_16
        Me.ViewTransaction.Name = "ViewTransaction"
        Me.ViewTransaction.Size = New System.Drawing.Size(203, 26)
        Me.ViewTransaction.Text = "View transaction"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        'NewTransaction
        '
        Me.NewTransaction.Enabled = False
        Me.NewTransaction.Image = My.Resources.Resources.LogTransactions_16
        Me.NewTransaction.Name = "NewTransaction"
        Me.NewTransaction.Size = New System.Drawing.Size(203, 26)
        Me.NewTransaction.Text = "New transaction"
        '
        'EditTransaction
        '
        Me.EditTransaction.Image = My.Resources.Resources.Wheel_24
        Me.EditTransaction.Name = "EditTransaction"
        Me.EditTransaction.Size = New System.Drawing.Size(203, 26)
        Me.EditTransaction.Text = "Edit transaction"
        '
        'DeleteTransaction
        '
        Me.DeleteTransaction.Enabled = False
        Me.DeleteTransaction.Image = My.Resources.Resources.Cross_32
        Me.DeleteTransaction.Name = "DeleteTransaction"
        Me.DeleteTransaction.Size = New System.Drawing.Size(203, 26)
        Me.DeleteTransaction.Text = "Delete transaction"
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
        Me.imlIML.InsertImage(My.Resources.Resources.Plus_16, "Plus_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Plus_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Minus_16, "Minus_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Minus_16")
        Me.imlIML.InsertImage(My.Resources.Resources.InventarisationOperation_16, "InventarisationOperation_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "InventarisationOperation_16")
        Me.imlIML.Images.SetKeyName(7, "TranNonRet_16.png")
        '
        'gridTransactions
        '
        Me.gridTransactions.ContextMenuStrip = Me.popmnuTransactions
        Me.gridTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTransactions.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTransactions.Location = New System.Drawing.Point(2, 28)
        Me.gridTransactions.MainView = Me.gviewMainView
        Me.gridTransactions.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTransactions.Name = "gridTransactions"
        Me.gridTransactions.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDetails, Me.RepositoryItemPictureEditIcon})
        Me.gridTransactions.Size = New System.Drawing.Size(993, 554)
        Me.gridTransactions.TabIndex = 0
        Me.gridTransactions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colComponentNumber, Me.colComponentTitle, Me.colOwnerNumber, Me.colDateTime, Me.colOperation, Me.mycolIsInventarisation, Me.mycolIsTransfer, Me.mycolOperation, Me.colQuantity, Me.colUnit, Me.colRequisitionOrder, Me.colInvoice, Me.colRemarks, Me.colLogUserName, Me.colLogUserPosition, Me.colOperationPlace, Me.colDelivererName, Me.colCurrencyDefault, Me.colCurrencyDelivery, Me.colDeliveryUnitValue, Me.colConnectionString, Me.colIsInventarisation, Me.colIsTransfer})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridTransactions
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.PrintFilterInfo = True
        Me.gviewMainView.OptionsPrint.PrintFooter = False
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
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
        Me.colItemStamp.OptionsColumn.AllowEdit = False
        Me.colItemStamp.OptionsColumn.AllowFocus = False
        Me.colItemStamp.OptionsColumn.AllowMove = False
        Me.colItemStamp.OptionsColumn.AllowSize = False
        Me.colItemStamp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colItemStamp.OptionsColumn.ReadOnly = True
        Me.colItemStamp.OptionsFilter.AllowAutoFilter = False
        Me.colItemStamp.OptionsFilter.AllowFilter = False
        Me.colItemStamp.Width = 87
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Number"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentNumber.MinWidth = 105
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 0
        Me.colComponentNumber.Width = 105
        '
        'colComponentTitle
        '
        Me.colComponentTitle.Caption = "Title"
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentTitle.MinWidth = 234
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.OptionsColumn.AllowEdit = False
        Me.colComponentTitle.OptionsColumn.AllowFocus = False
        Me.colComponentTitle.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentTitle.OptionsColumn.AllowMove = False
        Me.colComponentTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colComponentTitle.OptionsColumn.ReadOnly = True
        Me.colComponentTitle.Visible = True
        Me.colComponentTitle.VisibleIndex = 1
        Me.colComponentTitle.Width = 234
        '
        'colOwnerNumber
        '
        Me.colOwnerNumber.Caption = "Code number"
        Me.colOwnerNumber.FieldName = "CodeNumber"
        Me.colOwnerNumber.MaxWidth = 99
        Me.colOwnerNumber.MinWidth = 99
        Me.colOwnerNumber.Name = "colOwnerNumber"
        Me.colOwnerNumber.OptionsColumn.AllowEdit = False
        Me.colOwnerNumber.OptionsColumn.AllowFocus = False
        Me.colOwnerNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colOwnerNumber.OptionsColumn.AllowMove = False
        Me.colOwnerNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colOwnerNumber.OptionsColumn.ReadOnly = True
        Me.colOwnerNumber.Visible = True
        Me.colOwnerNumber.VisibleIndex = 2
        Me.colOwnerNumber.Width = 99
        '
        'colDateTime
        '
        Me.colDateTime.Caption = "Date"
        Me.colDateTime.FieldName = "DateTime"
        Me.colDateTime.MaxWidth = 81
        Me.colDateTime.MinWidth = 81
        Me.colDateTime.Name = "colDateTime"
        Me.colDateTime.OptionsColumn.AllowEdit = False
        Me.colDateTime.OptionsColumn.AllowFocus = False
        Me.colDateTime.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDateTime.OptionsColumn.AllowMove = False
        Me.colDateTime.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDateTime.OptionsColumn.ReadOnly = True
        Me.colDateTime.Visible = True
        Me.colDateTime.VisibleIndex = 3
        Me.colDateTime.Width = 81
        '
        'colOperation
        '
        Me.colOperation.AppearanceCell.Options.UseTextOptions = True
        Me.colOperation.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colOperation.FieldName = "Operation"
        Me.colOperation.MinWidth = 24
        Me.colOperation.Name = "colOperation"
        Me.colOperation.Width = 87
        '
        'mycolIsInventarisation
        '
        Me.mycolIsInventarisation.Caption = " "
        Me.mycolIsInventarisation.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsInventarisation.FieldName = "mycolIsInventarisation"
        Me.mycolIsInventarisation.ImageOptions.ImageIndex = 6
        Me.mycolIsInventarisation.MaxWidth = 35
        Me.mycolIsInventarisation.MinWidth = 35
        Me.mycolIsInventarisation.Name = "mycolIsInventarisation"
        Me.mycolIsInventarisation.OptionsColumn.AllowEdit = False
        Me.mycolIsInventarisation.OptionsColumn.AllowFocus = False
        Me.mycolIsInventarisation.OptionsColumn.AllowMove = False
        Me.mycolIsInventarisation.OptionsColumn.ReadOnly = True
        Me.mycolIsInventarisation.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsInventarisation.OptionsFilter.AllowFilter = False
        Me.mycolIsInventarisation.ToolTip = "Is inventarisation operation"
        Me.mycolIsInventarisation.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsInventarisation.Visible = True
        Me.mycolIsInventarisation.VisibleIndex = 4
        Me.mycolIsInventarisation.Width = 35
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'mycolIsTransfer
        '
        Me.mycolIsTransfer.Caption = " "
        Me.mycolIsTransfer.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolIsTransfer.FieldName = "mycolIsTransfer"
        Me.mycolIsTransfer.ImageOptions.ImageIndex = 7
        Me.mycolIsTransfer.MaxWidth = 35
        Me.mycolIsTransfer.MinWidth = 35
        Me.mycolIsTransfer.Name = "mycolIsTransfer"
        Me.mycolIsTransfer.OptionsColumn.AllowEdit = False
        Me.mycolIsTransfer.OptionsColumn.AllowFocus = False
        Me.mycolIsTransfer.OptionsColumn.AllowMove = False
        Me.mycolIsTransfer.OptionsColumn.ReadOnly = True
        Me.mycolIsTransfer.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsTransfer.OptionsFilter.AllowFilter = False
        Me.mycolIsTransfer.ToolTip = "Is transfer operation"
        Me.mycolIsTransfer.UnboundDataType = GetType(Object)
        Me.mycolIsTransfer.Visible = True
        Me.mycolIsTransfer.VisibleIndex = 5
        Me.mycolIsTransfer.Width = 35
        '
        'mycolOperation
        '
        Me.mycolOperation.AppearanceCell.Options.UseTextOptions = True
        Me.mycolOperation.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolOperation.Caption = "Operation"
        Me.mycolOperation.ColumnEdit = Me.RepositoryItemPictureEditIcon
        Me.mycolOperation.FieldName = "mycolOperation"
        Me.mycolOperation.MaxWidth = 70
        Me.mycolOperation.MinWidth = 70
        Me.mycolOperation.Name = "mycolOperation"
        Me.mycolOperation.OptionsColumn.AllowEdit = False
        Me.mycolOperation.OptionsColumn.AllowFocus = False
        Me.mycolOperation.OptionsColumn.AllowMove = False
        Me.mycolOperation.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolOperation.OptionsColumn.ReadOnly = True
        Me.mycolOperation.OptionsFilter.AllowAutoFilter = False
        Me.mycolOperation.OptionsFilter.AllowFilter = False
        Me.mycolOperation.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolOperation.Visible = True
        Me.mycolOperation.VisibleIndex = 6
        Me.mycolOperation.Width = 70
        '
        'colQuantity
        '
        Me.colQuantity.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantity.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantity.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantity.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantity.FieldName = "Quantity"
        Me.colQuantity.MaxWidth = 70
        Me.colQuantity.MinWidth = 70
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.OptionsColumn.AllowEdit = False
        Me.colQuantity.OptionsColumn.AllowFocus = False
        Me.colQuantity.OptionsColumn.AllowMove = False
        Me.colQuantity.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantity.OptionsColumn.ReadOnly = True
        Me.colQuantity.Visible = True
        Me.colQuantity.VisibleIndex = 7
        Me.colQuantity.Width = 70
        '
        'colUnit
        '
        Me.colUnit.AppearanceCell.Options.UseTextOptions = True
        Me.colUnit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnit.AppearanceHeader.Options.UseTextOptions = True
        Me.colUnit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnit.FieldName = "Unit"
        Me.colUnit.MaxWidth = 81
        Me.colUnit.MinWidth = 81
        Me.colUnit.Name = "colUnit"
        Me.colUnit.OptionsColumn.AllowEdit = False
        Me.colUnit.OptionsColumn.AllowFocus = False
        Me.colUnit.OptionsColumn.AllowMove = False
        Me.colUnit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnit.OptionsColumn.ReadOnly = True
        Me.colUnit.Visible = True
        Me.colUnit.VisibleIndex = 8
        Me.colUnit.Width = 81
        '
        'colRequisitionOrder
        '
        Me.colRequisitionOrder.Caption = "Requisition order"
        Me.colRequisitionOrder.FieldName = "RequisitionOrder"
        Me.colRequisitionOrder.MaxWidth = 105
        Me.colRequisitionOrder.MinWidth = 105
        Me.colRequisitionOrder.Name = "colRequisitionOrder"
        Me.colRequisitionOrder.OptionsColumn.AllowEdit = False
        Me.colRequisitionOrder.OptionsColumn.AllowFocus = False
        Me.colRequisitionOrder.OptionsColumn.AllowMove = False
        Me.colRequisitionOrder.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRequisitionOrder.OptionsColumn.ReadOnly = True
        Me.colRequisitionOrder.Visible = True
        Me.colRequisitionOrder.VisibleIndex = 9
        Me.colRequisitionOrder.Width = 105
        '
        'colInvoice
        '
        Me.colInvoice.Caption = "Invoice"
        Me.colInvoice.FieldName = "Invoice"
        Me.colInvoice.MaxWidth = 87
        Me.colInvoice.MinWidth = 87
        Me.colInvoice.Name = "colInvoice"
        Me.colInvoice.OptionsColumn.AllowEdit = False
        Me.colInvoice.OptionsColumn.AllowFocus = False
        Me.colInvoice.OptionsColumn.AllowMove = False
        Me.colInvoice.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colInvoice.OptionsColumn.ReadOnly = True
        Me.colInvoice.Visible = True
        Me.colInvoice.VisibleIndex = 10
        Me.colInvoice.Width = 87
        '
        'colRemarks
        '
        Me.colRemarks.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 234
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 11
        Me.colRemarks.Width = 234
        '
        'RepositoryItemMemoEditDetails
        '
        Me.RepositoryItemMemoEditDetails.Name = "RepositoryItemMemoEditDetails"
        '
        'colLogUserName
        '
        Me.colLogUserName.Caption = "User name"
        Me.colLogUserName.FieldName = "LogUserName"
        Me.colLogUserName.MinWidth = 140
        Me.colLogUserName.Name = "colLogUserName"
        Me.colLogUserName.OptionsColumn.AllowEdit = False
        Me.colLogUserName.OptionsColumn.AllowFocus = False
        Me.colLogUserName.OptionsColumn.AllowMove = False
        Me.colLogUserName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserName.OptionsColumn.ReadOnly = True
        Me.colLogUserName.Visible = True
        Me.colLogUserName.VisibleIndex = 12
        Me.colLogUserName.Width = 140
        '
        'colLogUserPosition
        '
        Me.colLogUserPosition.Caption = "User position"
        Me.colLogUserPosition.FieldName = "LogUserPosition"
        Me.colLogUserPosition.MinWidth = 94
        Me.colLogUserPosition.Name = "colLogUserPosition"
        Me.colLogUserPosition.OptionsColumn.AllowEdit = False
        Me.colLogUserPosition.OptionsColumn.AllowFocus = False
        Me.colLogUserPosition.OptionsColumn.AllowMove = False
        Me.colLogUserPosition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserPosition.OptionsColumn.ReadOnly = True
        Me.colLogUserPosition.Visible = True
        Me.colLogUserPosition.VisibleIndex = 13
        Me.colLogUserPosition.Width = 94
        '
        'colOperationPlace
        '
        Me.colOperationPlace.Caption = "Operation place"
        Me.colOperationPlace.FieldName = "OperationPlace"
        Me.colOperationPlace.MinWidth = 116
        Me.colOperationPlace.Name = "colOperationPlace"
        Me.colOperationPlace.OptionsColumn.AllowEdit = False
        Me.colOperationPlace.OptionsColumn.AllowFocus = False
        Me.colOperationPlace.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colOperationPlace.OptionsColumn.AllowMove = False
        Me.colOperationPlace.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colOperationPlace.OptionsColumn.ReadOnly = True
        Me.colOperationPlace.Visible = True
        Me.colOperationPlace.VisibleIndex = 14
        Me.colOperationPlace.Width = 116
        '
        'colDelivererName
        '
        Me.colDelivererName.Caption = "Deliverer"
        Me.colDelivererName.FieldName = "DelivererName"
        Me.colDelivererName.MinWidth = 116
        Me.colDelivererName.Name = "colDelivererName"
        Me.colDelivererName.OptionsColumn.AllowEdit = False
        Me.colDelivererName.OptionsColumn.AllowFocus = False
        Me.colDelivererName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDelivererName.OptionsColumn.AllowMove = False
        Me.colDelivererName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDelivererName.OptionsColumn.ReadOnly = True
        Me.colDelivererName.Visible = True
        Me.colDelivererName.VisibleIndex = 15
        Me.colDelivererName.Width = 116
        '
        'colCurrencyDefault
        '
        Me.colCurrencyDefault.FieldName = "CurrencyDefault"
        Me.colCurrencyDefault.MinWidth = 24
        Me.colCurrencyDefault.Name = "colCurrencyDefault"
        Me.colCurrencyDefault.Width = 87
        '
        'colCurrencyDelivery
        '
        Me.colCurrencyDelivery.FieldName = "CurrencyDelivery"
        Me.colCurrencyDelivery.MinWidth = 24
        Me.colCurrencyDelivery.Name = "colCurrencyDelivery"
        Me.colCurrencyDelivery.Width = 87
        '
        'colDeliveryUnitValue
        '
        Me.colDeliveryUnitValue.FieldName = "DeliveryUnitValue"
        Me.colDeliveryUnitValue.MinWidth = 24
        Me.colDeliveryUnitValue.Name = "colDeliveryUnitValue"
        Me.colDeliveryUnitValue.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'colIsInventarisation
        '
        Me.colIsInventarisation.Caption = "Is Inventarisation"
        Me.colIsInventarisation.FieldName = "IsInventarisation"
        Me.colIsInventarisation.MinWidth = 24
        Me.colIsInventarisation.Name = "colIsInventarisation"
        Me.colIsInventarisation.Width = 87
        '
        'colIsTransfer
        '
        Me.colIsTransfer.Caption = "Is Transfer"
        Me.colIsTransfer.FieldName = "IsTransfer"
        Me.colIsTransfer.MinWidth = 25
        Me.colIsTransfer.Name = "colIsTransfer"
        Me.colIsTransfer.Width = 94
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtView.Location = New System.Drawing.Point(490, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected transaction"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(915, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtNew.Location = New System.Drawing.Point(576, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new transaction"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.Enabled = False
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtDelete.Location = New System.Drawing.Point(748, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected transaction"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cbtEdit.Location = New System.Drawing.Point(662, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected transaction"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'ClsMALogTransactionItemBindingSource
        '
        Me.ClsMALogTransactionItemBindingSource.DataSource = GetType(clsMALogTransactionItem)
        '
        'printsysLogTransactions
        '
        Me.printsysLogTransactions.Links.AddRange(New Object() {Me.PrintableComponentLinkLogTransactions})
        '
        'PrintableComponentLinkLogTransactions
        '
        Me.PrintableComponentLinkLogTransactions.Component = Me.gridTransactions
        Me.PrintableComponentLinkLogTransactions.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkLogTransactions.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkLogTransactions.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkLogTransactions.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkLogTransactions.Landscape = True
        Me.PrintableComponentLinkLogTransactions.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkLogTransactions.PrintingSystemBase = Me.printsysLogTransactions
        '
        'FormAssistant1
        '
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxTransactions)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1003, 630)
        Me.tabpanBase.TabIndex = 5
        '
        'gboxTransactions
        '
        Me.gboxTransactions.CaptionImageOptions.Image = My.Resources.Resources.LogTransactions_16
        Me.tabpanBase.SetColumn(Me.gboxTransactions, 0)
        Me.gboxTransactions.Controls.Add(Me.gridTransactions)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxTransactions.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxTransactions.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTransactions.Location = New System.Drawing.Point(3, 3)
        Me.gboxTransactions.Name = "gboxTransactions"
        Me.tabpanBase.SetRow(Me.gboxTransactions, 0)
        Me.gboxTransactions.Size = New System.Drawing.Size(997, 584)
        Me.gboxTransactions.TabIndex = 4
        Me.gboxTransactions.Text = "Transactions"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 593)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(997, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(833, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmLogTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 630)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLogTransactions.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 358)
        Me.Name = "frmLogTransactions"
        Me.Text = "frmLogTransactions"
        Me.popmnuTransactions.ResumeLayout(False)
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMALogTransactionItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysLogTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkLogTransactions.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTransactions.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents popmnuTransactions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gridTransactions As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemMemoEditDetails As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ClsMALogTransactionItemBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOwnerNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOperation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantity As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequisitionOrder As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInvoice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCurrencyDefault As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCurrencyDelivery As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeliveryUnitValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOperationPlace As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDelivererName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolOperation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysLogTransactions As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkLogTransactions As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents colIsInventarisation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsInventarisation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxTransactions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents mycolIsTransfer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTransfer As DevExpress.XtraGrid.Columns.GridColumn
End Class
