<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddressesManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddressesManager))
        Dim GroupBoxImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.popmnuAddresses = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.gboxAddresses = New DevExpress.XtraEditors.GroupControl()
        Me.gridAddresses = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsVendor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsManufacturer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsAgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsTechnicalManager = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsInvoicingAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeliveryAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVOYAddressNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkAddresses = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colCRMAddressNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVATNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAddressTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colAddressCountry = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAddressLine = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContactPerson = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContactPhone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContactMobile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContactFax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContactEmail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsAgent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.mycolIsVendor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsManufacturer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsTechnicalManager = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsInvoicingAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolIsDeliveryAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.ClsMAAddressBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.printsysAddresses = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkAddresses = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpan = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuAddresses.SuspendLayout()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAddresses.SuspendLayout()
        CType(Me.gridAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAAddressBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkAddresses.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpan.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'popmnuAddresses
        '
        Me.popmnuAddresses.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuAddresses.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewAddress, Me.ToolStripSeparator1, Me.NewAddress, Me.EditAddress, Me.DeleteAddress})
        Me.popmnuAddresses.Name = "popmnuConsumables"
        Me.popmnuAddresses.Size = New System.Drawing.Size(182, 114)
        '
        'ViewAddress
        '
        Me.ViewAddress.Image = My.Resources.Resources.Info_16
        Me.ViewAddress.Name = "ViewAddress"
        Me.ViewAddress.Size = New System.Drawing.Size(181, 26)
        Me.ViewAddress.Text = "View address"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'NewAddress
        '
        Me.NewAddress.Image = My.Resources.Resources.DocAdvanced_16
        Me.NewAddress.Name = "NewAddress"
        Me.NewAddress.Size = New System.Drawing.Size(181, 26)
        Me.NewAddress.Text = "New address"
        '
        'EditAddress
        '
        Me.EditAddress.Image = My.Resources.Resources.Wheel_24
        Me.EditAddress.Name = "EditAddress"
        Me.EditAddress.Size = New System.Drawing.Size(181, 26)
        Me.EditAddress.Text = "Edit address"
        '
        'DeleteAddress
        '
        Me.DeleteAddress.Image = My.Resources.Resources.Cross_32
        Me.DeleteAddress.Name = "DeleteAddress"
        Me.DeleteAddress.Size = New System.Drawing.Size(181, 26)
        Me.DeleteAddress.Text = "Delete address"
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
        Me.imlIML.InsertImage(My.Resources.Resources.Ok_24, "Ok_24", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Ok_24")
        Me.imlIML.InsertImage(My.Resources.Resources.Agent_16, "Agent_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Agent_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Vendor_16, "Vendor_16", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "Vendor_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Manufacturer_16, "Manufacturer_16", GetType(My.Resources.Resources), 7)
        Me.imlIML.Images.SetKeyName(7, "Manufacturer_16")
        Me.imlIML.InsertImage(My.Resources.Resources.TechMan_16, "TechMan_16", GetType(My.Resources.Resources), 8)
        Me.imlIML.Images.SetKeyName(8, "TechMan_16")
        Me.imlIML.InsertImage(My.Resources.Resources.InvoicingAddress_16, "InvoicingAddress_16", GetType(My.Resources.Resources), 9)
        Me.imlIML.Images.SetKeyName(9, "InvoicingAddress_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Forklift_32, "Forklift_32", GetType(My.Resources.Resources), 10)
        Me.imlIML.Images.SetKeyName(10, "Forklift_32")
        '
        'gboxAddresses
        '
        Me.gboxAddresses.CaptionImageOptions.Image = My.Resources.Resources.Address_16
        Me.tabpan.SetColumn(Me.gboxAddresses, 0)
        Me.gboxAddresses.Controls.Add(Me.gridAddresses)
        GroupBoxImageOptions5.Image = My.Resources.Resources.Help_16_1
        GroupBoxImageOptions3.Image = My.Resources.Resources.Printer_16_1
        Me.gboxAddresses.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxAddresses.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.gboxAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAddresses.Location = New System.Drawing.Point(4, 4)
        Me.gboxAddresses.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxAddresses.Name = "gboxAddresses"
        Me.tabpan.SetRow(Me.gboxAddresses, 0)
        Me.gboxAddresses.Size = New System.Drawing.Size(846, 513)
        Me.gboxAddresses.TabIndex = 0
        Me.gboxAddresses.Text = "Addresses"
        '
        'gridAddresses
        '
        Me.gridAddresses.ContextMenuStrip = Me.popmnuAddresses
        Me.gridAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAddresses.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridAddresses.Location = New System.Drawing.Point(2, 28)
        Me.gridAddresses.MainView = Me.gviewMainView
        Me.gridAddresses.Margin = New System.Windows.Forms.Padding(4)
        Me.gridAddresses.Name = "gridAddresses"
        Me.gridAddresses.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemMemoEdit1, Me.RepositoryItemHyperLinkAddresses})
        Me.gridAddresses.Size = New System.Drawing.Size(842, 483)
        Me.gridAddresses.TabIndex = 0
        Me.gridAddresses.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Appearance.HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colIsVendor, Me.colIsManufacturer, Me.colIsAgent, Me.colIsTechnicalManager, Me.colIsInvoicingAddress, Me.colIsDeliveryAddress, Me.colVOYAddressNumber, Me.colCRMAddressNumber, Me.colVATNumber, Me.colAddressTitle, Me.colAddressCountry, Me.colAddressLine, Me.colContactPerson, Me.colContactPhone, Me.colContactMobile, Me.colContactFax, Me.colContactEmail, Me.colConnectionString, Me.mycolIsAgent, Me.mycolIsVendor, Me.mycolIsManufacturer, Me.mycolIsTechnicalManager, Me.mycolIsInvoicingAddress, Me.mycolIsDeliveryAddress})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridAddresses
        Me.gviewMainView.Images = Me.imlIML
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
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
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colIsVendor
        '
        Me.colIsVendor.FieldName = "IsVendor"
        Me.colIsVendor.MinWidth = 24
        Me.colIsVendor.Name = "colIsVendor"
        Me.colIsVendor.Width = 87
        '
        'colIsManufacturer
        '
        Me.colIsManufacturer.FieldName = "IsManufacturer"
        Me.colIsManufacturer.MinWidth = 24
        Me.colIsManufacturer.Name = "colIsManufacturer"
        Me.colIsManufacturer.Width = 87
        '
        'colIsAgent
        '
        Me.colIsAgent.FieldName = "IsAgent"
        Me.colIsAgent.MinWidth = 24
        Me.colIsAgent.Name = "colIsAgent"
        Me.colIsAgent.Width = 87
        '
        'colIsTechnicalManager
        '
        Me.colIsTechnicalManager.FieldName = "IsTechnicalManager"
        Me.colIsTechnicalManager.MinWidth = 24
        Me.colIsTechnicalManager.Name = "colIsTechnicalManager"
        Me.colIsTechnicalManager.Width = 87
        '
        'colIsInvoicingAddress
        '
        Me.colIsInvoicingAddress.FieldName = "IsInvoicingAddress"
        Me.colIsInvoicingAddress.MinWidth = 24
        Me.colIsInvoicingAddress.Name = "colIsInvoicingAddress"
        Me.colIsInvoicingAddress.Width = 87
        '
        'colIsDeliveryAddress
        '
        Me.colIsDeliveryAddress.FieldName = "IsDeliveryAddress"
        Me.colIsDeliveryAddress.MinWidth = 24
        Me.colIsDeliveryAddress.Name = "colIsDeliveryAddress"
        Me.colIsDeliveryAddress.Width = 87
        '
        'colVOYAddressNumber
        '
        Me.colVOYAddressNumber.Caption = "Number"
        Me.colVOYAddressNumber.ColumnEdit = Me.RepositoryItemHyperLinkAddresses
        Me.colVOYAddressNumber.FieldName = "VOYAddressNumber"
        Me.colVOYAddressNumber.MaxWidth = 81
        Me.colVOYAddressNumber.MinWidth = 81
        Me.colVOYAddressNumber.Name = "colVOYAddressNumber"
        Me.colVOYAddressNumber.OptionsColumn.AllowEdit = False
        Me.colVOYAddressNumber.OptionsColumn.AllowFocus = False
        Me.colVOYAddressNumber.OptionsColumn.AllowMove = False
        Me.colVOYAddressNumber.OptionsColumn.AllowSize = False
        Me.colVOYAddressNumber.OptionsColumn.FixedWidth = True
        Me.colVOYAddressNumber.OptionsColumn.ReadOnly = True
        Me.colVOYAddressNumber.Visible = True
        Me.colVOYAddressNumber.VisibleIndex = 0
        Me.colVOYAddressNumber.Width = 81
        '
        'RepositoryItemHyperLinkAddresses
        '
        Me.RepositoryItemHyperLinkAddresses.AutoHeight = False
        Me.RepositoryItemHyperLinkAddresses.Name = "RepositoryItemHyperLinkAddresses"
        Me.RepositoryItemHyperLinkAddresses.SingleClick = True
        Me.RepositoryItemHyperLinkAddresses.StartLinkOnClickingEmptySpace = False
        '
        'colCRMAddressNumber
        '
        Me.colCRMAddressNumber.Caption = "CRM number"
        Me.colCRMAddressNumber.FieldName = "CRMAddressNumber"
        Me.colCRMAddressNumber.MaxWidth = 81
        Me.colCRMAddressNumber.MinWidth = 81
        Me.colCRMAddressNumber.Name = "colCRMAddressNumber"
        Me.colCRMAddressNumber.OptionsColumn.AllowEdit = False
        Me.colCRMAddressNumber.OptionsColumn.AllowFocus = False
        Me.colCRMAddressNumber.OptionsColumn.AllowMove = False
        Me.colCRMAddressNumber.OptionsColumn.AllowSize = False
        Me.colCRMAddressNumber.OptionsColumn.FixedWidth = True
        Me.colCRMAddressNumber.OptionsColumn.ReadOnly = True
        Me.colCRMAddressNumber.Visible = True
        Me.colCRMAddressNumber.VisibleIndex = 1
        Me.colCRMAddressNumber.Width = 81
        '
        'colVATNumber
        '
        Me.colVATNumber.FieldName = "VATNumber"
        Me.colVATNumber.MaxWidth = 87
        Me.colVATNumber.MinWidth = 87
        Me.colVATNumber.Name = "colVATNumber"
        Me.colVATNumber.OptionsColumn.AllowEdit = False
        Me.colVATNumber.OptionsColumn.AllowFocus = False
        Me.colVATNumber.OptionsColumn.AllowMove = False
        Me.colVATNumber.OptionsColumn.AllowShowHide = False
        Me.colVATNumber.OptionsColumn.AllowSize = False
        Me.colVATNumber.OptionsColumn.ReadOnly = True
        Me.colVATNumber.OptionsColumn.TabStop = False
        Me.colVATNumber.Visible = True
        Me.colVATNumber.VisibleIndex = 16
        Me.colVATNumber.Width = 87
        '
        'colAddressTitle
        '
        Me.colAddressTitle.Caption = "Title"
        Me.colAddressTitle.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colAddressTitle.FieldName = "AddressTitle"
        Me.colAddressTitle.MaxWidth = 584
        Me.colAddressTitle.MinWidth = 175
        Me.colAddressTitle.Name = "colAddressTitle"
        Me.colAddressTitle.OptionsColumn.AllowEdit = False
        Me.colAddressTitle.OptionsColumn.AllowFocus = False
        Me.colAddressTitle.OptionsColumn.AllowMove = False
        Me.colAddressTitle.OptionsColumn.AllowSize = False
        Me.colAddressTitle.OptionsColumn.ReadOnly = True
        Me.colAddressTitle.Visible = True
        Me.colAddressTitle.VisibleIndex = 8
        Me.colAddressTitle.Width = 175
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'colAddressCountry
        '
        Me.colAddressCountry.Caption = "Country"
        Me.colAddressCountry.FieldName = "AddressCountry"
        Me.colAddressCountry.MaxWidth = 116
        Me.colAddressCountry.MinWidth = 81
        Me.colAddressCountry.Name = "colAddressCountry"
        Me.colAddressCountry.OptionsColumn.AllowEdit = False
        Me.colAddressCountry.OptionsColumn.AllowFocus = False
        Me.colAddressCountry.OptionsColumn.AllowMove = False
        Me.colAddressCountry.OptionsColumn.AllowShowHide = False
        Me.colAddressCountry.OptionsColumn.ReadOnly = True
        Me.colAddressCountry.OptionsColumn.TabStop = False
        Me.colAddressCountry.Visible = True
        Me.colAddressCountry.VisibleIndex = 11
        Me.colAddressCountry.Width = 81
        '
        'colAddressLine
        '
        Me.colAddressLine.Caption = "Address"
        Me.colAddressLine.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colAddressLine.FieldName = "AddressLine"
        Me.colAddressLine.MaxWidth = 584
        Me.colAddressLine.MinWidth = 175
        Me.colAddressLine.Name = "colAddressLine"
        Me.colAddressLine.OptionsColumn.AllowEdit = False
        Me.colAddressLine.OptionsColumn.AllowFocus = False
        Me.colAddressLine.OptionsColumn.AllowMove = False
        Me.colAddressLine.OptionsColumn.AllowShowHide = False
        Me.colAddressLine.OptionsColumn.ReadOnly = True
        Me.colAddressLine.OptionsColumn.TabStop = False
        Me.colAddressLine.Visible = True
        Me.colAddressLine.VisibleIndex = 10
        Me.colAddressLine.Width = 175
        '
        'colContactPerson
        '
        Me.colContactPerson.Caption = "Contact person"
        Me.colContactPerson.FieldName = "ContactPerson"
        Me.colContactPerson.MaxWidth = 175
        Me.colContactPerson.MinWidth = 175
        Me.colContactPerson.Name = "colContactPerson"
        Me.colContactPerson.OptionsColumn.AllowEdit = False
        Me.colContactPerson.OptionsColumn.AllowFocus = False
        Me.colContactPerson.OptionsColumn.AllowMove = False
        Me.colContactPerson.OptionsColumn.AllowSize = False
        Me.colContactPerson.OptionsColumn.FixedWidth = True
        Me.colContactPerson.OptionsColumn.ReadOnly = True
        Me.colContactPerson.OptionsColumn.TabStop = False
        Me.colContactPerson.Visible = True
        Me.colContactPerson.VisibleIndex = 9
        Me.colContactPerson.Width = 175
        '
        'colContactPhone
        '
        Me.colContactPhone.Caption = "Contact phone"
        Me.colContactPhone.FieldName = "ContactPhone"
        Me.colContactPhone.MaxWidth = 140
        Me.colContactPhone.MinWidth = 87
        Me.colContactPhone.Name = "colContactPhone"
        Me.colContactPhone.OptionsColumn.AllowEdit = False
        Me.colContactPhone.OptionsColumn.AllowFocus = False
        Me.colContactPhone.OptionsColumn.AllowMove = False
        Me.colContactPhone.OptionsColumn.AllowShowHide = False
        Me.colContactPhone.OptionsColumn.ReadOnly = True
        Me.colContactPhone.OptionsColumn.TabStop = False
        Me.colContactPhone.Visible = True
        Me.colContactPhone.VisibleIndex = 12
        Me.colContactPhone.Width = 87
        '
        'colContactMobile
        '
        Me.colContactMobile.Caption = "Contact mobile"
        Me.colContactMobile.FieldName = "ContactMobile"
        Me.colContactMobile.MaxWidth = 140
        Me.colContactMobile.MinWidth = 87
        Me.colContactMobile.Name = "colContactMobile"
        Me.colContactMobile.OptionsColumn.AllowEdit = False
        Me.colContactMobile.OptionsColumn.AllowFocus = False
        Me.colContactMobile.OptionsColumn.AllowMove = False
        Me.colContactMobile.OptionsColumn.AllowShowHide = False
        Me.colContactMobile.OptionsColumn.ReadOnly = True
        Me.colContactMobile.OptionsColumn.TabStop = False
        Me.colContactMobile.Visible = True
        Me.colContactMobile.VisibleIndex = 13
        Me.colContactMobile.Width = 87
        '
        'colContactFax
        '
        Me.colContactFax.Caption = "Contact fax"
        Me.colContactFax.FieldName = "ContactFax"
        Me.colContactFax.MaxWidth = 140
        Me.colContactFax.MinWidth = 87
        Me.colContactFax.Name = "colContactFax"
        Me.colContactFax.OptionsColumn.AllowEdit = False
        Me.colContactFax.OptionsColumn.AllowFocus = False
        Me.colContactFax.OptionsColumn.AllowMove = False
        Me.colContactFax.OptionsColumn.AllowShowHide = False
        Me.colContactFax.OptionsColumn.ReadOnly = True
        Me.colContactFax.OptionsColumn.TabStop = False
        Me.colContactFax.Visible = True
        Me.colContactFax.VisibleIndex = 14
        Me.colContactFax.Width = 87
        '
        'colContactEmail
        '
        Me.colContactEmail.Caption = "Contact e-mail"
        Me.colContactEmail.FieldName = "ContactEmail"
        Me.colContactEmail.MaxWidth = 234
        Me.colContactEmail.MinWidth = 140
        Me.colContactEmail.Name = "colContactEmail"
        Me.colContactEmail.OptionsColumn.AllowEdit = False
        Me.colContactEmail.OptionsColumn.AllowFocus = False
        Me.colContactEmail.OptionsColumn.AllowMove = False
        Me.colContactEmail.OptionsColumn.AllowShowHide = False
        Me.colContactEmail.OptionsColumn.ReadOnly = True
        Me.colContactEmail.OptionsColumn.TabStop = False
        Me.colContactEmail.Visible = True
        Me.colContactEmail.VisibleIndex = 15
        Me.colContactEmail.Width = 140
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'mycolIsAgent
        '
        Me.mycolIsAgent.Caption = " "
        Me.mycolIsAgent.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsAgent.FieldName = "mycolIsAgent"
        Me.mycolIsAgent.ImageOptions.ImageIndex = 5
        Me.mycolIsAgent.MaxWidth = 35
        Me.mycolIsAgent.MinWidth = 35
        Me.mycolIsAgent.Name = "mycolIsAgent"
        Me.mycolIsAgent.OptionsColumn.AllowEdit = False
        Me.mycolIsAgent.OptionsColumn.AllowFocus = False
        Me.mycolIsAgent.OptionsColumn.AllowMove = False
        Me.mycolIsAgent.OptionsColumn.AllowSize = False
        Me.mycolIsAgent.OptionsColumn.FixedWidth = True
        Me.mycolIsAgent.OptionsColumn.ReadOnly = True
        Me.mycolIsAgent.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsAgent.OptionsFilter.AllowFilter = False
        Me.mycolIsAgent.ToolTip = "Agent"
        Me.mycolIsAgent.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsAgent.Visible = True
        Me.mycolIsAgent.VisibleIndex = 2
        Me.mycolIsAgent.Width = 35
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'mycolIsVendor
        '
        Me.mycolIsVendor.Caption = " "
        Me.mycolIsVendor.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsVendor.FieldName = "mycolIsVendor"
        Me.mycolIsVendor.ImageOptions.ImageIndex = 6
        Me.mycolIsVendor.MaxWidth = 35
        Me.mycolIsVendor.MinWidth = 35
        Me.mycolIsVendor.Name = "mycolIsVendor"
        Me.mycolIsVendor.OptionsColumn.AllowEdit = False
        Me.mycolIsVendor.OptionsColumn.AllowFocus = False
        Me.mycolIsVendor.OptionsColumn.AllowMove = False
        Me.mycolIsVendor.OptionsColumn.AllowSize = False
        Me.mycolIsVendor.OptionsColumn.FixedWidth = True
        Me.mycolIsVendor.OptionsColumn.ReadOnly = True
        Me.mycolIsVendor.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsVendor.OptionsFilter.AllowFilter = False
        Me.mycolIsVendor.ToolTip = "Vendor"
        Me.mycolIsVendor.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsVendor.Visible = True
        Me.mycolIsVendor.VisibleIndex = 3
        Me.mycolIsVendor.Width = 35
        '
        'mycolIsManufacturer
        '
        Me.mycolIsManufacturer.Caption = " "
        Me.mycolIsManufacturer.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsManufacturer.FieldName = "mycolIsManufacturer"
        Me.mycolIsManufacturer.ImageOptions.ImageIndex = 7
        Me.mycolIsManufacturer.MaxWidth = 35
        Me.mycolIsManufacturer.MinWidth = 35
        Me.mycolIsManufacturer.Name = "mycolIsManufacturer"
        Me.mycolIsManufacturer.OptionsColumn.AllowEdit = False
        Me.mycolIsManufacturer.OptionsColumn.AllowFocus = False
        Me.mycolIsManufacturer.OptionsColumn.AllowMove = False
        Me.mycolIsManufacturer.OptionsColumn.AllowSize = False
        Me.mycolIsManufacturer.OptionsColumn.FixedWidth = True
        Me.mycolIsManufacturer.OptionsColumn.ReadOnly = True
        Me.mycolIsManufacturer.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsManufacturer.OptionsFilter.AllowFilter = False
        Me.mycolIsManufacturer.ToolTip = "Manufacturer"
        Me.mycolIsManufacturer.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsManufacturer.Visible = True
        Me.mycolIsManufacturer.VisibleIndex = 4
        Me.mycolIsManufacturer.Width = 35
        '
        'mycolIsTechnicalManager
        '
        Me.mycolIsTechnicalManager.Caption = " "
        Me.mycolIsTechnicalManager.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsTechnicalManager.FieldName = "mycolIsTechnicalManager"
        Me.mycolIsTechnicalManager.ImageOptions.ImageIndex = 8
        Me.mycolIsTechnicalManager.MaxWidth = 35
        Me.mycolIsTechnicalManager.MinWidth = 35
        Me.mycolIsTechnicalManager.Name = "mycolIsTechnicalManager"
        Me.mycolIsTechnicalManager.OptionsColumn.AllowEdit = False
        Me.mycolIsTechnicalManager.OptionsColumn.AllowFocus = False
        Me.mycolIsTechnicalManager.OptionsColumn.AllowMove = False
        Me.mycolIsTechnicalManager.OptionsColumn.AllowSize = False
        Me.mycolIsTechnicalManager.OptionsColumn.FixedWidth = True
        Me.mycolIsTechnicalManager.OptionsColumn.ReadOnly = True
        Me.mycolIsTechnicalManager.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsTechnicalManager.OptionsFilter.AllowFilter = False
        Me.mycolIsTechnicalManager.ToolTip = "Technical manager"
        Me.mycolIsTechnicalManager.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsTechnicalManager.Visible = True
        Me.mycolIsTechnicalManager.VisibleIndex = 5
        Me.mycolIsTechnicalManager.Width = 35
        '
        'mycolIsInvoicingAddress
        '
        Me.mycolIsInvoicingAddress.Caption = " "
        Me.mycolIsInvoicingAddress.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsInvoicingAddress.FieldName = "mycolIsInvoicingAddress"
        Me.mycolIsInvoicingAddress.ImageOptions.ImageIndex = 9
        Me.mycolIsInvoicingAddress.MaxWidth = 35
        Me.mycolIsInvoicingAddress.MinWidth = 35
        Me.mycolIsInvoicingAddress.Name = "mycolIsInvoicingAddress"
        Me.mycolIsInvoicingAddress.OptionsColumn.AllowEdit = False
        Me.mycolIsInvoicingAddress.OptionsColumn.AllowFocus = False
        Me.mycolIsInvoicingAddress.OptionsColumn.AllowMove = False
        Me.mycolIsInvoicingAddress.OptionsColumn.AllowSize = False
        Me.mycolIsInvoicingAddress.OptionsColumn.FixedWidth = True
        Me.mycolIsInvoicingAddress.OptionsColumn.ReadOnly = True
        Me.mycolIsInvoicingAddress.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsInvoicingAddress.OptionsFilter.AllowFilter = False
        Me.mycolIsInvoicingAddress.ToolTip = "Invoicing address"
        Me.mycolIsInvoicingAddress.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsInvoicingAddress.Visible = True
        Me.mycolIsInvoicingAddress.VisibleIndex = 6
        Me.mycolIsInvoicingAddress.Width = 35
        '
        'mycolIsDeliveryAddress
        '
        Me.mycolIsDeliveryAddress.Caption = " "
        Me.mycolIsDeliveryAddress.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.mycolIsDeliveryAddress.FieldName = "mycolIsDeliveryAddress"
        Me.mycolIsDeliveryAddress.ImageOptions.ImageIndex = 10
        Me.mycolIsDeliveryAddress.MaxWidth = 35
        Me.mycolIsDeliveryAddress.MinWidth = 35
        Me.mycolIsDeliveryAddress.Name = "mycolIsDeliveryAddress"
        Me.mycolIsDeliveryAddress.OptionsColumn.AllowEdit = False
        Me.mycolIsDeliveryAddress.OptionsColumn.AllowFocus = False
        Me.mycolIsDeliveryAddress.OptionsColumn.AllowMove = False
        Me.mycolIsDeliveryAddress.OptionsColumn.AllowSize = False
        Me.mycolIsDeliveryAddress.OptionsColumn.FixedWidth = True
        Me.mycolIsDeliveryAddress.OptionsColumn.ReadOnly = True
        Me.mycolIsDeliveryAddress.OptionsFilter.AllowAutoFilter = False
        Me.mycolIsDeliveryAddress.OptionsFilter.AllowFilter = False
        Me.mycolIsDeliveryAddress.ToolTip = "Delivery address"
        Me.mycolIsDeliveryAddress.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolIsDeliveryAddress.Visible = True
        Me.mycolIsDeliveryAddress.VisibleIndex = 7
        Me.mycolIsDeliveryAddress.Width = 35
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtView.Location = New System.Drawing.Point(341, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 0
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected address"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(766, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 4
        Me.cbtClose.Text = "Close"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtNew.Location = New System.Drawing.Point(427, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 1
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new address"
        Me.cbtNew.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDelete.Location = New System.Drawing.Point(599, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 3
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected address"
        Me.cbtDelete.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEdit.Location = New System.Drawing.Point(513, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 2
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected address"
        Me.cbtEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMAAddressBindingSource
        '
        Me.ClsMAAddressBindingSource.DataSource = GetType(IXNOVO.clsMAAddress)
        '
        'printsysAddresses
        '
        Me.printsysAddresses.Links.AddRange(New Object() {Me.PrintableComponentLinkAddresses})
        '
        'PrintableComponentLinkAddresses
        '
        Me.PrintableComponentLinkAddresses.Component = Me.gridAddresses
        '
        'PrintableComponentLinkAddresses.ImageCollection
        '
        Me.PrintableComponentLinkAddresses.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkAddresses.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkAddresses.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkAddresses.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkAddresses.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkAddresses.PrintingSystemBase = Me.printsysAddresses
        Me.PrintableComponentLinkAddresses.RtfReportHeader = resources.GetString("PrintableComponentLinkAddresses.RtfReportHeader")
        '
        'tabpan
        '
        Me.tabpan.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpan.Controls.Add(Me.gboxAddresses)
        Me.tabpan.Controls.Add(Me.StackPanel2)
        Me.tabpan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpan.Location = New System.Drawing.Point(0, 0)
        Me.tabpan.Name = "tabpan"
        Me.tabpan.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpan.Size = New System.Drawing.Size(854, 561)
        Me.tabpan.TabIndex = 5
        '
        'StackPanel2
        '
        Me.tabpan.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 524)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpan.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(848, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(684, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 5
        '
        'frmAddressesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(854, 561)
        Me.Controls.Add(Me.tabpan)
        Me.IconOptions.Icon = CType(resources.GetObject("frmAddressesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(847, 358)
        Me.Name = "frmAddressesManager"
        Me.Text = "frmAddressesManager"
        Me.popmnuAddresses.ResumeLayout(False)
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAddresses.ResumeLayout(False)
        CType(Me.gridAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAAddressBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkAddresses.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpan.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents popmnuAddresses As ContextMenuStrip
    Friend WithEvents ViewAddress As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewAddress As ToolStripMenuItem
    Friend WithEvents EditAddress As ToolStripMenuItem
    Friend WithEvents DeleteAddress As ToolStripMenuItem
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents gboxAddresses As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridAddresses As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ClsMAAddressBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsVendor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsManufacturer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsAgent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsTechnicalManager As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsInvoicingAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeliveryAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVOYAddressNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCRMAddressNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVATNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddressTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddressCountry As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddressLine As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContactPerson As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContactPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContactMobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContactFax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colContactEmail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysAddresses As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkAddresses As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents mycolIsAgent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsVendor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsManufacturer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsTechnicalManager As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsInvoicingAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsDeliveryAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemHyperLinkAddresses As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpan As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
End Class
