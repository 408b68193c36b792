<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgReceiveROItemNew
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgReceiveROItemNew))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxReceive = New DevExpress.XtraEditors.GroupControl()
        Me.cmbgridDeliveryPlace = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbgridDeliverer = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtlblRequisitionOrderNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblUnit = New DevExpress.XtraEditors.TextEdit()
        Me.dtpDeliveryDate = New DevExpress.XtraEditors.DateEdit()
        Me.memtxtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.txtInvoice = New DevExpress.XtraEditors.TextEdit()
        Me.spinQuantity = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleUni = New DevExpress.XtraEditors.MemoEdit()
        Me.spellcheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxReceive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxReceive.SuspendLayout()
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbgridDeliverer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblRequisitionOrderNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBase.SetColumn(Me.panHeader, 0)
        Me.panHeader.ColumnCount = 3
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.panHeader.Controls.Add(Me.panCaptions, 1, 0)
        Me.panHeader.Controls.Add(Me.picHeader, 0, 0)
        Me.panHeader.Controls.Add(Me.btnHelp, 2, 0)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHeader.Location = New System.Drawing.Point(3, 2)
        Me.panHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panHeader.Name = "panHeader"
        Me.tabpanBase.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(573, 56)
        Me.panHeader.TabIndex = 0
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panCaptions.ColumnCount = 1
        Me.panCaptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Controls.Add(Me.lblSubheader, 0, 1)
        Me.panCaptions.Controls.Add(Me.lblHeader, 0, 0)
        Me.panCaptions.Location = New System.Drawing.Point(50, 0)
        Me.panCaptions.Margin = New System.Windows.Forms.Padding(0)
        Me.panCaptions.Name = "panCaptions"
        Me.panCaptions.RowCount = 2
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panCaptions.Size = New System.Drawing.Size(487, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(481, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Specify quantity, invoice, remarks for delivery"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(479, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Receive requisition order item"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.ROItemReceive_32
        Me.picHeader.InitialImage = Nothing
        Me.picHeader.Location = New System.Drawing.Point(4, 4)
        Me.picHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(39, 42)
        Me.picHeader.TabIndex = 1
        Me.picHeader.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Image = My.Resources.Resources.Help_24
        Me.btnHelp.Location = New System.Drawing.Point(541, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(392, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(484, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxReceive
        '
        Me.TablePanel1.SetColumn(Me.gboxReceive, 0)
        Me.gboxReceive.Controls.Add(Me.cmbgridDeliveryPlace)
        Me.gboxReceive.Controls.Add(Me.cmbgridDeliverer)
        Me.gboxReceive.Controls.Add(Me.txtlblRequisitionOrderNumber)
        Me.gboxReceive.Controls.Add(Me.txtlblUnit)
        Me.gboxReceive.Controls.Add(Me.dtpDeliveryDate)
        Me.gboxReceive.Controls.Add(Me.memtxtRemarks)
        Me.gboxReceive.Controls.Add(Me.txtInvoice)
        Me.gboxReceive.Controls.Add(Me.spinQuantity)
        Me.gboxReceive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxReceive.Location = New System.Drawing.Point(4, 146)
        Me.gboxReceive.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxReceive.Name = "gboxReceive"
        Me.TablePanel1.SetRow(Me.gboxReceive, 1)
        Me.gboxReceive.Size = New System.Drawing.Size(571, 342)
        Me.gboxReceive.TabIndex = 2
        Me.gboxReceive.Text = "Receiving details"
        '
        'cmbgridDeliveryPlace
        '
        Me.cmbgridDeliveryPlace.Location = New System.Drawing.Point(6, 296)
        Me.cmbgridDeliveryPlace.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridDeliveryPlace.Name = "cmbgridDeliveryPlace"
        Me.cmbgridDeliveryPlace.Properties.AdvancedModeOptions.Label = "Delivery place"
        Me.cmbgridDeliveryPlace.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbgridDeliveryPlace.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridDeliveryPlace.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridDeliveryPlace.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridDeliveryPlace.Properties.NullText = ""
        Me.cmbgridDeliveryPlace.Properties.NullValuePrompt = "Select delivery palce for item receiving"
        Me.cmbgridDeliveryPlace.Properties.ShowFooter = False
        Me.cmbgridDeliveryPlace.Properties.ShowLines = False
        Me.cmbgridDeliveryPlace.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridDeliveryPlace.Properties.ValueMember = "AddressTitle"
        Me.cmbgridDeliveryPlace.Size = New System.Drawing.Size(559, 40)
        Me.cmbgridDeliveryPlace.TabIndex = 7
        '
        'cmbgridDeliverer
        '
        Me.cmbgridDeliverer.Location = New System.Drawing.Point(6, 248)
        Me.cmbgridDeliverer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbgridDeliverer.Name = "cmbgridDeliverer"
        Me.cmbgridDeliverer.Properties.AdvancedModeOptions.Label = "Deliverer"
        Me.cmbgridDeliverer.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmbgridDeliverer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clear component manufacturer selection", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbgridDeliverer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVendor", "Is Vendor", 56, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsManufacturer", "Is Manufacturer", 87, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsAgent", "Is Agent", 51, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsTechnicalManager", "Is Technical Manager", 111, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsInvoicingAddress", "Is Invoicing Address", 107, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeliveryAddress", "Is Delivery Address", 103, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VOYAddressNumber", "Number", 60, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CRMAddressNumber", "CRM Address Number", 114, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("VATNumber", "VAT Number", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressTitle", "Address Title", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressCountry", "Address Country", 91, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddressLine", "Address Line", 71, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPerson", "Contact Person", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactPhone", "Contact Phone", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactMobile", "Contact Mobile", 81, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactFax", "Contact Fax", 69, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactEmail", "Contact Email", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbgridDeliverer.Properties.DisplayMember = "AddressTitle"
        Me.cmbgridDeliverer.Properties.NullText = ""
        Me.cmbgridDeliverer.Properties.NullValuePrompt = "Select deliverer for item receiving"
        Me.cmbgridDeliverer.Properties.ShowFooter = False
        Me.cmbgridDeliverer.Properties.ShowLines = False
        Me.cmbgridDeliverer.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbgridDeliverer.Properties.ValueMember = "AddressTitle"
        Me.cmbgridDeliverer.Size = New System.Drawing.Size(560, 40)
        Me.cmbgridDeliverer.TabIndex = 6
        '
        'txtlblRequisitionOrderNumber
        '
        Me.spellcheckerPOL.SetCanCheckText(Me.txtlblRequisitionOrderNumber, False)
        Me.txtlblRequisitionOrderNumber.EditValue = ""
        Me.txtlblRequisitionOrderNumber.Location = New System.Drawing.Point(134, 31)
        Me.txtlblRequisitionOrderNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblRequisitionOrderNumber.Name = "txtlblRequisitionOrderNumber"
        Me.txtlblRequisitionOrderNumber.Properties.AdvancedModeOptions.Label = "Requisition order number"
        Me.txtlblRequisitionOrderNumber.Properties.ReadOnly = True
        Me.txtlblRequisitionOrderNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.txtlblRequisitionOrderNumber, True)
        Me.txtlblRequisitionOrderNumber.Size = New System.Drawing.Size(431, 40)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.txtlblRequisitionOrderNumber, OptionsSpelling1)
        Me.txtlblRequisitionOrderNumber.TabIndex = 1
        Me.txtlblRequisitionOrderNumber.TabStop = False
        '
        'txtlblUnit
        '
        Me.spellcheckerPOL.SetCanCheckText(Me.txtlblUnit, False)
        Me.txtlblUnit.Location = New System.Drawing.Point(134, 75)
        Me.txtlblUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblUnit.Name = "txtlblUnit"
        Me.txtlblUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.txtlblUnit.Properties.ReadOnly = True
        Me.txtlblUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.txtlblUnit, True)
        Me.txtlblUnit.Size = New System.Drawing.Size(431, 40)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.txtlblUnit, OptionsSpelling2)
        Me.txtlblUnit.TabIndex = 3
        Me.txtlblUnit.TabStop = False
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.EditValue = New Date(2013, 12, 7, 20, 48, 56, 0)
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(6, 31)
        Me.dtpDeliveryDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Properties.AdvancedModeOptions.Label = "Delivery date"
        Me.dtpDeliveryDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDeliveryDate.Properties.Appearance.Options.UseTextOptions = True
        Me.dtpDeliveryDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.dtpDeliveryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDeliveryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDeliveryDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.dtpDeliveryDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(121, 40)
        Me.dtpDeliveryDate.TabIndex = 0
        '
        'memtxtRemarks
        '
        Me.memtxtRemarks.EditValue = ""
        Me.memtxtRemarks.Location = New System.Drawing.Point(6, 167)
        Me.memtxtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.memtxtRemarks.Name = "memtxtRemarks"
        Me.memtxtRemarks.Properties.AdvancedModeOptions.Label = "Remarks"
        Me.memtxtRemarks.Properties.MaxLength = 30000
        Me.memtxtRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.memtxtRemarks, True)
        Me.memtxtRemarks.Size = New System.Drawing.Size(559, 75)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.memtxtRemarks, OptionsSpelling3)
        Me.memtxtRemarks.TabIndex = 5
        '
        'txtInvoice
        '
        Me.spellcheckerPOL.SetCanCheckText(Me.txtInvoice, False)
        Me.txtInvoice.Location = New System.Drawing.Point(6, 121)
        Me.txtInvoice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Properties.AdvancedModeOptions.Label = "Invoice"
        Me.txtInvoice.Properties.MaxLength = 50
        Me.txtInvoice.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.txtInvoice, True)
        Me.txtInvoice.Size = New System.Drawing.Size(559, 40)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.txtInvoice, OptionsSpelling4)
        Me.txtInvoice.TabIndex = 4
        '
        'spinQuantity
        '
        Me.spinQuantity.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Location = New System.Drawing.Point(6, 75)
        Me.spinQuantity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinQuantity.Name = "spinQuantity"
        Me.spinQuantity.Properties.AdvancedModeOptions.Label = "Quantity"
        Me.spinQuantity.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinQuantity.Properties.Appearance.Options.UseTextOptions = True
        Me.spinQuantity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinQuantity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantity.Properties.IsFloatValue = False
        Me.spinQuantity.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinQuantity.Properties.MaskSettings.Set("mask", "N0")
        Me.spinQuantity.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinQuantity.Properties.MaxLength = 6
        Me.spinQuantity.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinQuantity.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinQuantity.Size = New System.Drawing.Size(121, 40)
        Me.spinQuantity.TabIndex = 2
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtComponentNumber)
        Me.gboxGeneral.Controls.Add(Me.txtCodeNumber)
        Me.gboxGeneral.Controls.Add(Me.memoComponentTitleUni)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(571, 134)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "Item details"
        '
        'txtComponentNumber
        '
        Me.spellcheckerPOL.SetCanCheckText(Me.txtComponentNumber, False)
        Me.txtComponentNumber.Location = New System.Drawing.Point(6, 32)
        Me.txtComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComponentNumber.Name = "txtComponentNumber"
        Me.txtComponentNumber.Properties.AdvancedModeOptions.Label = "Part number"
        Me.txtComponentNumber.Properties.ReadOnly = True
        Me.txtComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.txtComponentNumber, True)
        Me.txtComponentNumber.Size = New System.Drawing.Size(204, 40)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.txtComponentNumber, OptionsSpelling5)
        Me.txtComponentNumber.TabIndex = 0
        Me.txtComponentNumber.TabStop = False
        '
        'txtCodeNumber
        '
        Me.spellcheckerPOL.SetCanCheckText(Me.txtCodeNumber, False)
        Me.txtCodeNumber.Location = New System.Drawing.Point(218, 32)
        Me.txtCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodeNumber.Name = "txtCodeNumber"
        Me.txtCodeNumber.Properties.AdvancedModeOptions.Label = "Reference number"
        Me.txtCodeNumber.Properties.ReadOnly = True
        Me.txtCodeNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.txtCodeNumber, True)
        Me.txtCodeNumber.Size = New System.Drawing.Size(347, 40)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.txtCodeNumber, OptionsSpelling6)
        Me.txtCodeNumber.TabIndex = 1
        Me.txtCodeNumber.TabStop = False
        '
        'memoComponentTitleUni
        '
        Me.spellcheckerPOL.SetCanCheckText(Me.memoComponentTitleUni, False)
        Me.memoComponentTitleUni.EditValue = ""
        Me.memoComponentTitleUni.Location = New System.Drawing.Point(6, 80)
        Me.memoComponentTitleUni.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleUni.Name = "memoComponentTitleUni"
        Me.memoComponentTitleUni.Properties.AdvancedModeOptions.Label = "Title"
        Me.memoComponentTitleUni.Properties.ReadOnly = True
        Me.memoComponentTitleUni.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spellcheckerPOL.SetShowSpellCheckMenu(Me.memoComponentTitleUni, True)
        Me.memoComponentTitleUni.Size = New System.Drawing.Size(559, 48)
        Me.spellcheckerPOL.SetSpellCheckerOptions(Me.memoComponentTitleUni, OptionsSpelling7)
        Me.memoComponentTitleUni.TabIndex = 2
        Me.memoComponentTitleUni.TabStop = False
        '
        'spellcheckerPOL
        '
        Me.spellcheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.spellcheckerPOL.ParentContainer = Nothing
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(579, 602)
        Me.tabpanBase.TabIndex = 4
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.gboxReceive)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 142.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(579, 492)
        Me.TablePanel1.TabIndex = 1
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 552)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(579, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgReceiveROItemNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 602)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgReceiveROItemNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Receive requisition order item"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxReceive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxReceive.ResumeLayout(False)
        CType(Me.cmbgridDeliveryPlace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbgridDeliverer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblRequisitionOrderNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memtxtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxReceive As DevExpress.XtraEditors.GroupControl
    Friend WithEvents memtxtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents dtpDeliveryDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents spinQuantity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtlblUnit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInvoice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodeNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents memoComponentTitleUni As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtlblRequisitionOrderNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spellcheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents cmbgridDeliveryPlace As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbgridDeliverer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
