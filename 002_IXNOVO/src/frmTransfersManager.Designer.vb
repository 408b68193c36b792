<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class frmTransfersManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleValue1 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Dim GridFormatRule2 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleValue2 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfersManager))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxTransactions = New DevExpress.XtraEditors.GroupControl()
        Me.gridTransfers = New DevExpress.XtraGrid.GridControl()
        Me.popmnuTransfers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsMATransferBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolTransferType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferItemType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferItemNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferItemName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationVesselNameTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationVesselDepartmentTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityTransfered = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityReturned = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolReturnDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colReturnDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationVesselNameFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLocationVesselDepartmentFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTransferReturnDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferItemItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTransferUserSignature = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateModified = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionStringVessel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxFilter = New DevExpress.XtraEditors.GroupControl()
        Me.txtSearchTransferName = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtSearchTransferNumber = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkSaveAsDefault = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtSearchAllCriteria = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbchkSearchTransferStatus = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.gboxButtons = New DevExpress.XtraEditors.GroupControl()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.GridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTransactions.SuspendLayout()
        CType(Me.gridTransfers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuTransfers.SuspendLayout()
        CType(Me.ClsMATransferBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFilter.SuspendLayout()
        CType(Me.txtSearchTransferName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchTransferNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchkSearchTransferStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'colStatus
        '
        Me.colStatus.FieldName = "Status"
        Me.colStatus.MinWidth = 25
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Width = 94
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 271.4003!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxTransactions)
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1313, 766)
        Me.tabpanBase.TabIndex = 2
        '
        'gboxTransactions
        '
        Me.tabpanBase.SetColumn(Me.gboxTransactions, 1)
        Me.gboxTransactions.Controls.Add(Me.gridTransfers)
        ButtonImageOptions3.Image = Global.IXNOVO.My.Resources.Resources.Info_16
        ButtonImageOptions4.Image = Global.IXNOVO.My.Resources.Resources.Printer_16_1
        Me.gboxTransactions.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxTransactions.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTransactions.Location = New System.Drawing.Point(274, 3)
        Me.gboxTransactions.Name = "gboxTransactions"
        Me.tabpanBase.SetRow(Me.gboxTransactions, 0)
        Me.gboxTransactions.Size = New System.Drawing.Size(1036, 760)
        Me.gboxTransactions.TabIndex = 7
        Me.gboxTransactions.Text = "Transfers/loans"
        '
        'gridTransfers
        '
        Me.gridTransfers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridTransfers.ContextMenuStrip = Me.popmnuTransfers
        Me.gridTransfers.DataSource = Me.ClsMATransferBindingSource
        Me.gridTransfers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTransfers.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTransfers.Location = New System.Drawing.Point(2, 28)
        Me.gridTransfers.MainView = Me.gviewMainView
        Me.gridTransfers.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTransfers.Name = "gridTransfers"
        Me.gridTransfers.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit, Me.RepositoryItemPictureEdit1})
        Me.gridTransfers.Size = New System.Drawing.Size(1032, 730)
        Me.gridTransfers.TabIndex = 0
        Me.gridTransfers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuTransfers
        '
        Me.popmnuTransfers.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTransfers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewTransfer, Me.ToolStripSeparator1, Me.EditTransfer, Me.CancelTransfer, Me.DeleteTransfer})
        Me.popmnuTransfers.Name = "popmnuConsumables"
        Me.popmnuTransfers.Size = New System.Drawing.Size(181, 114)
        '
        'ViewTransfer
        '
        Me.ViewTransfer.Image = Global.IXNOVO.My.Resources.Resources.Info_16
        Me.ViewTransfer.Name = "ViewTransfer"
        Me.ViewTransfer.Size = New System.Drawing.Size(180, 26)
        Me.ViewTransfer.Text = "View transfer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'EditTransfer
        '
        Me.EditTransfer.Image = Global.IXNOVO.My.Resources.Resources.Wheel_24
        Me.EditTransfer.Name = "EditTransfer"
        Me.EditTransfer.Size = New System.Drawing.Size(180, 26)
        Me.EditTransfer.Text = "Edit transfer"
        '
        'CancelTransfer
        '
        Me.CancelTransfer.Image = Global.IXNOVO.My.Resources.Resources.TransLocCancel_16
        Me.CancelTransfer.Name = "CancelTransfer"
        Me.CancelTransfer.Size = New System.Drawing.Size(180, 26)
        Me.CancelTransfer.Text = "Cancel transfer"
        '
        'DeleteTransfer
        '
        Me.DeleteTransfer.Image = Global.IXNOVO.My.Resources.Resources.Cross_32
        Me.DeleteTransfer.Name = "DeleteTransfer"
        Me.DeleteTransfer.Size = New System.Drawing.Size(180, 26)
        Me.DeleteTransfer.Text = "Delete transfer"
        '
        'ClsMATransferBindingSource
        '
        Me.ClsMATransferBindingSource.DataSource = GetType(GSS.clsMATransfer)
        '
        'gviewMainView
        '
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolTransferType, Me.mycolStatus, Me.colItemStamp, Me.colIsDeleted, Me.colStatus, Me.colTransferItemType, Me.colTransferType, Me.colTransferItemNumber, Me.colTransferItemName, Me.colTransferDate, Me.colLocationVesselNameTo, Me.colLocationVesselDepartmentTo, Me.colUnitName, Me.colQuantityTransfered, Me.colQuantityReturned, Me.mycolReturnDate, Me.colReturnDate, Me.colLocationVesselNameFrom, Me.colLocationVesselDepartmentFrom, Me.colIsTransferReturnDate, Me.colTransferItemItemStamp, Me.colUnitItemStamp, Me.colTransferUserSignature, Me.colRemarks, Me.colDateModified, Me.colVesselsConnectionString, Me.colConnectionStringVessel})
        Me.gviewMainView.DetailHeight = 431
        GridFormatRule1.ApplyToRow = True
        GridFormatRule1.Column = Me.colStatus
        GridFormatRule1.Name = "FormatFiled"
        FormatConditionRuleValue1.Appearance.ForeColor = System.Drawing.Color.Gray
        FormatConditionRuleValue1.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue1.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue1.Value1 = "Filed"
        GridFormatRule1.Rule = FormatConditionRuleValue1
        GridFormatRule2.ApplyToRow = True
        GridFormatRule2.Column = Me.colStatus
        GridFormatRule2.Name = "FormatCanceled"
        FormatConditionRuleValue2.Appearance.ForeColor = System.Drawing.Color.Red
        FormatConditionRuleValue2.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue2.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue2.Value1 = "Canceled"
        GridFormatRule2.Rule = FormatConditionRuleValue2
        Me.gviewMainView.FormatRules.Add(GridFormatRule1)
        Me.gviewMainView.FormatRules.Add(GridFormatRule2)
        Me.gviewMainView.GridControl = Me.gridTransfers
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsCustomization.AllowGroup = False
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'mycolTransferType
        '
        Me.mycolTransferType.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolTransferType.FieldName = "mycolTransferType"
        Me.mycolTransferType.ImageOptions.ImageIndex = 3
        Me.mycolTransferType.MinWidth = 35
        Me.mycolTransferType.Name = "mycolTransferType"
        Me.mycolTransferType.OptionsColumn.AllowEdit = False
        Me.mycolTransferType.OptionsColumn.AllowFocus = False
        Me.mycolTransferType.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolTransferType.OptionsColumn.AllowMove = False
        Me.mycolTransferType.OptionsColumn.AllowShowHide = False
        Me.mycolTransferType.OptionsColumn.AllowSize = False
        Me.mycolTransferType.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolTransferType.OptionsColumn.FixedWidth = True
        Me.mycolTransferType.OptionsColumn.ReadOnly = True
        Me.mycolTransferType.OptionsFilter.AllowAutoFilter = False
        Me.mycolTransferType.OptionsFilter.AllowFilter = False
        Me.mycolTransferType.ToolTip = "Transfer type (with return, non return)"
        Me.mycolTransferType.UnboundDataType = GetType(Object)
        Me.mycolTransferType.Visible = True
        Me.mycolTransferType.VisibleIndex = 0
        Me.mycolTransferType.Width = 35
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'mycolStatus
        '
        Me.mycolStatus.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolStatus.FieldName = "mycolStatus"
        Me.mycolStatus.ImageOptions.ImageIndex = 6
        Me.mycolStatus.MinWidth = 35
        Me.mycolStatus.Name = "mycolStatus"
        Me.mycolStatus.OptionsColumn.AllowEdit = False
        Me.mycolStatus.OptionsColumn.AllowFocus = False
        Me.mycolStatus.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatus.OptionsColumn.AllowMove = False
        Me.mycolStatus.OptionsColumn.AllowShowHide = False
        Me.mycolStatus.OptionsColumn.AllowSize = False
        Me.mycolStatus.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatus.OptionsColumn.FixedWidth = True
        Me.mycolStatus.OptionsColumn.ReadOnly = True
        Me.mycolStatus.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatus.OptionsFilter.AllowFilter = False
        Me.mycolStatus.ToolTip = "Transfer status (Active, Filed, Canceled)"
        Me.mycolStatus.UnboundDataType = GetType(Object)
        Me.mycolStatus.Visible = True
        Me.mycolStatus.VisibleIndex = 1
        Me.mycolStatus.Width = 35
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 25
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 94
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 25
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 94
        '
        'colTransferItemType
        '
        Me.colTransferItemType.FieldName = "TransferItemType"
        Me.colTransferItemType.MinWidth = 25
        Me.colTransferItemType.Name = "colTransferItemType"
        Me.colTransferItemType.Width = 94
        '
        'colTransferType
        '
        Me.colTransferType.FieldName = "TransferType"
        Me.colTransferType.MinWidth = 25
        Me.colTransferType.Name = "colTransferType"
        Me.colTransferType.Width = 94
        '
        'colTransferItemNumber
        '
        Me.colTransferItemNumber.Caption = "Number"
        Me.colTransferItemNumber.FieldName = "TransferItemNumber"
        Me.colTransferItemNumber.MinWidth = 120
        Me.colTransferItemNumber.Name = "colTransferItemNumber"
        Me.colTransferItemNumber.OptionsColumn.AllowEdit = False
        Me.colTransferItemNumber.OptionsColumn.AllowFocus = False
        Me.colTransferItemNumber.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTransferItemNumber.OptionsColumn.AllowMove = False
        Me.colTransferItemNumber.OptionsColumn.AllowShowHide = False
        Me.colTransferItemNumber.OptionsColumn.AllowSize = False
        Me.colTransferItemNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTransferItemNumber.OptionsColumn.FixedWidth = True
        Me.colTransferItemNumber.OptionsColumn.ReadOnly = True
        Me.colTransferItemNumber.OptionsFilter.AllowAutoFilter = False
        Me.colTransferItemNumber.OptionsFilter.AllowFilter = False
        Me.colTransferItemNumber.Visible = True
        Me.colTransferItemNumber.VisibleIndex = 2
        Me.colTransferItemNumber.Width = 120
        '
        'colTransferItemName
        '
        Me.colTransferItemName.Caption = "Name"
        Me.colTransferItemName.FieldName = "TransferItemName"
        Me.colTransferItemName.MinWidth = 200
        Me.colTransferItemName.Name = "colTransferItemName"
        Me.colTransferItemName.OptionsColumn.AllowEdit = False
        Me.colTransferItemName.OptionsColumn.AllowFocus = False
        Me.colTransferItemName.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTransferItemName.OptionsColumn.AllowMove = False
        Me.colTransferItemName.OptionsColumn.AllowShowHide = False
        Me.colTransferItemName.OptionsColumn.AllowSize = False
        Me.colTransferItemName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTransferItemName.OptionsColumn.ReadOnly = True
        Me.colTransferItemName.OptionsFilter.AllowAutoFilter = False
        Me.colTransferItemName.OptionsFilter.AllowFilter = False
        Me.colTransferItemName.Visible = True
        Me.colTransferItemName.VisibleIndex = 3
        Me.colTransferItemName.Width = 200
        '
        'colTransferDate
        '
        Me.colTransferDate.AppearanceCell.Options.UseTextOptions = True
        Me.colTransferDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTransferDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colTransferDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTransferDate.Caption = "Transfer date"
        Me.colTransferDate.FieldName = "TransferDate"
        Me.colTransferDate.MinWidth = 90
        Me.colTransferDate.Name = "colTransferDate"
        Me.colTransferDate.OptionsColumn.AllowEdit = False
        Me.colTransferDate.OptionsColumn.AllowFocus = False
        Me.colTransferDate.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTransferDate.OptionsColumn.AllowMove = False
        Me.colTransferDate.OptionsColumn.AllowShowHide = False
        Me.colTransferDate.OptionsColumn.AllowSize = False
        Me.colTransferDate.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTransferDate.OptionsColumn.FixedWidth = True
        Me.colTransferDate.OptionsColumn.ReadOnly = True
        Me.colTransferDate.OptionsFilter.AllowAutoFilter = False
        Me.colTransferDate.OptionsFilter.AllowFilter = False
        Me.colTransferDate.Visible = True
        Me.colTransferDate.VisibleIndex = 4
        Me.colTransferDate.Width = 90
        '
        'colLocationVesselNameTo
        '
        Me.colLocationVesselNameTo.AppearanceCell.Options.UseTextOptions = True
        Me.colLocationVesselNameTo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLocationVesselNameTo.AppearanceHeader.Options.UseTextOptions = True
        Me.colLocationVesselNameTo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLocationVesselNameTo.Caption = "To vessel"
        Me.colLocationVesselNameTo.FieldName = "LocationVesselNameTo"
        Me.colLocationVesselNameTo.MinWidth = 120
        Me.colLocationVesselNameTo.Name = "colLocationVesselNameTo"
        Me.colLocationVesselNameTo.OptionsColumn.AllowEdit = False
        Me.colLocationVesselNameTo.OptionsColumn.AllowFocus = False
        Me.colLocationVesselNameTo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLocationVesselNameTo.OptionsColumn.AllowMove = False
        Me.colLocationVesselNameTo.OptionsColumn.AllowShowHide = False
        Me.colLocationVesselNameTo.OptionsColumn.AllowSize = False
        Me.colLocationVesselNameTo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLocationVesselNameTo.OptionsColumn.FixedWidth = True
        Me.colLocationVesselNameTo.OptionsColumn.ReadOnly = True
        Me.colLocationVesselNameTo.OptionsFilter.AllowAutoFilter = False
        Me.colLocationVesselNameTo.OptionsFilter.AllowFilter = False
        Me.colLocationVesselNameTo.Visible = True
        Me.colLocationVesselNameTo.VisibleIndex = 5
        Me.colLocationVesselNameTo.Width = 120
        '
        'colLocationVesselDepartmentTo
        '
        Me.colLocationVesselDepartmentTo.AppearanceCell.Options.UseTextOptions = True
        Me.colLocationVesselDepartmentTo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLocationVesselDepartmentTo.AppearanceHeader.Options.UseTextOptions = True
        Me.colLocationVesselDepartmentTo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLocationVesselDepartmentTo.Caption = "To department"
        Me.colLocationVesselDepartmentTo.FieldName = "LocationVesselDepartmentTo"
        Me.colLocationVesselDepartmentTo.MinWidth = 100
        Me.colLocationVesselDepartmentTo.Name = "colLocationVesselDepartmentTo"
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowEdit = False
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowFocus = False
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowMove = False
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowShowHide = False
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowSize = False
        Me.colLocationVesselDepartmentTo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLocationVesselDepartmentTo.OptionsColumn.FixedWidth = True
        Me.colLocationVesselDepartmentTo.OptionsColumn.ReadOnly = True
        Me.colLocationVesselDepartmentTo.OptionsFilter.AllowAutoFilter = False
        Me.colLocationVesselDepartmentTo.OptionsFilter.AllowFilter = False
        Me.colLocationVesselDepartmentTo.Visible = True
        Me.colLocationVesselDepartmentTo.VisibleIndex = 6
        Me.colLocationVesselDepartmentTo.Width = 100
        '
        'colUnitName
        '
        Me.colUnitName.AppearanceCell.Options.UseTextOptions = True
        Me.colUnitName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnitName.AppearanceHeader.Options.UseTextOptions = True
        Me.colUnitName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnitName.Caption = "Unit"
        Me.colUnitName.FieldName = "UnitName"
        Me.colUnitName.MinWidth = 80
        Me.colUnitName.Name = "colUnitName"
        Me.colUnitName.OptionsColumn.AllowEdit = False
        Me.colUnitName.OptionsColumn.AllowFocus = False
        Me.colUnitName.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnitName.OptionsColumn.AllowMove = False
        Me.colUnitName.OptionsColumn.AllowShowHide = False
        Me.colUnitName.OptionsColumn.AllowSize = False
        Me.colUnitName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnitName.OptionsColumn.FixedWidth = True
        Me.colUnitName.OptionsColumn.ReadOnly = True
        Me.colUnitName.OptionsFilter.AllowAutoFilter = False
        Me.colUnitName.OptionsFilter.AllowFilter = False
        Me.colUnitName.Visible = True
        Me.colUnitName.VisibleIndex = 7
        Me.colUnitName.Width = 80
        '
        'colQuantityTransfered
        '
        Me.colQuantityTransfered.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantityTransfered.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityTransfered.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantityTransfered.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityTransfered.Caption = "Transferred"
        Me.colQuantityTransfered.FieldName = "QuantityTransfered"
        Me.colQuantityTransfered.MinWidth = 80
        Me.colQuantityTransfered.Name = "colQuantityTransfered"
        Me.colQuantityTransfered.OptionsColumn.AllowEdit = False
        Me.colQuantityTransfered.OptionsColumn.AllowFocus = False
        Me.colQuantityTransfered.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityTransfered.OptionsColumn.AllowMove = False
        Me.colQuantityTransfered.OptionsColumn.AllowShowHide = False
        Me.colQuantityTransfered.OptionsColumn.AllowSize = False
        Me.colQuantityTransfered.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityTransfered.OptionsColumn.FixedWidth = True
        Me.colQuantityTransfered.OptionsColumn.ReadOnly = True
        Me.colQuantityTransfered.OptionsFilter.AllowAutoFilter = False
        Me.colQuantityTransfered.OptionsFilter.AllowFilter = False
        Me.colQuantityTransfered.Visible = True
        Me.colQuantityTransfered.VisibleIndex = 8
        Me.colQuantityTransfered.Width = 80
        '
        'colQuantityReturned
        '
        Me.colQuantityReturned.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantityReturned.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityReturned.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantityReturned.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityReturned.Caption = "Returned"
        Me.colQuantityReturned.FieldName = "QuantityReturned"
        Me.colQuantityReturned.MinWidth = 80
        Me.colQuantityReturned.Name = "colQuantityReturned"
        Me.colQuantityReturned.OptionsColumn.AllowEdit = False
        Me.colQuantityReturned.OptionsColumn.AllowFocus = False
        Me.colQuantityReturned.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityReturned.OptionsColumn.AllowMove = False
        Me.colQuantityReturned.OptionsColumn.AllowShowHide = False
        Me.colQuantityReturned.OptionsColumn.AllowSize = False
        Me.colQuantityReturned.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityReturned.OptionsColumn.FixedWidth = True
        Me.colQuantityReturned.OptionsColumn.ReadOnly = True
        Me.colQuantityReturned.OptionsFilter.AllowAutoFilter = False
        Me.colQuantityReturned.OptionsFilter.AllowFilter = False
        Me.colQuantityReturned.Visible = True
        Me.colQuantityReturned.VisibleIndex = 9
        Me.colQuantityReturned.Width = 80
        '
        'mycolReturnDate
        '
        Me.mycolReturnDate.AppearanceCell.Options.UseTextOptions = True
        Me.mycolReturnDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolReturnDate.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolReturnDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mycolReturnDate.Caption = "Return date"
        Me.mycolReturnDate.FieldName = "mycolReturnDate"
        Me.mycolReturnDate.MinWidth = 90
        Me.mycolReturnDate.Name = "mycolReturnDate"
        Me.mycolReturnDate.OptionsColumn.AllowEdit = False
        Me.mycolReturnDate.OptionsColumn.AllowFocus = False
        Me.mycolReturnDate.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolReturnDate.OptionsColumn.AllowMove = False
        Me.mycolReturnDate.OptionsColumn.AllowShowHide = False
        Me.mycolReturnDate.OptionsColumn.AllowSize = False
        Me.mycolReturnDate.OptionsColumn.FixedWidth = True
        Me.mycolReturnDate.OptionsColumn.ReadOnly = True
        Me.mycolReturnDate.OptionsFilter.AllowAutoFilter = False
        Me.mycolReturnDate.OptionsFilter.AllowFilter = False
        Me.mycolReturnDate.UnboundDataType = GetType(String)
        Me.mycolReturnDate.Visible = True
        Me.mycolReturnDate.VisibleIndex = 10
        Me.mycolReturnDate.Width = 90
        '
        'colReturnDate
        '
        Me.colReturnDate.AppearanceCell.Options.UseTextOptions = True
        Me.colReturnDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colReturnDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colReturnDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colReturnDate.Caption = "Return date"
        Me.colReturnDate.FieldName = "ReturnDate"
        Me.colReturnDate.MinWidth = 90
        Me.colReturnDate.Name = "colReturnDate"
        Me.colReturnDate.OptionsColumn.AllowEdit = False
        Me.colReturnDate.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colReturnDate.OptionsColumn.AllowMove = False
        Me.colReturnDate.OptionsColumn.AllowShowHide = False
        Me.colReturnDate.OptionsColumn.AllowSize = False
        Me.colReturnDate.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colReturnDate.OptionsColumn.FixedWidth = True
        Me.colReturnDate.OptionsColumn.ReadOnly = True
        Me.colReturnDate.OptionsFilter.AllowAutoFilter = False
        Me.colReturnDate.OptionsFilter.AllowFilter = False
        Me.colReturnDate.Width = 90
        '
        'colLocationVesselNameFrom
        '
        Me.colLocationVesselNameFrom.FieldName = "LocationVesselNameFrom"
        Me.colLocationVesselNameFrom.MinWidth = 25
        Me.colLocationVesselNameFrom.Name = "colLocationVesselNameFrom"
        Me.colLocationVesselNameFrom.Width = 94
        '
        'colLocationVesselDepartmentFrom
        '
        Me.colLocationVesselDepartmentFrom.FieldName = "LocationVesselDepartmentFrom"
        Me.colLocationVesselDepartmentFrom.MinWidth = 25
        Me.colLocationVesselDepartmentFrom.Name = "colLocationVesselDepartmentFrom"
        Me.colLocationVesselDepartmentFrom.Width = 94
        '
        'colIsTransferReturnDate
        '
        Me.colIsTransferReturnDate.FieldName = "IsTransferReturnDate"
        Me.colIsTransferReturnDate.MinWidth = 25
        Me.colIsTransferReturnDate.Name = "colIsTransferReturnDate"
        Me.colIsTransferReturnDate.Width = 94
        '
        'colTransferItemItemStamp
        '
        Me.colTransferItemItemStamp.FieldName = "TransferItemItemStamp"
        Me.colTransferItemItemStamp.MinWidth = 25
        Me.colTransferItemItemStamp.Name = "colTransferItemItemStamp"
        Me.colTransferItemItemStamp.Width = 94
        '
        'colUnitItemStamp
        '
        Me.colUnitItemStamp.FieldName = "UnitItemStamp"
        Me.colUnitItemStamp.MinWidth = 25
        Me.colUnitItemStamp.Name = "colUnitItemStamp"
        Me.colUnitItemStamp.Width = 94
        '
        'colTransferUserSignature
        '
        Me.colTransferUserSignature.FieldName = "TransferUserSignature"
        Me.colTransferUserSignature.MinWidth = 25
        Me.colTransferUserSignature.Name = "colTransferUserSignature"
        Me.colTransferUserSignature.Width = 94
        '
        'colRemarks
        '
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 25
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.Width = 94
        '
        'colDateModified
        '
        Me.colDateModified.FieldName = "DateModified"
        Me.colDateModified.MinWidth = 25
        Me.colDateModified.Name = "colDateModified"
        Me.colDateModified.Width = 94
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 25
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.Width = 94
        '
        'colConnectionStringVessel
        '
        Me.colConnectionStringVessel.FieldName = "ConnectionStringVessel"
        Me.colConnectionStringVessel.MinWidth = 25
        Me.colConnectionStringVessel.Name = "colConnectionStringVessel"
        Me.colConnectionStringVessel.Width = 94
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(Global.IXNOVO.My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Printer_16_1")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Info_16, "Info_16", GetType(Global.IXNOVO.My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Info_16")
        Me.imlIML.InsertImage(Global.IXNOVO.My.Resources.Resources.Loope_16, "Loope_16", GetType(Global.IXNOVO.My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Loope_16")
        Me.imlIML.Images.SetKeyName(3, "TransRet_16.png")
        Me.imlIML.Images.SetKeyName(4, "TranNonRet_16.png")
        Me.imlIML.Images.SetKeyName(5, "WaitAnim_16_new.gif")
        Me.imlIML.Images.SetKeyName(6, "WOSingleFiled_16_N.png")
        Me.imlIML.Images.SetKeyName(7, "Cross_16.png")
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxFilter)
        Me.TablePanel1.Controls.Add(Me.gboxButtons)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 130.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 234.3999!)})
        Me.TablePanel1.Size = New System.Drawing.Size(271, 766)
        Me.TablePanel1.TabIndex = 6
        '
        'gboxFilter
        '
        Me.TablePanel1.SetColumn(Me.gboxFilter, 0)
        Me.gboxFilter.Controls.Add(Me.txtSearchTransferName)
        Me.gboxFilter.Controls.Add(Me.txtSearchTransferNumber)
        Me.gboxFilter.Controls.Add(Me.chkSaveAsDefault)
        Me.gboxFilter.Controls.Add(Me.cbtSearchAllCriteria)
        Me.gboxFilter.Controls.Add(Me.cmbchkSearchTransferStatus)
        Me.gboxFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxFilter.Location = New System.Drawing.Point(4, 536)
        Me.gboxFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxFilter.Name = "gboxFilter"
        Me.TablePanel1.SetRow(Me.gboxFilter, 1)
        Me.gboxFilter.Size = New System.Drawing.Size(263, 226)
        Me.gboxFilter.TabIndex = 0
        Me.gboxFilter.Text = "Filters"
        '
        'txtSearchTransferName
        '
        Me.txtSearchTransferName.Location = New System.Drawing.Point(8, 128)
        Me.txtSearchTransferName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearchTransferName.Name = "txtSearchTransferName"
        Me.txtSearchTransferName.Properties.AdvancedModeOptions.Label = "Transfer position name"
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtSearchTransferName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSearchTransferName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtSearchTransferName.Size = New System.Drawing.Size(248, 40)
        Me.txtSearchTransferName.TabIndex = 13
        Me.txtSearchTransferName.ToolTip = "Search by transfer name"
        '
        'txtSearchTransferNumber
        '
        Me.txtSearchTransferNumber.Location = New System.Drawing.Point(8, 80)
        Me.txtSearchTransferNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearchTransferNumber.Name = "txtSearchTransferNumber"
        Me.txtSearchTransferNumber.Properties.AdvancedModeOptions.Label = "Transfer position number"
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtSearchTransferNumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSearchTransferNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtSearchTransferNumber.Size = New System.Drawing.Size(248, 40)
        Me.txtSearchTransferNumber.TabIndex = 12
        Me.txtSearchTransferNumber.ToolTip = "Search by transfer number"
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(8, 191)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Properties.Caption = "Save as default"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(114, 24)
        Me.chkSaveAsDefault.TabIndex = 11
        '
        'cbtSearchAllCriteria
        '
        Me.cbtSearchAllCriteria.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchAllCriteria.ImageOptions.SvgImage = CType(resources.GetObject("cbtSearchAllCriteria.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtSearchAllCriteria.ImageOptions.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.cbtSearchAllCriteria.Location = New System.Drawing.Point(129, 189)
        Me.cbtSearchAllCriteria.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchAllCriteria.Name = "cbtSearchAllCriteria"
        Me.cbtSearchAllCriteria.Size = New System.Drawing.Size(127, 28)
        Me.cbtSearchAllCriteria.TabIndex = 10
        Me.cbtSearchAllCriteria.Text = "Search all filters"
        Me.cbtSearchAllCriteria.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cmbchkSearchTransferStatus
        '
        Me.cmbchkSearchTransferStatus.EditValue = ""
        Me.cmbchkSearchTransferStatus.Location = New System.Drawing.Point(8, 32)
        Me.cmbchkSearchTransferStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbchkSearchTransferStatus.Name = "cmbchkSearchTransferStatus"
        Me.cmbchkSearchTransferStatus.Properties.AdvancedModeOptions.Label = "Transfer status"
        EditorButtonImageOptions3.SvgImage = CType(resources.GetObject("EditorButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbchkSearchTransferStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbchkSearchTransferStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(0, "Active"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(1, "Filed"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(2, "Canceled")})
        Me.cmbchkSearchTransferStatus.Properties.SelectAllItemVisible = False
        Me.cmbchkSearchTransferStatus.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbchkSearchTransferStatus.Size = New System.Drawing.Size(248, 40)
        Me.cmbchkSearchTransferStatus.TabIndex = 14
        Me.cmbchkSearchTransferStatus.ToolTip = "Search by transfer status"
        '
        'gboxButtons
        '
        Me.TablePanel1.SetColumn(Me.gboxButtons, 0)
        Me.gboxButtons.Controls.Add(Me.cbtCancel)
        Me.gboxButtons.Controls.Add(Me.cbtDelete)
        Me.gboxButtons.Controls.Add(Me.cbtView)
        Me.gboxButtons.Controls.Add(Me.cbtEdit)
        Me.gboxButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxButtons.Location = New System.Drawing.Point(4, 4)
        Me.gboxButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxButtons.Name = "gboxButtons"
        Me.TablePanel1.SetRow(Me.gboxButtons, 0)
        Me.gboxButtons.Size = New System.Drawing.Size(263, 524)
        Me.gboxButtons.TabIndex = 0
        Me.gboxButtons.Text = "Commands"
        '
        'cbtCancel
        '
        Me.cbtCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtCancel.Location = New System.Drawing.Point(14, 101)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(132, 28)
        Me.cbtCancel.TabIndex = 3
        Me.cbtCancel.Text = "Cancel transfer"
        Me.cbtCancel.ToolTip = "Cancel selected transfer"
        Me.cbtCancel.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtDelete.Location = New System.Drawing.Point(14, 137)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(132, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete transfer"
        Me.cbtDelete.ToolTip = "Delete selected transfer"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtView.Location = New System.Drawing.Point(14, 30)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(132, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View transfer"
        Me.cbtView.ToolTip = "View selected work order"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEdit.Location = New System.Drawing.Point(14, 65)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(132, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit transfer"
        Me.cbtEdit.ToolTip = "Edit selected work order"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'GridBand2
        '
        Me.GridBand2.Caption = "gridBand2"
        Me.GridBand2.Name = "GridBand2"
        Me.GridBand2.VisibleIndex = -1
        '
        'frmTransfersManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1313, 766)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Image = Global.IXNOVO.My.Resources.Resources.TransRet_32
        Me.IconOptions.LargeImage = Global.IXNOVO.My.Resources.Resources.Convert_32
        Me.MinimumSize = New System.Drawing.Size(1194, 789)
        Me.Name = "frmTransfersManager"
        Me.Text = "frmTransfersManager"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTransactions.ResumeLayout(False)
        CType(Me.gridTransfers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuTransfers.ResumeLayout(False)
        CType(Me.ClsMATransferBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.gboxFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFilter.ResumeLayout(False)
        CType(Me.txtSearchTransferName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearchTransferNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaveAsDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchkSearchTransferStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxFilter As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkSaveAsDefault As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtSearchAllCriteria As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxButtons As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSearchTransferNumber As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtSearchTransferName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents cmbchkSearchTransferStatus As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents gboxTransactions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridTransfers As DevExpress.XtraGrid.GridControl
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuTransfers As ContextMenuStrip
    Friend WithEvents ViewTransfer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents EditTransfer As ToolStripMenuItem
    Friend WithEvents CancelTransfer As ToolStripMenuItem
    Friend WithEvents DeleteTransfer As ToolStripMenuItem
    Friend WithEvents ClsMATransferBindingSource As BindingSource
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mycolTransferType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferItemType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferItemNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferItemName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationVesselNameTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationVesselDepartmentTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantityTransfered As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuantityReturned As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolReturnDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReturnDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationVesselNameFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationVesselDepartmentFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTransferReturnDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferItemItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTransferUserSignature As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateModified As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionStringVessel As DevExpress.XtraGrid.Columns.GridColumn
End Class
