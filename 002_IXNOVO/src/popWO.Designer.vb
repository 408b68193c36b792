Partial Class popWO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(popWO))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.provErrEntry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lstComponentsTree = New DevExpress.XtraEditors.ListBoxControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.chkCompleteOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCancelOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbgridComponentTechnicalDesription = New DevExpress.XtraEditors.LookUpEdit()
        Me.cbtNotes = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtDrawings = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtRemarks = New DevExpress.XtraEditors.SimpleButton()
        Me.chkEncloseComponentTechnicalDescription = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridComponentManufacturer = New DevExpress.XtraEditors.LookUpEdit()
        Me.progAlreadyCompleted = New DevExpress.XtraEditors.ProgressBarControl()
        Me.txtlblOrderStatus = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblRescheduling = New DevExpress.XtraEditors.TextEdit()
        Me.dtpDueDateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtpDueDateBegin = New DevExpress.XtraEditors.DateEdit()
        Me.dtplblIssueDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbPriority = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbgridContractorDetails = New DevExpress.XtraEditors.LookUpEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbchkRequisitionOrders = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbgridLocation = New DevExpress.XtraEditors.LookUpEdit()
        Me.cbtReason = New DevExpress.XtraEditors.SimpleButton()
        Me.memtxtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.chkRequisitionOrdersEnclosed = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbWorkType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbContractorType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbTechnicalManager = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtlblIssuedBy = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbGeneralDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCompanyDepartment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWorkOrderGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtWorkOrderTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblWorkOrderNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cmbWorkOrderSource = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCompleteOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCancelOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseComponentTechnicalDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progAlreadyCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblOrderStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblRescheduling.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDateEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDateBegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDueDateBegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblIssueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridContractorDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbchkRequisitionOrders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequisitionOrdersEnclosed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbContractorType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkOrderGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkOrderTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblWorkOrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkOrderSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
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
        Me.imlIML.InsertImage(My.Resources.Resources.WOSingle_32, "WOSingle_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "WOSingle_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.ReportPreiodic_32, "ReportPreiodic_32", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "ReportPreiodic_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Cross_32, "Cross_32", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Cross_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.Send_16, "Send_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "Send_16")
        Me.imlIML.InsertImage(My.Resources.Resources.WOReport_16, "WOReport_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "WOReport_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogComponents_16, "LogComponents_16", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "LogComponents_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 11)
        Me.imlIML.Images.SetKeyName(11, "LogReports_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogRequisitionOrders_16, "LogRequisitionOrders_16", GetType(My.Resources.Resources), 12)
        Me.imlIML.Images.SetKeyName(12, "LogRequisitionOrders_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 13)
        Me.imlIML.Images.SetKeyName(13, "LogTransactions_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogWorkOrders_16, "LogWorkOrders_16", GetType(My.Resources.Resources), 14)
        Me.imlIML.Images.SetKeyName(14, "LogWorkOrders_16")
        '
        'lstComponentsTree
        '
        Me.lstComponentsTree.Location = New System.Drawing.Point(74, 29)
        Me.lstComponentsTree.Name = "lstComponentsTree"
        Me.lstComponentsTree.Size = New System.Drawing.Size(654, 66)
        Me.lstComponentsTree.TabIndex = 148
        Me.lstComponentsTree.ToolTip = "Select component to find it in component manager"
        '
        'LabelControl22
        '
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl22.Location = New System.Drawing.Point(182, 103)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl22.TabIndex = 147
        Me.LabelControl22.Text = "Group:"
        '
        'LabelControl21
        '
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl21.Location = New System.Drawing.Point(192, 7)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl21.TabIndex = 146
        Me.LabelControl21.Text = "Title:"
        '
        'LabelControl20
        '
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl20.Location = New System.Drawing.Point(27, 7)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl20.TabIndex = 145
        Me.LabelControl20.Text = "Number:"
        '
        'LabelControl19
        '
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl19.Location = New System.Drawing.Point(9, 31)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl19.TabIndex = 144
        Me.LabelControl19.Text = "Component:"
        '
        'LabelControl18
        '
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl18.Location = New System.Drawing.Point(7, 103)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl18.TabIndex = 143
        Me.LabelControl18.Text = "Source jobs:"
        '
        'chkCompleteOrder
        '
        Me.chkCompleteOrder.Location = New System.Drawing.Point(643, 344)
        Me.chkCompleteOrder.Margin = New System.Windows.Forms.Padding(2)
        Me.chkCompleteOrder.Name = "chkCompleteOrder"
        Me.chkCompleteOrder.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCompleteOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkCompleteOrder.Properties.Caption = "Complete order"
        Me.chkCompleteOrder.Size = New System.Drawing.Size(102, 19)
        Me.chkCompleteOrder.TabIndex = 117
        Me.chkCompleteOrder.ToolTip = "Mark work order as completed and filed"
        Me.chkCompleteOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkCancelOrder
        '
        Me.chkCancelOrder.Location = New System.Drawing.Point(643, 320)
        Me.chkCancelOrder.Margin = New System.Windows.Forms.Padding(2)
        Me.chkCancelOrder.Name = "chkCancelOrder"
        Me.chkCancelOrder.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCancelOrder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkCancelOrder.Properties.Caption = "Cancel order"
        Me.chkCancelOrder.Size = New System.Drawing.Size(102, 19)
        Me.chkCancelOrder.TabIndex = 116
        Me.chkCancelOrder.ToolTip = "Mark work order as canceled"
        Me.chkCancelOrder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbgridComponentTechnicalDesription
        '
        Me.cmbgridComponentTechnicalDesription.Location = New System.Drawing.Point(490, 156)
        Me.cmbgridComponentTechnicalDesription.Name = "cmbgridComponentTechnicalDesription"
        Me.cmbgridComponentTechnicalDesription.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridComponentTechnicalDesription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "Clear technical description selection", Nothing, Nothing, True)})
        Me.cmbgridComponentTechnicalDesription.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsLocked", "Is Locked", 55, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsPart", "Is Part", 42, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsRunHours", "Is Run Hours", 72, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsExpiryDate", "Is Expiry Date", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsCriticalEquipment", "Is Critical Equipment", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsUsed", "Is Used", 46, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsReportRequired", "Is Report Required", 101, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsSpareComponent", "Is Spare Component", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumber", "Number", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberOwner", "Component Number Owner", 140, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentNumberDefault", "Component Number Default", 143, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleUni", "Title", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentTitleEng", "Component Title Eng", 109, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DeviceTitle", "Device Title", 65, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Remarks", "Remarks", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OwnerCodeNumber", "Owner Code Number", 110, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CodeNumber", "Code Number", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RunHours", "Run Hours", 60, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Notes", "Notes", 38, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitItemStamp", "Unit Item Stamp", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationItemStamp", "Location Item Stamp", 108, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MinInStock", "Min In Stock", 68, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaxInStock", "Max In Stock", 72, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("InStock", "In Stock", 49, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ExpiryDate", "Expiry Date", 66, DevExpress.Utils.FormatType.DateTime, "yyyy-MM-dd", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogNumber", "Catalog Number", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPrice", "Catalog Price", 73, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CatalogPartDetails", "Catalog Part Details", 105, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("RequiredToStock", "Required To Stock", 97, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderedToStock", "Ordered To Stock", 94, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ManufacturerItemStamp", "Manufacturer Item Stamp", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingItemStamp", "Drawing Item Stamp", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Replaced", "Replaced", 54, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ComponentType", "Component Type", 92, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VesselsConnectionString", "Vessels Connection String", 133, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridComponentTechnicalDesription.Properties.DisplayMember = "ComponentTitleUni"
        Me.cmbgridComponentTechnicalDesription.Properties.DropDownItemHeight = 50
        Me.cmbgridComponentTechnicalDesription.Properties.DropDownRows = 6
        Me.cmbgridComponentTechnicalDesription.Properties.NullText = ""
        Me.cmbgridComponentTechnicalDesription.Properties.NullValuePrompt = "Technical description from component"
        Me.cmbgridComponentTechnicalDesription.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridComponentTechnicalDesription.Properties.ShowFooter = False
        Me.cmbgridComponentTechnicalDesription.Properties.ShowLines = False
        Me.cmbgridComponentTechnicalDesription.Properties.ValueMember = "ItemStamp"
        Me.cmbgridComponentTechnicalDesription.Size = New System.Drawing.Size(238, 22)
        Me.cmbgridComponentTechnicalDesription.TabIndex = 107
        Me.cmbgridComponentTechnicalDesription.ToolTip = "Component technical desription enclosed"
        Me.cmbgridComponentTechnicalDesription.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtNotes
        '
        Me.cbtNotes.Appearance.Options.UseTextOptions = True
        Me.cbtNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtNotes.ImageIndex = 5
        Me.cbtNotes.Location = New System.Drawing.Point(462, 399)
        Me.cbtNotes.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtNotes.Name = "cbtNotes"
        Me.cbtNotes.Size = New System.Drawing.Size(136, 23)
        Me.cbtNotes.TabIndex = 121
        Me.cbtNotes.Text = "Work order notes"
        Me.cbtNotes.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl17
        '
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl17.Location = New System.Drawing.Point(477, 347)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl17.TabIndex = 142
        Me.LabelControl17.Text = "Already completed:"
        '
        'LabelControl16
        '
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl16.Location = New System.Drawing.Point(505, 322)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl16.TabIndex = 141
        Me.LabelControl16.Text = "Order status:"
        '
        'LabelControl15
        '
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl15.Location = New System.Drawing.Point(469, 297)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl15.TabIndex = 140
        Me.LabelControl15.Text = "Rescheduling [days]:"
        '
        'LabelControl14
        '
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl14.Location = New System.Drawing.Point(65, 264)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl14.TabIndex = 139
        Me.LabelControl14.Text = "Contractor:"
        '
        'LabelControl13
        '
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl13.Location = New System.Drawing.Point(28, 240)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(93, 13)
        Me.LabelControl13.TabIndex = 138
        Me.LabelControl13.Text = "Technical manager:"
        '
        'LabelControl12
        '
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(540, 271)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl12.TabIndex = 137
        Me.LabelControl12.Text = "Due date end:"
        '
        'LabelControl11
        '
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl11.Location = New System.Drawing.Point(532, 246)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl11.TabIndex = 136
        Me.LabelControl11.Text = "Due date begin:"
        '
        'LabelControl10
        '
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl10.Location = New System.Drawing.Point(555, 215)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl10.TabIndex = 135
        Me.LabelControl10.Text = "Date issue:"
        '
        'cbtDrawings
        '
        Me.cbtDrawings.Appearance.Options.UseTextOptions = True
        Me.cbtDrawings.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtDrawings.ImageIndex = 5
        Me.cbtDrawings.Location = New System.Drawing.Point(462, 426)
        Me.cbtDrawings.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtDrawings.Name = "cbtDrawings"
        Me.cbtDrawings.Size = New System.Drawing.Size(136, 23)
        Me.cbtDrawings.TabIndex = 122
        Me.cbtDrawings.Text = "Enclosed drawings"
        Me.cbtDrawings.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtRemarks
        '
        Me.cbtRemarks.Appearance.Options.UseTextOptions = True
        Me.cbtRemarks.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtRemarks.ImageIndex = 5
        Me.cbtRemarks.Location = New System.Drawing.Point(462, 372)
        Me.cbtRemarks.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtRemarks.Name = "cbtRemarks"
        Me.cbtRemarks.Size = New System.Drawing.Size(136, 23)
        Me.cbtRemarks.TabIndex = 120
        Me.cbtRemarks.Text = "Work order remarks"
        Me.cbtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkEncloseComponentTechnicalDescription
        '
        Me.chkEncloseComponentTechnicalDescription.Location = New System.Drawing.Point(299, 157)
        Me.chkEncloseComponentTechnicalDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.chkEncloseComponentTechnicalDescription.Name = "chkEncloseComponentTechnicalDescription"
        Me.chkEncloseComponentTechnicalDescription.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEncloseComponentTechnicalDescription.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseComponentTechnicalDescription.Properties.Caption = "Enclose technical description"
        Me.chkEncloseComponentTechnicalDescription.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkEncloseComponentTechnicalDescription.Size = New System.Drawing.Size(180, 19)
        Me.chkEncloseComponentTechnicalDescription.TabIndex = 108
        '
        'LabelControl9
        '
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl9.Location = New System.Drawing.Point(352, 133)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl9.TabIndex = 134
        Me.LabelControl9.Text = "Component manufacturer:"
        '
        'cmbgridComponentManufacturer
        '
        Me.cmbgridComponentManufacturer.Location = New System.Drawing.Point(490, 129)
        Me.cmbgridComponentManufacturer.Name = "cmbgridComponentManufacturer"
        Me.cmbgridComponentManufacturer.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridComponentManufacturer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "Clear component manufacturer selection", Nothing, Nothing, True)})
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
        Me.cmbgridComponentManufacturer.Size = New System.Drawing.Size(238, 22)
        Me.cmbgridComponentManufacturer.TabIndex = 106
        Me.cmbgridComponentManufacturer.ToolTip = "Component manufacturer details"
        Me.cmbgridComponentManufacturer.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'progAlreadyCompleted
        '
        Me.progAlreadyCompleted.EditValue = "50"
        Me.progAlreadyCompleted.Location = New System.Drawing.Point(575, 344)
        Me.progAlreadyCompleted.Margin = New System.Windows.Forms.Padding(2)
        Me.progAlreadyCompleted.Name = "progAlreadyCompleted"
        Me.progAlreadyCompleted.Properties.AllowFocused = False
        Me.progAlreadyCompleted.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.progAlreadyCompleted.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.progAlreadyCompleted.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.progAlreadyCompleted.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.progAlreadyCompleted.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.progAlreadyCompleted.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.progAlreadyCompleted.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.progAlreadyCompleted.Properties.ShowTitle = True
        Me.progAlreadyCompleted.Properties.StartColor = System.Drawing.Color.Green
        Me.progAlreadyCompleted.Properties.Step = 1
        Me.progAlreadyCompleted.Size = New System.Drawing.Size(64, 18)
        Me.progAlreadyCompleted.TabIndex = 115
        Me.progAlreadyCompleted.ToolTip = "Percent value already gone for due range"
        Me.progAlreadyCompleted.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblOrderStatus
        '
        Me.txtlblOrderStatus.EditValue = ""
        Me.txtlblOrderStatus.Location = New System.Drawing.Point(575, 319)
        Me.txtlblOrderStatus.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblOrderStatus.Name = "txtlblOrderStatus"
        Me.txtlblOrderStatus.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtlblOrderStatus.Properties.Appearance.Options.UseFont = True
        Me.txtlblOrderStatus.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblOrderStatus.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblOrderStatus.Properties.MaxLength = 20
        Me.txtlblOrderStatus.Properties.ReadOnly = True
        Me.txtlblOrderStatus.Size = New System.Drawing.Size(64, 20)
        Me.txtlblOrderStatus.TabIndex = 114
        Me.txtlblOrderStatus.ToolTip = "Order sending status"
        Me.txtlblOrderStatus.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblRescheduling
        '
        Me.txtlblRescheduling.EditValue = ""
        Me.txtlblRescheduling.Location = New System.Drawing.Point(575, 294)
        Me.txtlblRescheduling.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblRescheduling.Name = "txtlblRescheduling"
        Me.txtlblRescheduling.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtlblRescheduling.Properties.Appearance.Options.UseFont = True
        Me.txtlblRescheduling.Properties.Appearance.Options.UseTextOptions = True
        Me.txtlblRescheduling.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtlblRescheduling.Properties.MaxLength = 20
        Me.txtlblRescheduling.Properties.ReadOnly = True
        Me.txtlblRescheduling.Size = New System.Drawing.Size(64, 20)
        Me.txtlblRescheduling.TabIndex = 113
        Me.txtlblRescheduling.ToolTip = "Rescheduling of due dates"
        Me.txtlblRescheduling.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dtpDueDateEnd
        '
        Me.dtpDueDateEnd.EditValue = Nothing
        Me.dtpDueDateEnd.Location = New System.Drawing.Point(615, 268)
        Me.dtpDueDateEnd.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDueDateEnd.Name = "dtpDueDateEnd"
        Me.dtpDueDateEnd.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDueDateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDueDateEnd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDueDateEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDueDateEnd.Size = New System.Drawing.Size(113, 20)
        Me.dtpDueDateEnd.TabIndex = 112
        '
        'dtpDueDateBegin
        '
        Me.dtpDueDateBegin.EditValue = Nothing
        Me.dtpDueDateBegin.Location = New System.Drawing.Point(615, 243)
        Me.dtpDueDateBegin.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDueDateBegin.Name = "dtpDueDateBegin"
        Me.dtpDueDateBegin.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDueDateBegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDueDateBegin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpDueDateBegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDueDateBegin.Size = New System.Drawing.Size(113, 20)
        Me.dtpDueDateBegin.TabIndex = 111
        '
        'dtplblIssueDate
        '
        Me.dtplblIssueDate.EditValue = Nothing
        Me.dtplblIssueDate.Location = New System.Drawing.Point(615, 212)
        Me.dtplblIssueDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtplblIssueDate.Name = "dtplblIssueDate"
        Me.dtplblIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtplblIssueDate.Properties.ReadOnly = True
        Me.dtplblIssueDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtplblIssueDate.Size = New System.Drawing.Size(113, 20)
        Me.dtplblIssueDate.TabIndex = 110
        '
        'cmbPriority
        '
        Me.cmbPriority.Location = New System.Drawing.Point(615, 186)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPriority.Properties.Items.AddRange(New Object() {"Not urgent", "Urgent"})
        Me.cmbPriority.Properties.Sorted = True
        Me.cmbPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPriority.Size = New System.Drawing.Size(113, 20)
        Me.cmbPriority.TabIndex = 109
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl8.Location = New System.Drawing.Point(571, 189)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl8.TabIndex = 133
        Me.LabelControl8.Text = "Priority:"
        '
        'cmbgridContractorDetails
        '
        Me.cmbgridContractorDetails.Location = New System.Drawing.Point(217, 261)
        Me.cmbgridContractorDetails.Name = "cmbgridContractorDetails"
        Me.cmbgridContractorDetails.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridContractorDetails.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "Clear contractor details selection", Nothing, Nothing, True)})
        Me.cmbgridContractorDetails.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridContractorDetails.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridContractorDetails.Properties.DropDownItemHeight = 50
        Me.cmbgridContractorDetails.Properties.DropDownRows = 6
        Me.cmbgridContractorDetails.Properties.NullText = ""
        Me.cmbgridContractorDetails.Properties.NullValuePrompt = "Select contractor"
        Me.cmbgridContractorDetails.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridContractorDetails.Properties.ShowFooter = False
        Me.cmbgridContractorDetails.Properties.ShowLines = False
        Me.cmbgridContractorDetails.Properties.ValueMember = "ItemStamp"
        Me.cmbgridContractorDetails.Size = New System.Drawing.Size(237, 22)
        Me.cmbgridContractorDetails.TabIndex = 105
        Me.cmbgridContractorDetails.ToolTip = "Contractor details"
        Me.cmbgridContractorDetails.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmbchkRequisitionOrders)
        Me.PanelControl1.Controls.Add(Me.cmbgridLocation)
        Me.PanelControl1.Controls.Add(Me.cbtReason)
        Me.PanelControl1.Controls.Add(Me.memtxtDescription)
        Me.PanelControl1.Controls.Add(Me.chkRequisitionOrdersEnclosed)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.cmbWorkType)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Location = New System.Drawing.Point(4, 286)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(450, 226)
        Me.PanelControl1.TabIndex = 119
        '
        'cmbchkRequisitionOrders
        '
        Me.cmbchkRequisitionOrders.EditValue = ""
        Me.cmbchkRequisitionOrders.Location = New System.Drawing.Point(272, 59)
        Me.cmbchkRequisitionOrders.Name = "cmbchkRequisitionOrders"
        Me.cmbchkRequisitionOrders.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbchkRequisitionOrders.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchkRequisitionOrders.Properties.NullValuePrompt = "Select spare parts orders"
        Me.cmbchkRequisitionOrders.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbchkRequisitionOrders.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.cmbchkRequisitionOrders.Size = New System.Drawing.Size(156, 20)
        Me.cmbchkRequisitionOrders.TabIndex = 4
        Me.cmbchkRequisitionOrders.ToolTip = "Spare parts orders"
        Me.cmbchkRequisitionOrders.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbgridLocation
        '
        Me.cmbgridLocation.Location = New System.Drawing.Point(123, 30)
        Me.cmbgridLocation.Name = "cmbgridLocation"
        Me.cmbgridLocation.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbgridLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.Cross_16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "Clear location selection", Nothing, Nothing, True)})
        Me.cmbgridLocation.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationTitle", "Title", 100, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GeneralDepartment", "General Department", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationIncharged", "Location Incharged", 102, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationDescription", "Description", 200, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near)})
        Me.cmbgridLocation.Properties.DisplayMember = "LocationTitle"
        Me.cmbgridLocation.Properties.NullText = ""
        Me.cmbgridLocation.Properties.NullValuePrompt = "Select location"
        Me.cmbgridLocation.Properties.NullValuePromptShowForEmptyValue = True
        Me.cmbgridLocation.Properties.ShowFooter = False
        Me.cmbgridLocation.Properties.ShowLines = False
        Me.cmbgridLocation.Properties.ValueMember = "ItemStamp"
        Me.cmbgridLocation.Size = New System.Drawing.Size(305, 22)
        Me.cmbgridLocation.TabIndex = 1
        Me.cmbgridLocation.ToolTip = "Location details"
        Me.cmbgridLocation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtReason
        '
        Me.cbtReason.Appearance.Options.UseTextOptions = True
        Me.cbtReason.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtReason.ImageIndex = 5
        Me.cbtReason.Location = New System.Drawing.Point(272, 4)
        Me.cbtReason.Margin = New System.Windows.Forms.Padding(2)
        Me.cbtReason.Name = "cbtReason"
        Me.cbtReason.Size = New System.Drawing.Size(156, 23)
        Me.cbtReason.TabIndex = 2
        Me.cbtReason.Text = "Reason/breakdown reason"
        Me.cbtReason.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'memtxtDescription
        '
        Me.memtxtDescription.EditValue = ""
        Me.memtxtDescription.Location = New System.Drawing.Point(4, 84)
        Me.memtxtDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.memtxtDescription.Name = "memtxtDescription"
        Me.memtxtDescription.Properties.MaxLength = 30000
        Me.memtxtDescription.Size = New System.Drawing.Size(424, 138)
        Me.memtxtDescription.TabIndex = 5
        '
        'chkRequisitionOrdersEnclosed
        '
        Me.chkRequisitionOrdersEnclosed.Location = New System.Drawing.Point(73, 59)
        Me.chkRequisitionOrdersEnclosed.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRequisitionOrdersEnclosed.Name = "chkRequisitionOrdersEnclosed"
        Me.chkRequisitionOrdersEnclosed.Properties.Appearance.Options.UseTextOptions = True
        Me.chkRequisitionOrdersEnclosed.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkRequisitionOrdersEnclosed.Properties.Caption = "Required spare parts/materials"
        Me.chkRequisitionOrdersEnclosed.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkRequisitionOrdersEnclosed.Size = New System.Drawing.Size(193, 19)
        Me.chkRequisitionOrdersEnclosed.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl7.Location = New System.Drawing.Point(6, 65)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl7.TabIndex = 50
        Me.LabelControl7.Text = "Description:"
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl6.Location = New System.Drawing.Point(73, 34)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl6.TabIndex = 48
        Me.LabelControl6.Text = "Location:"
        '
        'cmbWorkType
        '
        Me.cmbWorkType.Location = New System.Drawing.Point(123, 5)
        Me.cmbWorkType.Name = "cmbWorkType"
        Me.cmbWorkType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWorkType.Properties.Items.AddRange(New Object() {"Breakdown", "Maintenance", "Other", "Overhaul"})
        Me.cmbWorkType.Properties.Sorted = True
        Me.cmbWorkType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWorkType.Size = New System.Drawing.Size(143, 20)
        Me.cmbWorkType.TabIndex = 0
        Me.cmbWorkType.ToolTip = "Work type of work order"
        Me.cmbWorkType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl5.Location = New System.Drawing.Point(63, 8)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl5.TabIndex = 46
        Me.LabelControl5.Text = "Work type:"
        '
        'cmbContractorType
        '
        Me.cmbContractorType.EditValue = ""
        Me.cmbContractorType.Location = New System.Drawing.Point(127, 261)
        Me.cmbContractorType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbContractorType.Name = "cmbContractorType"
        Me.cmbContractorType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbContractorType.Properties.Items.AddRange(New Object() {"Service", "Ship"})
        Me.cmbContractorType.Properties.Sorted = True
        Me.cmbContractorType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbContractorType.Size = New System.Drawing.Size(85, 20)
        Me.cmbContractorType.TabIndex = 104
        Me.cmbContractorType.ToolTip = "Contractor for work order"
        Me.cmbContractorType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbIncharged
        '
        Me.cmbIncharged.Location = New System.Drawing.Point(127, 186)
        Me.cmbIncharged.Name = "cmbIncharged"
        Me.cmbIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIncharged.Properties.Sorted = True
        Me.cmbIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIncharged.Size = New System.Drawing.Size(143, 20)
        Me.cmbIncharged.TabIndex = 101
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl4.Location = New System.Drawing.Point(68, 189)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl4.TabIndex = 132
        Me.LabelControl4.Text = "Incharged:"
        '
        'cmbTechnicalManager
        '
        Me.cmbTechnicalManager.EditValue = ""
        Me.cmbTechnicalManager.Location = New System.Drawing.Point(127, 237)
        Me.cmbTechnicalManager.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbTechnicalManager.Name = "cmbTechnicalManager"
        Me.cmbTechnicalManager.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTechnicalManager.Properties.DropDownRows = 10
        Me.cmbTechnicalManager.Properties.ImmediatePopup = True
        Me.cmbTechnicalManager.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbTechnicalManager.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbTechnicalManager.Properties.Sorted = True
        Me.cmbTechnicalManager.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTechnicalManager.Size = New System.Drawing.Size(327, 20)
        Me.cmbTechnicalManager.TabIndex = 103
        Me.cmbTechnicalManager.ToolTip = "Technical manager designed to send to"
        Me.cmbTechnicalManager.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.Location = New System.Drawing.Point(70, 215)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl3.TabIndex = 131
        Me.LabelControl3.Text = "Issued by:"
        '
        'txtlblIssuedBy
        '
        Me.txtlblIssuedBy.EditValue = ""
        Me.txtlblIssuedBy.Location = New System.Drawing.Point(127, 212)
        Me.txtlblIssuedBy.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblIssuedBy.Name = "txtlblIssuedBy"
        Me.txtlblIssuedBy.Properties.NullText = "Component number, title"
        Me.txtlblIssuedBy.Properties.ReadOnly = True
        Me.txtlblIssuedBy.Size = New System.Drawing.Size(327, 20)
        Me.txtlblIssuedBy.TabIndex = 102
        Me.txtlblIssuedBy.ToolTip = "Work order issued by user"
        Me.txtlblIssuedBy.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.cmbGeneralDepartment)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.LabelControl1)
        Me.PanelControl3.Controls.Add(Me.cmbCompanyDepartment)
        Me.PanelControl3.Location = New System.Drawing.Point(4, 125)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(290, 57)
        Me.PanelControl3.TabIndex = 100
        '
        'cmbGeneralDepartment
        '
        Me.cmbGeneralDepartment.Location = New System.Drawing.Point(123, 31)
        Me.cmbGeneralDepartment.Name = "cmbGeneralDepartment"
        Me.cmbGeneralDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGeneralDepartment.Properties.Sorted = True
        Me.cmbGeneralDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGeneralDepartment.Size = New System.Drawing.Size(143, 20)
        Me.cmbGeneralDepartment.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.Location = New System.Drawing.Point(17, 34)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "General department:"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(9, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(108, 13)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Company department:"
        '
        'cmbCompanyDepartment
        '
        Me.cmbCompanyDepartment.Location = New System.Drawing.Point(123, 5)
        Me.cmbCompanyDepartment.Name = "cmbCompanyDepartment"
        Me.cmbCompanyDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCompanyDepartment.Properties.Items.AddRange(New Object() {"Office", "Ship"})
        Me.cmbCompanyDepartment.Properties.Sorted = True
        Me.cmbCompanyDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCompanyDepartment.Size = New System.Drawing.Size(143, 20)
        Me.cmbCompanyDepartment.TabIndex = 0
        '
        'cmbWorkOrderGroup
        '
        Me.cmbWorkOrderGroup.EditValue = ""
        Me.cmbWorkOrderGroup.Location = New System.Drawing.Point(219, 100)
        Me.cmbWorkOrderGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWorkOrderGroup.Name = "cmbWorkOrderGroup"
        Me.cmbWorkOrderGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWorkOrderGroup.Properties.DropDownRows = 10
        Me.cmbWorkOrderGroup.Properties.ImmediatePopup = True
        Me.cmbWorkOrderGroup.Properties.PopupFormMinSize = New System.Drawing.Size(0, 130)
        Me.cmbWorkOrderGroup.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.cmbWorkOrderGroup.Properties.Sorted = True
        Me.cmbWorkOrderGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWorkOrderGroup.Size = New System.Drawing.Size(509, 20)
        Me.cmbWorkOrderGroup.TabIndex = 99
        Me.cmbWorkOrderGroup.ToolTip = "Work order group which order belongs to"
        Me.cmbWorkOrderGroup.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtWorkOrderTitle
        '
        Me.txtWorkOrderTitle.EditValue = ""
        Me.txtWorkOrderTitle.Location = New System.Drawing.Point(220, 4)
        Me.txtWorkOrderTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWorkOrderTitle.Name = "txtWorkOrderTitle"
        Me.txtWorkOrderTitle.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtWorkOrderTitle.Properties.Appearance.Options.UseFont = True
        Me.txtWorkOrderTitle.Properties.MaxLength = 255
        Me.txtWorkOrderTitle.Size = New System.Drawing.Size(508, 20)
        Me.txtWorkOrderTitle.TabIndex = 98
        Me.txtWorkOrderTitle.ToolTip = "Work order title"
        Me.txtWorkOrderTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblWorkOrderNumber
        '
        Me.txtlblWorkOrderNumber.EditValue = ""
        Me.txtlblWorkOrderNumber.Location = New System.Drawing.Point(74, 4)
        Me.txtlblWorkOrderNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlblWorkOrderNumber.Name = "txtlblWorkOrderNumber"
        Me.txtlblWorkOrderNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtlblWorkOrderNumber.Properties.Appearance.Options.UseFont = True
        Me.txtlblWorkOrderNumber.Properties.ReadOnly = True
        Me.txtlblWorkOrderNumber.Size = New System.Drawing.Size(107, 20)
        Me.txtlblWorkOrderNumber.TabIndex = 124
        Me.txtlblWorkOrderNumber.TabStop = False
        Me.txtlblWorkOrderNumber.ToolTip = "Work order number dependent on company and general department"
        Me.txtlblWorkOrderNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbWorkOrderSource
        '
        Me.cmbWorkOrderSource.EditValue = ""
        Me.cmbWorkOrderSource.Location = New System.Drawing.Point(74, 100)
        Me.cmbWorkOrderSource.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWorkOrderSource.Name = "cmbWorkOrderSource"
        Me.cmbWorkOrderSource.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbWorkOrderSource.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmbWorkOrderSource.Properties.Appearance.Options.UseFont = True
        Me.cmbWorkOrderSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWorkOrderSource.Properties.PopupSizeable = False
        Me.cmbWorkOrderSource.Properties.ReadOnly = True
        Me.cmbWorkOrderSource.Properties.SelectAllItemVisible = False
        Me.cmbWorkOrderSource.Properties.ShowButtons = False
        Me.cmbWorkOrderSource.Size = New System.Drawing.Size(94, 20)
        Me.cmbWorkOrderSource.TabIndex = 130
        Me.cmbWorkOrderSource.ToolTip = "Source jobs for work order"
        Me.cmbWorkOrderSource.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'popWO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 515)
        Me.Controls.Add(Me.lstComponentsTree)
        Me.Controls.Add(Me.LabelControl22)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.chkCompleteOrder)
        Me.Controls.Add(Me.chkCancelOrder)
        Me.Controls.Add(Me.cmbgridComponentTechnicalDesription)
        Me.Controls.Add(Me.cbtNotes)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.cbtDrawings)
        Me.Controls.Add(Me.cbtRemarks)
        Me.Controls.Add(Me.chkEncloseComponentTechnicalDescription)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.cmbgridComponentManufacturer)
        Me.Controls.Add(Me.progAlreadyCompleted)
        Me.Controls.Add(Me.txtlblOrderStatus)
        Me.Controls.Add(Me.txtlblRescheduling)
        Me.Controls.Add(Me.dtpDueDateEnd)
        Me.Controls.Add(Me.dtpDueDateBegin)
        Me.Controls.Add(Me.dtplblIssueDate)
        Me.Controls.Add(Me.cmbPriority)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.cmbgridContractorDetails)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.cmbContractorType)
        Me.Controls.Add(Me.cmbIncharged)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.cmbTechnicalManager)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtlblIssuedBy)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.cmbWorkOrderGroup)
        Me.Controls.Add(Me.txtWorkOrderTitle)
        Me.Controls.Add(Me.txtlblWorkOrderNumber)
        Me.Controls.Add(Me.cmbWorkOrderSource)
        Me.Name = "popWO"
        Me.Opacity = 0.9R
        Me.Text = "popWO"
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstComponentsTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCompleteOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCancelOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridComponentTechnicalDesription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseComponentTechnicalDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridComponentManufacturer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progAlreadyCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblOrderStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblRescheduling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDateEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDateBegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDueDateBegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblIssueDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtplblIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridContractorDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbchkRequisitionOrders.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequisitionOrdersEnclosed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbContractorType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTechnicalManager.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblIssuedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.cmbGeneralDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCompanyDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkOrderGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkOrderTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblWorkOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkOrderSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
