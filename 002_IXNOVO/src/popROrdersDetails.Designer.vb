Partial Class popRO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popRO))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tabBase = New DevExpress.XtraTab.XtraTabControl()
        Me.tabBaseHeader = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.lstComponentsTree = New DevExpress.XtraEditors.ListBoxControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridComponentManufacturer = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbgridComponentTechnicalDesription = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridInvoicingAddress = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridAgent = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDeliveryCondition = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridDeliveryPlace = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridVendorSupplier = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbTechnicalManager = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.chkIsDeliveryDate = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbPriority = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpDeliveryDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.dtplblReceiveDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.dtplblSentDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkIsOrderDate = New DevExpress.XtraEditors.CheckEdit()
        Me.dtpOrderDate = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtlblOrderedBy = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.memtxtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.dtplblIssueDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtlblIssuedBy = New DevExpress.XtraEditors.TextEdit()
        Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.tabBaseItems = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.gridRequisitionOrderItems = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainViewRequisitionOrderItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.mycolStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolSplit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsNew = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsSplited = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsCanceled = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodeNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityOrdered = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityReceived = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolDateReceive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRequisitionOrderNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCatalogNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOwnerNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantityExpected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrderItemValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSplitFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSplitTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateReceiving = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrderItemStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBase.SuspendLayout()
        Me.tabBaseHeader.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridInvoicingAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeliveryCondition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridVendorSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.chkIsDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblReceiveDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblReceiveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblSentDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblSentDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsOrderDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOrderDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpOrderDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.txtlblOrderedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblIssueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBaseItems.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gridRequisitionOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewRequisitionOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Disc35_48, "Disc35_48", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Disc35_48")
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Cross_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "WaitAnim_16")
        Me.imlIML.InsertImage(My.Resources.Resources.SendOrder_16, "SendOrder_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "SendOrder_16")
        Me.imlIML.InsertImage(My.Resources.Resources.DeliveryReport_16, "DeliveryReport_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "DeliveryReport_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROItemNew_16, "ROItemNew_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "ROItemNew_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROItemReceive_16, "ROItemReceive_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "ROItemReceive_16")
        Me.imlIML.InsertImage(My.Resources.Resources.ROItemSplit_16, "ROItemSplit_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "ROItemSplit_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.SendBackOrder_16, "SendBackOrder_16", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "SendBackOrder_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 15)
        Me.imlIML.Images.SetKeyName(15, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 16)
        Me.imlIML.Images.SetKeyName(16, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 17)
        Me.imlIML.Images.SetKeyName(17, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 18)
        Me.imlIML.Images.SetKeyName(18, "LogWorkOrders_16")
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'tabBase
        '
        Me.tabBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabBase.Location = New System.Drawing.Point(-2, -2)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.SelectedTabPage = Me.tabBaseHeader
        Me.tabBase.Size = New System.Drawing.Size(758, 468)
        Me.tabBase.TabIndex = 103
        Me.tabBase.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabBaseHeader, Me.tabBaseItems})
        '
        'tabBaseHeader
        '
        Me.tabBaseHeader.Controls.Add(Me.PanelControl2)
        Me.tabBaseHeader.Name = "tabBaseHeader"
        Me.tabBaseHeader.Size = New System.Drawing.Size(752, 440)
        Me.tabBaseHeader.Text = "Header"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.lstComponentsTree)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.cmbgridComponentManufacturer)
        Me.PanelControl2.Controls.Add(Me.cmbgridComponentTechnicalDesription)
        Me.PanelControl2.Controls.Add(Me.LabelControl15)
        Me.PanelControl2.Controls.Add(Me.cmbgridInvoicingAddress)
        Me.PanelControl2.Controls.Add(Me.LabelControl14)
        Me.PanelControl2.Controls.Add(Me.cmbgridAgent)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.txtDeliveryCondition)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.cmbgridDeliveryPlace)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.cmbgridVendorSupplier)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.cmbTechnicalManager)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.PanelControl6)
        Me.PanelControl2.Controls.Add(Me.PanelControl5)
        Me.PanelControl2.Controls.Add(Me.LabelControl17)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(752, 440)
        Me.PanelControl2.TabIndex = 105
        '
        'lstComponentsTree
        '
        Me.lstComponentsTree.Location = New System.Drawing.Point(71, 5)
        Me.lstComponentsTree.Name = "lstComponentsTree"
        Me.lstComponentsTree.Size = New System.Drawing.Size(675, 66)
        Me.lstComponentsTree.TabIndex = 121
        Me.lstComponentsTree.ToolTip = "Select component to find it in component manager"
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl6.Location = New System.Drawing.Point(44, 253)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl6.TabIndex = 119
        Me.LabelControl6.Text = "Manufacturer:"
        '
        'cmbgridComponentManufacturer
        '
        Me.cmbgridComponentManufacturer.Location = New System.Drawing.Point(119, 249)
        Me.cmbgridComponentManufacturer.Name = "cmbgridComponentManufacturer"
        Me.cmbgridComponentManufacturer.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridComponentManufacturer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "Clear component manufacturer selection", Nothing, Nothing, True)})
        Me.cmbgridComponentManufacturer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridComponentManufacturer.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridComponentManufacturer.Properties.DropDownItemHeight = 50
        Me.cmbgridComponentManufacturer.Properties.DropDownRows = 6
        Me.cmbgridComponentManufacturer.Properties.NullText = ""
        Me.cmbgridComponentManufacturer.Properties.NullValuePrompt = "Select component manufacturer"
        Me.cmbgridComponentManufacturer.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridComponentManufacturer.Properties.ShowFooter = False
        Me.cmbgridComponentManufacturer.Properties.ShowLines = False
        Me.cmbgridComponentManufacturer.Properties.ValueMember = "ItemStamp"
        Me.cmbgridComponentManufacturer.Size = New System.Drawing.Size(364, 22)
        Me.cmbgridComponentManufacturer.TabIndex = 118
        Me.cmbgridComponentManufacturer.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbgridComponentTechnicalDesription
        '
        Me.cmbgridComponentTechnicalDesription.Location = New System.Drawing.Point(119, 222)
        Me.cmbgridComponentTechnicalDesription.Name = "cmbgridComponentTechnicalDesription"
        Me.cmbgridComponentTechnicalDesription.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridComponentTechnicalDesription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "Clear technical description selection", Nothing, Nothing, True)})
        Me.cmbgridComponentTechnicalDesription.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsLocked", "Is Locked", 55, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsPart", "Is Part", 42, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsRunHours", "Is Run Hours", 72, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsExpiryDate", "Is Expiry Date", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsCriticalEquipment", "Is Critical Equipment", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsUsed", "Is Used", 46, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsReportRequired", "Is Report Required", 101, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsSpareComponent", "Is Spare Component", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumber", "Number", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberOwner", "Component Number Owner", 140, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberDefault", "Component Number Default", 143, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleUni", "Title", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleEng", "Component Title Eng", 109, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DeviceTitle", "Device Title", 65, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Remarks", "Remarks", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OwnerCodeNumber", "Owner Code Number", 110, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CodeNumber", "Code Number", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RunHours", "Run Hours", 60, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Notes", "Notes", 38, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitItemStamp", "Unit Item Stamp", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationItemStamp", "Location Item Stamp", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MinInStock", "Min In Stock", 68, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaxInStock", "Max In Stock", 72, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("InStock", "In Stock", 49, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ExpiryDate", "Expiry Date", 66, DevExpress.Utils.FormatType.DateTime, "yyyy-MM-dd", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogNumber", "Catalog Number", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPrice", "Catalog Price", 73, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPartDetails", "Catalog Part Details", 105, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RequiredToStock", "Required To Stock", 97, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderedToStock", "Ordered To Stock", 94, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ManufacturerItemStamp", "Manufacturer Item Stamp", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingItemStamp", "Drawing Item Stamp", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Replaced", "Replaced", 54, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentType", "Component Type", 92, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridComponentTechnicalDesription.Properties.DisplayMember = "ComponentTitleUni"
        Me.cmbgridComponentTechnicalDesription.Properties.DropDownItemHeight = 50
        Me.cmbgridComponentTechnicalDesription.Properties.DropDownRows = 6
        Me.cmbgridComponentTechnicalDesription.Properties.NullText = ""
        Me.cmbgridComponentTechnicalDesription.Properties.NullValuePrompt = "Select technical description from component"
        Me.cmbgridComponentTechnicalDesription.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridComponentTechnicalDesription.Properties.ShowFooter = False
        Me.cmbgridComponentTechnicalDesription.Properties.ShowLines = False
        Me.cmbgridComponentTechnicalDesription.Properties.ValueMember = "ItemStamp"
        Me.cmbgridComponentTechnicalDesription.Size = New System.Drawing.Size(364, 22)
        Me.cmbgridComponentTechnicalDesription.TabIndex = 117
        Me.cmbgridComponentTechnicalDesription.ToolTip = "Component technical desription enclosed"
        Me.cmbgridComponentTechnicalDesription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl15
        '
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl15.Location = New System.Drawing.Point(26, 413)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl15.TabIndex = 116
        Me.LabelControl15.Text = "Invoicing address:"
        '
        'cmbgridInvoicingAddress
        '
        Me.cmbgridInvoicingAddress.Location = New System.Drawing.Point(119, 409)
        Me.cmbgridInvoicingAddress.Name = "cmbgridInvoicingAddress"
        Me.cmbgridInvoicingAddress.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridInvoicingAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "Clear component manufacturer selection", Nothing, Nothing, True)})
        Me.cmbgridInvoicingAddress.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridInvoicingAddress.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridInvoicingAddress.Properties.DropDownItemHeight = 50
        Me.cmbgridInvoicingAddress.Properties.DropDownRows = 6
        Me.cmbgridInvoicingAddress.Properties.NullText = ""
        Me.cmbgridInvoicingAddress.Properties.NullValuePrompt = "Select invoicing address for requisition order"
        Me.cmbgridInvoicingAddress.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridInvoicingAddress.Properties.ShowFooter = False
        Me.cmbgridInvoicingAddress.Properties.ShowLines = False
        Me.cmbgridInvoicingAddress.Properties.ValueMember = "ItemStamp"
        Me.cmbgridInvoicingAddress.Size = New System.Drawing.Size(364, 22)
        Me.cmbgridInvoicingAddress.TabIndex = 115
        Me.cmbgridInvoicingAddress.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl14
        '
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl14.Location = New System.Drawing.Point(80, 385)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl14.TabIndex = 114
        Me.LabelControl14.Text = "Agent:"
        '
        'cmbgridAgent
        '
        Me.cmbgridAgent.Location = New System.Drawing.Point(119, 381)
        Me.cmbgridAgent.Name = "cmbgridAgent"
        Me.cmbgridAgent.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridAgent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "Clear component manufacturer selection", Nothing, Nothing, True)})
        Me.cmbgridAgent.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridAgent.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridAgent.Properties.DropDownItemHeight = 50
        Me.cmbgridAgent.Properties.DropDownRows = 6
        Me.cmbgridAgent.Properties.NullText = ""
        Me.cmbgridAgent.Properties.NullValuePrompt = "Select agent for requisition order"
        Me.cmbgridAgent.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridAgent.Properties.ShowFooter = False
        Me.cmbgridAgent.Properties.ShowLines = False
        Me.cmbgridAgent.Properties.ValueMember = "ItemStamp"
        Me.cmbgridAgent.Size = New System.Drawing.Size(364, 22)
        Me.cmbgridAgent.TabIndex = 113
        Me.cmbgridAgent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl12
        '
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(20, 359)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl12.TabIndex = 112
        Me.LabelControl12.Text = "Delivery conditions:"
        '
        'txtDeliveryCondition
        '
        Me.txtDeliveryCondition.EditValue = ""
        Me.txtDeliveryCondition.Location = New System.Drawing.Point(119, 356)
        Me.txtDeliveryCondition.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDeliveryCondition.Name = "txtDeliveryCondition"
        Me.txtDeliveryCondition.Properties.MaxLength = 255
        Me.txtDeliveryCondition.Properties.NullText = "Delivery condition for requisition order"
        Me.txtDeliveryCondition.Size = New System.Drawing.Size(364, 20)
        Me.txtDeliveryCondition.TabIndex = 111
        Me.txtDeliveryCondition.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl11
        '
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl11.Location = New System.Drawing.Point(42, 333)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl11.TabIndex = 110
        Me.LabelControl11.Text = "Delivery place:"
        '
        'cmbgridDeliveryPlace
        '
        Me.cmbgridDeliveryPlace.Location = New System.Drawing.Point(119, 329)
        Me.cmbgridDeliveryPlace.Name = "cmbgridDeliveryPlace"
        Me.cmbgridDeliveryPlace.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridDeliveryPlace.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "Clear component manufacturer selection", Nothing, Nothing, True)})
        Me.cmbgridDeliveryPlace.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridDeliveryPlace.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridDeliveryPlace.Properties.DropDownItemHeight = 50
        Me.cmbgridDeliveryPlace.Properties.DropDownRows = 6
        Me.cmbgridDeliveryPlace.Properties.NullText = ""
        Me.cmbgridDeliveryPlace.Properties.NullValuePrompt = "Select delivery palce for requisition order"
        Me.cmbgridDeliveryPlace.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridDeliveryPlace.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbgridDeliveryPlace.Properties.ShowFooter = False
        Me.cmbgridDeliveryPlace.Properties.ShowLines = False
        Me.cmbgridDeliveryPlace.Properties.ValueMember = "ItemStamp"
        Me.cmbgridDeliveryPlace.Size = New System.Drawing.Size(364, 22)
        Me.cmbgridDeliveryPlace.TabIndex = 109
        Me.cmbgridDeliveryPlace.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl7.Location = New System.Drawing.Point(34, 305)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl7.TabIndex = 108
        Me.LabelControl7.Text = "Vendor/supplier:"
        '
        'cmbgridVendorSupplier
        '
        Me.cmbgridVendorSupplier.Location = New System.Drawing.Point(119, 301)
        Me.cmbgridVendorSupplier.Name = "cmbgridVendorSupplier"
        Me.cmbgridVendorSupplier.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridVendorSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "Clear component manufacturer selection", Nothing, Nothing, True)})
        Me.cmbgridVendorSupplier.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridVendorSupplier.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridVendorSupplier.Properties.DropDownItemHeight = 50
        Me.cmbgridVendorSupplier.Properties.DropDownRows = 6
        Me.cmbgridVendorSupplier.Properties.NullText = ""
        Me.cmbgridVendorSupplier.Properties.NullValuePrompt = "Select vendor/supplier for requisition order"
        Me.cmbgridVendorSupplier.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridVendorSupplier.Properties.ShowFooter = False
        Me.cmbgridVendorSupplier.Properties.ShowLines = False
        Me.cmbgridVendorSupplier.Properties.ValueMember = "ItemStamp"
        Me.cmbgridVendorSupplier.Size = New System.Drawing.Size(364, 22)
        Me.cmbgridVendorSupplier.TabIndex = 107
        Me.cmbgridVendorSupplier.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl13
        '
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl13.Location = New System.Drawing.Point(20, 279)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl13.TabIndex = 106
        Me.LabelControl13.Text = "Technical manager:"
        '
        'cmbTechnicalManager
        '
        Me.cmbTechnicalManager.EditValue = ""
        Me.cmbTechnicalManager.Location = New System.Drawing.Point(119, 276)
        Me.cmbTechnicalManager.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbTechnicalManager.Name = "cmbTechnicalManager"
        Me.cmbTechnicalManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTechnicalManager.Properties.DropDownRows = 10
        Me.cmbTechnicalManager.Properties.ImmediatePopup = True
        Me.cmbTechnicalManager.Properties.NullValuePrompt = "Select technical manager for requisition order"
        Me.cmbTechnicalManager.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbTechnicalManager.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbTechnicalManager.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbTechnicalManager.Properties.Sorted = True
        Me.cmbTechnicalManager.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTechnicalManager.Size = New System.Drawing.Size(364, 20)
        Me.cmbTechnicalManager.TabIndex = 105
        Me.cmbTechnicalManager.ToolTip = "Technical manager designed to send to"
        Me.cmbTechnicalManager.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl9
        '
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl9.Location = New System.Drawing.Point(10, 226)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl9.TabIndex = 102
        Me.LabelControl9.Text = "Technical description:"
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.chkIsDeliveryDate)
        Me.PanelControl6.Controls.Add(Me.cmbPriority)
        Me.PanelControl6.Controls.Add(Me.dtpDeliveryDate)
        Me.PanelControl6.Controls.Add(Me.LabelControl8)
        Me.PanelControl6.Controls.Add(Me.LabelControl5)
        Me.PanelControl6.Controls.Add(Me.dtplblReceiveDate)
        Me.PanelControl6.Controls.Add(Me.LabelControl4)
        Me.PanelControl6.Controls.Add(Me.dtplblSentDate)
        Me.PanelControl6.Controls.Add(Me.chkIsOrderDate)
        Me.PanelControl6.Controls.Add(Me.dtpOrderDate)
        Me.PanelControl6.Location = New System.Drawing.Point(511, 76)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(235, 140)
        Me.PanelControl6.TabIndex = 100
        '
        'chkIsDeliveryDate
        '
        Me.chkIsDeliveryDate.Location = New System.Drawing.Point(0, 78)
        Me.chkIsDeliveryDate.Margin = New System.Windows.Forms.Padding(2)
        Me.chkIsDeliveryDate.Name = "chkIsDeliveryDate"
        Me.chkIsDeliveryDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsDeliveryDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsDeliveryDate.Properties.Caption = "Date delivery:"
        Me.chkIsDeliveryDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsDeliveryDate.Size = New System.Drawing.Size(96, 19)
        Me.chkIsDeliveryDate.TabIndex = 120
        '
        'cmbPriority
        '
        Me.cmbPriority.Location = New System.Drawing.Point(98, 113)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPriority.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbPriority.Properties.Sorted = True
        Me.cmbPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPriority.Size = New System.Drawing.Size(117, 20)
        Me.cmbPriority.TabIndex = 88
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.EditValue = Nothing
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(97, 77)
        Me.dtpDeliveryDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDeliveryDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(117, 20)
        Me.dtpDeliveryDate.TabIndex = 119
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl8.Location = New System.Drawing.Point(55, 116)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl8.TabIndex = 87
        Me.LabelControl8.Text = "Priority:"
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl5.Location = New System.Drawing.Point(21, 56)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl5.TabIndex = 86
        Me.LabelControl5.Text = "Date received:"
        '
        'dtplblReceiveDate
        '
        Me.dtplblReceiveDate.EditValue = Nothing
        Me.dtplblReceiveDate.Location = New System.Drawing.Point(97, 52)
        Me.dtplblReceiveDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtplblReceiveDate.Name = "dtplblReceiveDate"
        Me.dtplblReceiveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtplblReceiveDate.Properties.ReadOnly = True
        Me.dtplblReceiveDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblReceiveDate.Size = New System.Drawing.Size(117, 20)
        Me.dtplblReceiveDate.TabIndex = 85
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl4.Location = New System.Drawing.Point(41, 31)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl4.TabIndex = 84
        Me.LabelControl4.Text = "Date sent:"
        '
        'dtplblSentDate
        '
        Me.dtplblSentDate.EditValue = Nothing
        Me.dtplblSentDate.Location = New System.Drawing.Point(97, 28)
        Me.dtplblSentDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtplblSentDate.Name = "dtplblSentDate"
        Me.dtplblSentDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtplblSentDate.Properties.ReadOnly = True
        Me.dtplblSentDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblSentDate.Size = New System.Drawing.Size(117, 20)
        Me.dtplblSentDate.TabIndex = 83
        '
        'chkIsOrderDate
        '
        Me.chkIsOrderDate.Location = New System.Drawing.Point(12, 5)
        Me.chkIsOrderDate.Margin = New System.Windows.Forms.Padding(2)
        Me.chkIsOrderDate.Name = "chkIsOrderDate"
        Me.chkIsOrderDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsOrderDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderDate.Properties.Caption = "Date order:"
        Me.chkIsOrderDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsOrderDate.Size = New System.Drawing.Size(85, 19)
        Me.chkIsOrderDate.TabIndex = 82
        '
        'dtpOrderDate
        '
        Me.dtpOrderDate.EditValue = Nothing
        Me.dtpOrderDate.Location = New System.Drawing.Point(97, 4)
        Me.dtpOrderDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpOrderDate.Name = "dtpOrderDate"
        Me.dtpOrderDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpOrderDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpOrderDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpOrderDate.Size = New System.Drawing.Size(117, 20)
        Me.dtpOrderDate.TabIndex = 81
        Me.dtpOrderDate.ToolTip = "Date when order is valid"
        Me.dtpOrderDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.LabelControl1)
        Me.PanelControl5.Controls.Add(Me.txtlblOrderedBy)
        Me.PanelControl5.Controls.Add(Me.LabelControl10)
        Me.PanelControl5.Controls.Add(Me.LabelControl3)
        Me.PanelControl5.Controls.Add(Me.memtxtRemarks)
        Me.PanelControl5.Controls.Add(Me.dtplblIssueDate)
        Me.PanelControl5.Controls.Add(Me.LabelControl16)
        Me.PanelControl5.Controls.Add(Me.txtlblIssuedBy)
        Me.PanelControl5.Controls.Add(Me.cmbGeneralDepartment)
        Me.PanelControl5.Controls.Add(Me.LabelControl2)
        Me.PanelControl5.Location = New System.Drawing.Point(8, 76)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(497, 140)
        Me.PanelControl5.TabIndex = 99
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(47, 56)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl1.TabIndex = 43
        Me.LabelControl1.Text = "Ordered by:"
        '
        'txtlblOrderedBy
        '
        Me.txtlblOrderedBy.EditValue = ""
        Me.txtlblOrderedBy.Location = New System.Drawing.Point(111, 53)
        Me.txtlblOrderedBy.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblOrderedBy.Name = "txtlblOrderedBy"
        Me.txtlblOrderedBy.Properties.NullText = "Component number, title"
        Me.txtlblOrderedBy.Properties.ReadOnly = True
        Me.txtlblOrderedBy.Size = New System.Drawing.Size(364, 20)
        Me.txtlblOrderedBy.TabIndex = 42
        Me.txtlblOrderedBy.ToolTip = "Requisition order ordered by technical manager"
        Me.txtlblOrderedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl10
        '
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl10.Location = New System.Drawing.Point(302, 8)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl10.TabIndex = 80
        Me.LabelControl10.Text = "Date issue:"
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.Location = New System.Drawing.Point(55, 31)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl3.TabIndex = 41
        Me.LabelControl3.Text = "Issued by:"
        '
        'memtxtRemarks
        '
        Me.memtxtRemarks.EditValue = ""
        Me.memtxtRemarks.Location = New System.Drawing.Point(111, 77)
        Me.memtxtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.memtxtRemarks.Name = "memtxtRemarks"
        Me.memtxtRemarks.Properties.MaxLength = 30000
        Me.memtxtRemarks.Properties.NullValuePrompt = "Requisition order remarks"
        Me.memtxtRemarks.Properties.NullValuePromptShowForEmptyValue = True
        Me.memtxtRemarks.Size = New System.Drawing.Size(364, 56)
        Me.memtxtRemarks.TabIndex = 118
        '
        'dtplblIssueDate
        '
        Me.dtplblIssueDate.EditValue = Nothing
        Me.dtplblIssueDate.Location = New System.Drawing.Point(362, 5)
        Me.dtplblIssueDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtplblIssueDate.Name = "dtplblIssueDate"
        Me.dtplblIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtplblIssueDate.Properties.ReadOnly = True
        Me.dtplblIssueDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblIssueDate.Size = New System.Drawing.Size(113, 20)
        Me.dtplblIssueDate.TabIndex = 79
        '
        'LabelControl16
        '
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl16.Location = New System.Drawing.Point(61, 79)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl16.TabIndex = 117
        Me.LabelControl16.Text = "Remarks:"
        '
        'txtlblIssuedBy
        '
        Me.txtlblIssuedBy.EditValue = ""
        Me.txtlblIssuedBy.Location = New System.Drawing.Point(111, 29)
        Me.txtlblIssuedBy.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblIssuedBy.Name = "txtlblIssuedBy"
        Me.txtlblIssuedBy.Properties.NullText = "Component number, title"
        Me.txtlblIssuedBy.Properties.ReadOnly = True
        Me.txtlblIssuedBy.Size = New System.Drawing.Size(364, 20)
        Me.txtlblIssuedBy.TabIndex = 40
        Me.txtlblIssuedBy.ToolTip = "Requisition order issued by user"
        Me.txtlblIssuedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbGeneralDepartment
        '
        Me.cmbGeneralDepartment.Location = New System.Drawing.Point(111, 4)
        Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
        Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGeneralDepartment.Properties.Sorted = True
        Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGeneralDepartment.Size = New System.Drawing.Size(185, 20)
        Me.cmbGeneralDepartment.TabIndex = 13
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.Location = New System.Drawing.Point(6, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "General department:"
        '
        'LabelControl17
        '
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl17.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl17.TabIndex = 98
        Me.LabelControl17.Text = "Component:"
        '
        'tabBaseItems
        '
        Me.tabBaseItems.Appearance.PageClient.BackColor = System.Drawing.SystemColors.Control
        Me.tabBaseItems.Appearance.PageClient.Options.UseBackColor = True
        Me.tabBaseItems.Controls.Add(Me.PanelControl1)
        Me.tabBaseItems.Name = "tabBaseItems"
        Me.tabBaseItems.Size = New System.Drawing.Size(752, 440)
        Me.tabBaseItems.Text = "Items"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.gridRequisitionOrderItems)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(752, 440)
        Me.PanelControl1.TabIndex = 104
        '
        'gridRequisitionOrderItems
        '
        Me.gridRequisitionOrderItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridRequisitionOrderItems.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridRequisitionOrderItems.Location = New System.Drawing.Point(3, 3)
        Me.gridRequisitionOrderItems.MainView = Me.gviewMainViewRequisitionOrderItems
        Me.gridRequisitionOrderItems.Name = "gridRequisitionOrderItems"
        Me.gridRequisitionOrderItems.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit2})
        Me.gridRequisitionOrderItems.Size = New System.Drawing.Size(746, 434)
        Me.gridRequisitionOrderItems.TabIndex = 2
        Me.gridRequisitionOrderItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewRequisitionOrderItems})
        '
        'gviewMainViewRequisitionOrderItems
        '
        Me.gviewMainViewRequisitionOrderItems.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gviewMainViewRequisitionOrderItems.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.gviewMainViewRequisitionOrderItems.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mycolStatus, Me.mycolSplit, Me.colItemStamp, Me.colIsDeleted, Me.colIsNew, Me.colIsSplited, Me.colIsCanceled, Me.colCount, Me.colComponentNumber, Me.colCodeNumber, Me.colComponentTitle, Me.colRemarks, Me.colUnitTitle, Me.colQuantityOrdered, Me.colQuantityReceived, Me.mycolDateReceive, Me.colRequisitionOrderNumber, Me.colCatalogNumber, Me.colOwnerNumber, Me.colQuantityExpected, Me.colUnitPrice, Me.colOrderItemValue, Me.colSplitFrom, Me.colSplitTo, Me.colDateReceiving, Me.colOrderItemStatus, Me.colConnectionString})
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsNew
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = True
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colOrderItemStatus
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Canceled"
        Me.gviewMainViewRequisitionOrderItems.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.gviewMainViewRequisitionOrderItems.GridControl = Me.gridRequisitionOrderItems
        Me.gviewMainViewRequisitionOrderItems.Images = Me.imlIML
        Me.gviewMainViewRequisitionOrderItems.Name = "gviewMainViewRequisitionOrderItems"
        Me.gviewMainViewRequisitionOrderItems.OptionsBehavior.Editable = False
        Me.gviewMainViewRequisitionOrderItems.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowFilterEditor = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowFilterIncrementalSearch = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowMRUFilterList = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        Me.gviewMainViewRequisitionOrderItems.OptionsFind.AllowFindPanel = False
        Me.gviewMainViewRequisitionOrderItems.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewRequisitionOrderItems.OptionsPrint.PrintDetails = True
        Me.gviewMainViewRequisitionOrderItems.OptionsPrint.PrintPreview = True
        Me.gviewMainViewRequisitionOrderItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewRequisitionOrderItems.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainViewRequisitionOrderItems.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewRequisitionOrderItems.OptionsView.RowAutoHeight = True
        Me.gviewMainViewRequisitionOrderItems.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewRequisitionOrderItems.OptionsView.ShowIndicator = False
        '
        'mycolStatus
        '
        Me.mycolStatus.Caption = " "
        Me.mycolStatus.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolStatus.FieldName = "mycolStatus"
        Me.mycolStatus.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolStatus.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.mycolStatus.ImageIndex = 5
        Me.mycolStatus.MaxWidth = 30
        Me.mycolStatus.MinWidth = 30
        Me.mycolStatus.Name = "mycolStatus"
        Me.mycolStatus.OptionsColumn.AllowEdit = False
        Me.mycolStatus.OptionsColumn.AllowFocus = False
        Me.mycolStatus.OptionsColumn.AllowMove = False
        Me.mycolStatus.OptionsColumn.AllowSize = False
        Me.mycolStatus.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolStatus.OptionsColumn.ReadOnly = True
        Me.mycolStatus.OptionsFilter.AllowAutoFilter = False
        Me.mycolStatus.OptionsFilter.AllowFilter = False
        Me.mycolStatus.ToolTip = "Completion status"
        Me.mycolStatus.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolStatus.Visible = True
        Me.mycolStatus.VisibleIndex = 0
        Me.mycolStatus.Width = 30
        '
        'RepositoryItemPictureEdit2
        '
        Me.RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        '
        'mycolSplit
        '
        Me.mycolSplit.Caption = " "
        Me.mycolSplit.ColumnEdit = Me.RepositoryItemPictureEdit2
        Me.mycolSplit.FieldName = "mycolSplit"
        Me.mycolSplit.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.mycolSplit.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.mycolSplit.ImageIndex = 11
        Me.mycolSplit.MaxWidth = 30
        Me.mycolSplit.MinWidth = 30
        Me.mycolSplit.Name = "mycolSplit"
        Me.mycolSplit.OptionsColumn.AllowEdit = False
        Me.mycolSplit.OptionsColumn.AllowFocus = False
        Me.mycolSplit.OptionsColumn.AllowMove = False
        Me.mycolSplit.OptionsColumn.AllowSize = False
        Me.mycolSplit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolSplit.OptionsColumn.ReadOnly = True
        Me.mycolSplit.OptionsFilter.AllowAutoFilter = False
        Me.mycolSplit.OptionsFilter.AllowFilter = False
        Me.mycolSplit.ToolTip = "Split status"
        Me.mycolSplit.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolSplit.Visible = True
        Me.mycolSplit.VisibleIndex = 1
        Me.mycolSplit.Width = 30
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.Name = "colItemStamp"
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.Name = "colIsDeleted"
        '
        'colIsNew
        '
        Me.colIsNew.FieldName = "IsNew"
        Me.colIsNew.Name = "colIsNew"
        '
        'colIsSplited
        '
        Me.colIsSplited.FieldName = "IsSplited"
        Me.colIsSplited.Name = "colIsSplited"
        '
        'colIsCanceled
        '
        Me.colIsCanceled.FieldName = "IsCanceled"
        Me.colIsCanceled.Name = "colIsCanceled"
        '
        'colCount
        '
        Me.colCount.AppearanceCell.Options.UseTextOptions = True
        Me.colCount.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCount.AppearanceHeader.Options.UseTextOptions = True
        Me.colCount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCount.Caption = "Item"
        Me.colCount.FieldName = "Count"
        Me.colCount.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colCount.MaxWidth = 40
        Me.colCount.MinWidth = 40
        Me.colCount.Name = "colCount"
        Me.colCount.OptionsColumn.AllowEdit = False
        Me.colCount.OptionsColumn.AllowFocus = False
        Me.colCount.OptionsColumn.AllowMove = False
        Me.colCount.OptionsColumn.AllowSize = False
        Me.colCount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCount.OptionsColumn.ReadOnly = True
        Me.colCount.OptionsFilter.AllowAutoFilter = False
        Me.colCount.OptionsFilter.AllowFilter = False
        Me.colCount.Visible = True
        Me.colCount.VisibleIndex = 2
        Me.colCount.Width = 40
        '
        'colComponentNumber
        '
        Me.colComponentNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colComponentNumber.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComponentNumber.Caption = "Part no."
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentNumber.MaxWidth = 90
        Me.colComponentNumber.MinWidth = 90
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowSize = False
        Me.colComponentNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.OptionsFilter.AllowAutoFilter = False
        Me.colComponentNumber.OptionsFilter.AllowFilter = False
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 3
        Me.colComponentNumber.Width = 90
        '
        'colCodeNumber
        '
        Me.colCodeNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colCodeNumber.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCodeNumber.Caption = "Ref. no."
        Me.colCodeNumber.FieldName = "CodeNumber"
        Me.colCodeNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colCodeNumber.MaxWidth = 80
        Me.colCodeNumber.MinWidth = 80
        Me.colCodeNumber.Name = "colCodeNumber"
        Me.colCodeNumber.OptionsColumn.AllowEdit = False
        Me.colCodeNumber.OptionsColumn.AllowFocus = False
        Me.colCodeNumber.OptionsColumn.AllowMove = False
        Me.colCodeNumber.OptionsColumn.AllowSize = False
        Me.colCodeNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodeNumber.OptionsColumn.ReadOnly = True
        Me.colCodeNumber.OptionsFilter.AllowAutoFilter = False
        Me.colCodeNumber.OptionsFilter.AllowFilter = False
        Me.colCodeNumber.Visible = True
        Me.colCodeNumber.VisibleIndex = 4
        Me.colCodeNumber.Width = 80
        '
        'colComponentTitle
        '
        Me.colComponentTitle.FieldName = "ComponentTitle"
        Me.colComponentTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colComponentTitle.MaxWidth = 300
        Me.colComponentTitle.MinWidth = 180
        Me.colComponentTitle.Name = "colComponentTitle"
        Me.colComponentTitle.OptionsColumn.AllowEdit = False
        Me.colComponentTitle.OptionsColumn.AllowFocus = False
        Me.colComponentTitle.OptionsColumn.AllowMove = False
        Me.colComponentTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colComponentTitle.OptionsColumn.ReadOnly = True
        Me.colComponentTitle.OptionsFilter.AllowAutoFilter = False
        Me.colComponentTitle.OptionsFilter.AllowFilter = False
        Me.colComponentTitle.Visible = True
        Me.colComponentTitle.VisibleIndex = 5
        Me.colComponentTitle.Width = 234
        '
        'colRemarks
        '
        Me.colRemarks.Caption = "Remarks"
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MaxWidth = 400
        Me.colRemarks.MinWidth = 200
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.OptionsFilter.AllowAutoFilter = False
        Me.colRemarks.OptionsFilter.AllowFilter = False
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 10
        Me.colRemarks.Width = 200
        '
        'colUnitTitle
        '
        Me.colUnitTitle.Caption = "Unit"
        Me.colUnitTitle.FieldName = "UnitTitle"
        Me.colUnitTitle.MaxWidth = 60
        Me.colUnitTitle.MinWidth = 60
        Me.colUnitTitle.Name = "colUnitTitle"
        Me.colUnitTitle.OptionsColumn.AllowEdit = False
        Me.colUnitTitle.OptionsColumn.AllowFocus = False
        Me.colUnitTitle.OptionsColumn.AllowMove = False
        Me.colUnitTitle.OptionsColumn.AllowSize = False
        Me.colUnitTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnitTitle.OptionsColumn.ReadOnly = True
        Me.colUnitTitle.OptionsFilter.AllowAutoFilter = False
        Me.colUnitTitle.OptionsFilter.AllowFilter = False
        Me.colUnitTitle.Visible = True
        Me.colUnitTitle.VisibleIndex = 6
        Me.colUnitTitle.Width = 60
        '
        'colQuantityOrdered
        '
        Me.colQuantityOrdered.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantityOrdered.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityOrdered.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantityOrdered.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityOrdered.Caption = "Required"
        Me.colQuantityOrdered.FieldName = "QuantityOrdered"
        Me.colQuantityOrdered.MaxWidth = 60
        Me.colQuantityOrdered.MinWidth = 60
        Me.colQuantityOrdered.Name = "colQuantityOrdered"
        Me.colQuantityOrdered.OptionsColumn.AllowEdit = False
        Me.colQuantityOrdered.OptionsColumn.AllowFocus = False
        Me.colQuantityOrdered.OptionsColumn.AllowMove = False
        Me.colQuantityOrdered.OptionsColumn.AllowSize = False
        Me.colQuantityOrdered.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityOrdered.OptionsColumn.ReadOnly = True
        Me.colQuantityOrdered.OptionsFilter.AllowAutoFilter = False
        Me.colQuantityOrdered.OptionsFilter.AllowFilter = False
        Me.colQuantityOrdered.Visible = True
        Me.colQuantityOrdered.VisibleIndex = 7
        Me.colQuantityOrdered.Width = 60
        '
        'colQuantityReceived
        '
        Me.colQuantityReceived.AppearanceCell.Options.UseTextOptions = True
        Me.colQuantityReceived.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityReceived.AppearanceHeader.Options.UseTextOptions = True
        Me.colQuantityReceived.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colQuantityReceived.Caption = "Received"
        Me.colQuantityReceived.FieldName = "QuantityReceived"
        Me.colQuantityReceived.MaxWidth = 60
        Me.colQuantityReceived.MinWidth = 60
        Me.colQuantityReceived.Name = "colQuantityReceived"
        Me.colQuantityReceived.OptionsColumn.AllowEdit = False
        Me.colQuantityReceived.OptionsColumn.AllowFocus = False
        Me.colQuantityReceived.OptionsColumn.AllowMove = False
        Me.colQuantityReceived.OptionsColumn.AllowSize = False
        Me.colQuantityReceived.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQuantityReceived.OptionsColumn.ReadOnly = True
        Me.colQuantityReceived.OptionsFilter.AllowAutoFilter = False
        Me.colQuantityReceived.OptionsFilter.AllowFilter = False
        Me.colQuantityReceived.Visible = True
        Me.colQuantityReceived.VisibleIndex = 8
        Me.colQuantityReceived.Width = 60
        '
        'mycolDateReceive
        '
        Me.mycolDateReceive.Caption = "Receive date"
        Me.mycolDateReceive.FieldName = "mycolDateReceive"
        Me.mycolDateReceive.MaxWidth = 80
        Me.mycolDateReceive.MinWidth = 80
        Me.mycolDateReceive.Name = "mycolDateReceive"
        Me.mycolDateReceive.OptionsColumn.AllowEdit = False
        Me.mycolDateReceive.OptionsColumn.AllowFocus = False
        Me.mycolDateReceive.OptionsColumn.AllowMove = False
        Me.mycolDateReceive.OptionsColumn.AllowSize = False
        Me.mycolDateReceive.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolDateReceive.OptionsColumn.ReadOnly = True
        Me.mycolDateReceive.OptionsFilter.AllowAutoFilter = False
        Me.mycolDateReceive.OptionsFilter.AllowFilter = False
        Me.mycolDateReceive.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.mycolDateReceive.Visible = True
        Me.mycolDateReceive.VisibleIndex = 9
        Me.mycolDateReceive.Width = 80
        '
        'colRequisitionOrderNumber
        '
        Me.colRequisitionOrderNumber.FieldName = "RequisitionOrderNumber"
        Me.colRequisitionOrderNumber.Name = "colRequisitionOrderNumber"
        '
        'colCatalogNumber
        '
        Me.colCatalogNumber.FieldName = "CatalogNumber"
        Me.colCatalogNumber.Name = "colCatalogNumber"
        '
        'colOwnerNumber
        '
        Me.colOwnerNumber.FieldName = "OwnerNumber"
        Me.colOwnerNumber.Name = "colOwnerNumber"
        '
        'colQuantityExpected
        '
        Me.colQuantityExpected.FieldName = "QuantityExpected"
        Me.colQuantityExpected.Name = "colQuantityExpected"
        Me.colQuantityExpected.Width = 40
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FieldName = "UnitPrice"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.Width = 40
        '
        'colOrderItemValue
        '
        Me.colOrderItemValue.FieldName = "OrderItemValue"
        Me.colOrderItemValue.Name = "colOrderItemValue"
        Me.colOrderItemValue.Width = 40
        '
        'colSplitFrom
        '
        Me.colSplitFrom.FieldName = "SplitFrom"
        Me.colSplitFrom.Name = "colSplitFrom"
        Me.colSplitFrom.Width = 40
        '
        'colSplitTo
        '
        Me.colSplitTo.FieldName = "SplitTo"
        Me.colSplitTo.Name = "colSplitTo"
        Me.colSplitTo.Width = 40
        '
        'colDateReceiving
        '
        Me.colDateReceiving.FieldName = "DateReceiving"
        Me.colDateReceiving.Name = "colDateReceiving"
        Me.colDateReceiving.Width = 34
        '
        'colOrderItemStatus
        '
        Me.colOrderItemStatus.FieldName = "OrderItemStatus"
        Me.colOrderItemStatus.Name = "colOrderItemStatus"
        Me.colOrderItemStatus.Width = 20
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 31
        '
        'popRO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 465)
        Me.Controls.Add(Me.tabBase)
        Me.Name = "popRO"
        Me.Opacity = 0.9R
        Me.Text = "popRO"
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBase.ResumeLayout(False)
        Me.tabBaseHeader.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridInvoicingAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeliveryCondition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridVendorSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.chkIsDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblReceiveDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblReceiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblSentDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblSentDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsOrderDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOrderDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpOrderDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.txtlblOrderedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblIssueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBaseItems.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gridRequisitionOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewRequisitionOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
