Imports DevExpress.Utils
Imports DevExpress.Utils.Layout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComponentsManager))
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
        Me.IMLTV.InsertImage(My.Resources.Resources.JobLayouts_16, "JobLayouts_16", GetType(My.Resources.Resources), 29)
        Me.IMLTV.Images.SetKeyName(29, "JobLayouts_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.AdvanceDifferADV_32, "AdvanceDifferADV_32", GetType(My.Resources.Resources), 30)
        Me.IMLTV.Images.SetKeyName(30, "AdvanceDifferADV_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.AdvanceDifferDIF_32, "AdvanceDifferDIF_32", GetType(My.Resources.Resources), 31)
        Me.IMLTV.Images.SetKeyName(31, "AdvanceDifferDIF_32")
        Me.IMLTV.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 32)
        Me.IMLTV.Images.SetKeyName(32, "Empty_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Counter_16, "Counter_16", GetType(My.Resources.Resources), 33)
        Me.IMLTV.Images.SetKeyName(33, "Counter_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Urgent_16, "Urgent_16", GetType(My.Resources.Resources), 34)
        Me.IMLTV.Images.SetKeyName(34, "Urgent_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WaitAnim_16, "WaitAnim_16", GetType(My.Resources.Resources), 35)
        Me.IMLTV.Images.SetKeyName(35, "WaitAnim_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingle_16, "WOSingle_16", GetType(My.Resources.Resources), 36)
        Me.IMLTV.Images.SetKeyName(36, "WOSingle_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleProject_16_N, "WOSingleProject_16_N", GetType(My.Resources.Resources), 37)
        Me.IMLTV.Images.SetKeyName(37, "WOSingleProject_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleSent_16_N, "WOSingleSent_16_N", GetType(My.Resources.Resources), 38)
        Me.IMLTV.Images.SetKeyName(38, "WOSingleSent_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleCanceled_16_N, "WOSingleCanceled_16_N", GetType(My.Resources.Resources), 39)
        Me.IMLTV.Images.SetKeyName(39, "WOSingleCanceled_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleFiled_16_N, "WOSingleFiled_16_N", GetType(My.Resources.Resources), 40)
        Me.IMLTV.Images.SetKeyName(40, "WOSingleFiled_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingle_16, "ROSingle_16", GetType(My.Resources.Resources), 41)
        Me.IMLTV.Images.SetKeyName(41, "ROSingle_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleNotSent_16_N, "ROSingleNotSent_16_N", GetType(My.Resources.Resources), 42)
        Me.IMLTV.Images.SetKeyName(42, "ROSingleNotSent_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleSent_16_N, "ROSingleSent_16_N", GetType(My.Resources.Resources), 43)
        Me.IMLTV.Images.SetKeyName(43, "ROSingleSent_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleCanceled_16_N, "ROSingleCanceled_16_N", GetType(My.Resources.Resources), 44)
        Me.IMLTV.Images.SetKeyName(44, "ROSingleCanceled_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleFiled_16_N, "ROSingleFiled_16_N", GetType(My.Resources.Resources), 45)
        Me.IMLTV.Images.SetKeyName(45, "ROSingleFiled_16_N")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleSentFixed_16_N, "ROSingleSentFixed_16_N", GetType(My.Resources.Resources), 46)
        Me.IMLTV.Images.SetKeyName(46, "ROSingleSentFixed_16_N")
        Me.IMLTV.Images.SetKeyName(47, "ExpandComponents_16.png")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderClosedWithCE_16, "FolderClosedWithCE_16", GetType(My.Resources.Resources), 48)
        Me.IMLTV.Images.SetKeyName(48, "FolderClosedWithCE_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderOpenWithCE_16, "FolderOpenWithCE_16", GetType(My.Resources.Resources), 49)
        Me.IMLTV.Images.SetKeyName(49, "FolderOpenWithCE_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderClosedLockedWithCE_16, "FolderClosedLockedWithCE_16", GetType(My.Resources.Resources), 50)
        Me.IMLTV.Images.SetKeyName(50, "FolderClosedLockedWithCE_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.FolderOpenLockedWithCE_16, "FolderOpenLockedWithCE_16", GetType(My.Resources.Resources), 51)
        Me.IMLTV.Images.SetKeyName(51, "FolderOpenLockedWithCE_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleProject_16, "WOSingleProject_16", GetType(My.Resources.Resources), 52)
        Me.IMLTV.Images.SetKeyName(52, "WOSingleProject_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleSent_16, "WOSingleSent_16", GetType(My.Resources.Resources), 53)
        Me.IMLTV.Images.SetKeyName(53, "WOSingleSent_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleCanceled_16, "WOSingleCanceled_16", GetType(My.Resources.Resources), 54)
        Me.IMLTV.Images.SetKeyName(54, "WOSingleCanceled_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.WOSingleFiled_16, "WOSingleFiled_16", GetType(My.Resources.Resources), 55)
        Me.IMLTV.Images.SetKeyName(55, "WOSingleFiled_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleNotSent_16, "ROSingleNotSent_16", GetType(My.Resources.Resources), 56)
        Me.IMLTV.Images.SetKeyName(56, "ROSingleNotSent_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleSent_16, "ROSingleSent_16", GetType(My.Resources.Resources), 57)
        Me.IMLTV.Images.SetKeyName(57, "ROSingleSent_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleCanceled_16, "ROSingleCanceled_16", GetType(My.Resources.Resources), 58)
        Me.IMLTV.Images.SetKeyName(58, "ROSingleCanceled_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleFiled_16, "ROSingleFiled_16", GetType(My.Resources.Resources), 59)
        Me.IMLTV.Images.SetKeyName(59, "ROSingleFiled_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.ROSingleSentFixed_16, "ROSingleSentFixed_16", GetType(My.Resources.Resources), 60)
        Me.IMLTV.Images.SetKeyName(60, "ROSingleSentFixed_16")
        Me.IMLTV.Images.SetKeyName(61, "Ok_16-Ani.gif")
        Me.IMLTV.InsertImage(My.Resources.Resources.Trends_16, "Trends_16", GetType(My.Resources.Resources), 62)
        Me.IMLTV.Images.SetKeyName(62, "Trends_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.Jobs_16, "Jobs_16", GetType(My.Resources.Resources), 63)
        Me.IMLTV.Images.SetKeyName(63, "Jobs_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.LogReports_16, "LogReports_16", GetType(My.Resources.Resources), 64)
        Me.IMLTV.Images.SetKeyName(64, "LogReports_16")
        Me.IMLTV.InsertImage(My.Resources.Resources.LogTransactions_16, "LogTransactions_16", GetType(My.Resources.Resources), 65)
        Me.IMLTV.Images.SetKeyName(65, "LogTransactions_16")
        Me.IMLTV.Images.SetKeyName(66, "newmail_16x16.png")
        '
        'scrolComponentDetails
        '
        Me.scrolComponentDetails.Controls.Add(Me.picDrawing)
        Me.scrolComponentDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrolComponentDetails.FireScrollEventOnMouseWheel = True
        Me.scrolComponentDetails.Location = New System.Drawing.Point(4, 52)
        Me.scrolComponentDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.scrolComponentDetails.MinimumSize = New System.Drawing.Size(479, 0)
        Me.scrolComponentDetails.Name = "scrolComponentDetails"
        Me.scrolComponentDetails.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.scrolComponentDetails.Size = New System.Drawing.Size(481, 55)
        Me.scrolComponentDetails.TabIndex = 0
        '
        'picDrawing
        '
        Me.picDrawing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picDrawing.Location = New System.Drawing.Point(0, 0)
        Me.picDrawing.Margin = New System.Windows.Forms.Padding(4)
        Me.picDrawing.Name = "picDrawing"
        Me.picDrawing.Properties.ErrorImageOptions.Image = My.Resources.Resources.No_preview_128
        Me.picDrawing.Properties.ReadOnly = True
        Me.picDrawing.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picDrawing.Size = New System.Drawing.Size(474, 55)
        Me.picDrawing.TabIndex = 13
        Me.picDrawing.ToolTip = "Double click to open drawing"
        Me.picDrawing.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbDrawing
        '
        Me.cmbDrawing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDrawing.EditValue = "<Null>"
        Me.cmbDrawing.Location = New System.Drawing.Point(4, 4)
        Me.cmbDrawing.Margin = New System.Windows.Forms.Padding(4, 4, 11, 4)
        Me.cmbDrawing.Name = "cmbDrawing"
        Me.cmbDrawing.Properties.AdvancedModeOptions.Label = "Drawings"
        Me.cmbDrawing.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDrawing.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.cmbDrawing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDrawing.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 68, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 52, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingTitle", "Drawing Title", 63, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingDescription", "Drawing Description", 131, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingFileName", "Drawing File Name", 86, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingFileNameGhost", "Drawing File Name Ghost", 113, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 83, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.cmbDrawing.Properties.DataSource = Me.ClsMADrawingListBindingSource
        Me.cmbDrawing.Properties.DisplayMember = "DrawingTitle"
        Me.cmbDrawing.Properties.DropDownRows = 8
        Me.cmbDrawing.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDrawing.Properties.ValueMember = "ItemStamp"
        Me.cmbDrawing.Size = New System.Drawing.Size(474, 40)
        Me.cmbDrawing.TabIndex = 12
        Me.cmbDrawing.ToolTip = "Select default drawing"
        '
        'ClsMADrawingListBindingSource
        '
        Me.ClsMADrawingListBindingSource.DataSource = GetType(IXNOVO.clsMADrawingList)
        '
        'txtInStock
        '
        Me.txtInStock.EditValue = "0"
        Me.txtInStock.Location = New System.Drawing.Point(6, 6)
        Me.txtInStock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInStock.Name = "txtInStock"
        Me.txtInStock.Properties.AdvancedModeOptions.Label = "In stock"
        Me.txtInStock.Properties.AdvancedModeOptions.LabelAppearance.Options.UseFont = True
        Me.txtInStock.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtInStock.Properties.Appearance.Options.UseFont = True
        Me.txtInStock.Properties.Appearance.Options.UseTextOptions = True
        Me.txtInStock.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtInStock.Properties.ReadOnly = True
        Me.txtInStock.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtInStock.Size = New System.Drawing.Size(67, 40)
        Me.txtInStock.TabIndex = 0
        '
        'memoCatalogueDetails
        '
        Me.memoCatalogueDetails.Location = New System.Drawing.Point(6, 150)
        Me.memoCatalogueDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.memoCatalogueDetails.Name = "memoCatalogueDetails"
        Me.memoCatalogueDetails.Properties.AdvancedModeOptions.Label = "Details"
        Me.memoCatalogueDetails.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.memoCatalogueDetails.Properties.Appearance.Options.UseFont = True
        Me.memoCatalogueDetails.Properties.MaxLength = 255
        Me.memoCatalogueDetails.Properties.ReadOnly = True
        Me.memoCatalogueDetails.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.memoCatalogueDetails.Size = New System.Drawing.Size(471, 70)
        Me.memoCatalogueDetails.TabIndex = 11
        '
        'txtMinInStock
        '
        Me.txtMinInStock.EditValue = "0"
        Me.txtMinInStock.Location = New System.Drawing.Point(314, 6)
        Me.txtMinInStock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMinInStock.Name = "txtMinInStock"
        Me.txtMinInStock.Properties.AdvancedModeOptions.Label = "Min in stock"
        Me.txtMinInStock.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMinInStock.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMinInStock.Properties.ReadOnly = True
        Me.txtMinInStock.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtMinInStock.Size = New System.Drawing.Size(78, 40)
        Me.txtMinInStock.TabIndex = 3
        '
        'dtpExpiry
        '
        Me.dtpExpiry.EditValue = ""
        Me.dtpExpiry.Location = New System.Drawing.Point(81, 54)
        Me.dtpExpiry.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpExpiry.Name = "dtpExpiry"
        Me.dtpExpiry.Properties.AdvancedModeOptions.Label = "Expiry date"
        Me.dtpExpiry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpExpiry.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpExpiry.Properties.ReadOnly = True
        Me.dtpExpiry.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpExpiry.Size = New System.Drawing.Size(104, 40)
        Me.dtpExpiry.TabIndex = 5
        '
        'txtMaxInStock
        '
        Me.txtMaxInStock.EditValue = "0"
        Me.txtMaxInStock.Location = New System.Drawing.Point(400, 6)
        Me.txtMaxInStock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMaxInStock.Name = "txtMaxInStock"
        Me.txtMaxInStock.Properties.AdvancedModeOptions.Label = "Max in stock"
        Me.txtMaxInStock.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMaxInStock.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMaxInStock.Properties.ReadOnly = True
        Me.txtMaxInStock.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtMaxInStock.Size = New System.Drawing.Size(78, 40)
        Me.txtMaxInStock.TabIndex = 7
        '
        'txtCataloguePrice
        '
        Me.txtCataloguePrice.EditValue = ""
        Me.txtCataloguePrice.Location = New System.Drawing.Point(357, 54)
        Me.txtCataloguePrice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCataloguePrice.Name = "txtCataloguePrice"
        Me.txtCataloguePrice.Properties.AdvancedModeOptions.Label = "Price"
        Me.txtCataloguePrice.Properties.ReadOnly = True
        Me.txtCataloguePrice.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtCataloguePrice.Size = New System.Drawing.Size(120, 40)
        Me.txtCataloguePrice.TabIndex = 10
        '
        'chkExpiry
        '
        Me.chkExpiry.Location = New System.Drawing.Point(9, 62)
        Me.chkExpiry.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExpiry.Name = "chkExpiry"
        Me.chkExpiry.Properties.Caption = "Expiry"
        Me.chkExpiry.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkExpiry.Properties.ReadOnly = True
        Me.chkExpiry.Size = New System.Drawing.Size(64, 24)
        Me.chkExpiry.TabIndex = 4
        '
        'txtUnit
        '
        Me.txtUnit.Location = New System.Drawing.Point(193, 54)
        Me.txtUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.txtUnit.Properties.ReadOnly = True
        Me.txtUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtUnit.Size = New System.Drawing.Size(156, 40)
        Me.txtUnit.TabIndex = 6
        '
        'txtRequired
        '
        Me.txtRequired.EditValue = "0"
        Me.txtRequired.Location = New System.Drawing.Point(156, 6)
        Me.txtRequired.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRequired.Name = "txtRequired"
        Me.txtRequired.Properties.AdvancedModeOptions.Label = "Required"
        Me.txtRequired.Properties.AdvancedModeOptions.LabelAppearance.Options.UseFont = True
        Me.txtRequired.Properties.AdvancedModeOptions.LabelAppearance.Options.UseTextOptions = True
        Me.txtRequired.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRequired.Properties.Appearance.Options.UseFont = True
        Me.txtRequired.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRequired.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRequired.Properties.ReadOnly = True
        Me.txtRequired.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtRequired.Size = New System.Drawing.Size(67, 40)
        Me.txtRequired.TabIndex = 2
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(222, 102)
        Me.txtLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Properties.AdvancedModeOptions.Label = "Location"
        Me.txtLocation.Properties.ReadOnly = True
        Me.txtLocation.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtLocation.Size = New System.Drawing.Size(255, 40)
        Me.txtLocation.TabIndex = 8
        '
        'txtCatalogueNumber
        '
        Me.txtCatalogueNumber.Location = New System.Drawing.Point(7, 102)
        Me.txtCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCatalogueNumber.Name = "txtCatalogueNumber"
        Me.txtCatalogueNumber.Properties.AdvancedModeOptions.Label = "Catalogue number"
        Me.txtCatalogueNumber.Properties.ReadOnly = True
        Me.txtCatalogueNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.txtCatalogueNumber.Size = New System.Drawing.Size(207, 40)
        Me.txtCatalogueNumber.TabIndex = 9
        '
        'gboxCommands
        '
        TablePanel3.SetColumn(Me.gboxCommands, 0)
        Me.gboxCommands.Controls.Add(Me.StackPanel1)
        Me.gboxCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCommands.Location = New System.Drawing.Point(2, 4)
        Me.gboxCommands.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.gboxCommands.Name = "gboxCommands"
        TablePanel3.SetRow(Me.gboxCommands, 0)
        Me.gboxCommands.Size = New System.Drawing.Size(161, 1099)
        Me.gboxCommands.TabIndex = 0
        Me.gboxCommands.Text = "Commands"
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.cbtRunHoursSet)
        Me.StackPanel1.Controls.Add(Me.cbtExchangeComponent)
        Me.StackPanel1.Controls.Add(Me.cbtReplaceComponent)
        Me.StackPanel1.Controls.Add(Me.cbtAddComponentToRO)
        Me.StackPanel1.Controls.Add(Me.cbtOutOfStock)
        Me.StackPanel1.Controls.Add(Me.cbtInventarisationOperation)
        Me.StackPanel1.Controls.Add(Me.cbtTransferPart)
        Me.StackPanel1.Controls.Add(Me.PanelControl2)
        Me.StackPanel1.Controls.Add(Me.StackPanel2)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel1.Location = New System.Drawing.Point(2, 28)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(157, 1069)
        Me.StackPanel1.TabIndex = 0
        '
        'cbtRunHoursSet
        '
        Me.cbtRunHoursSet.Location = New System.Drawing.Point(8, 4)
        Me.cbtRunHoursSet.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtRunHoursSet.Name = "cbtRunHoursSet"
        Me.cbtRunHoursSet.Size = New System.Drawing.Size(140, 28)
        Me.cbtRunHoursSet.TabIndex = 0
        Me.cbtRunHoursSet.Text = "Set run hours"
        '
        'cbtExchangeComponent
        '
        Me.cbtExchangeComponent.Location = New System.Drawing.Point(8, 40)
        Me.cbtExchangeComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExchangeComponent.Name = "cbtExchangeComponent"
        Me.cbtExchangeComponent.Size = New System.Drawing.Size(140, 28)
        Me.cbtExchangeComponent.TabIndex = 1
        Me.cbtExchangeComponent.Text = "Exchange component"
        Me.cbtExchangeComponent.ToolTip = "Exchange component for another existing component"
        Me.cbtExchangeComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtReplaceComponent
        '
        Me.cbtReplaceComponent.Location = New System.Drawing.Point(8, 76)
        Me.cbtReplaceComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtReplaceComponent.Name = "cbtReplaceComponent"
        Me.cbtReplaceComponent.Size = New System.Drawing.Size(140, 28)
        Me.cbtReplaceComponent.TabIndex = 2
        Me.cbtReplaceComponent.Text = "Replace component"
        Me.cbtReplaceComponent.ToolTip = "Replace component for new component"
        Me.cbtReplaceComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtAddComponentToRO
        '
        Me.cbtAddComponentToRO.Location = New System.Drawing.Point(8, 112)
        Me.cbtAddComponentToRO.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtAddComponentToRO.Name = "cbtAddComponentToRO"
        Me.cbtAddComponentToRO.Size = New System.Drawing.Size(140, 28)
        Me.cbtAddComponentToRO.TabIndex = 3
        Me.cbtAddComponentToRO.Text = "Add to reqisition order"
        Me.cbtAddComponentToRO.ToolTip = "Add selected part/component to new or opened requisition order"
        Me.cbtAddComponentToRO.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtOutOfStock
        '
        Me.cbtOutOfStock.Location = New System.Drawing.Point(8, 148)
        Me.cbtOutOfStock.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOutOfStock.Name = "cbtOutOfStock"
        Me.cbtOutOfStock.Size = New System.Drawing.Size(140, 28)
        Me.cbtOutOfStock.TabIndex = 4
        Me.cbtOutOfStock.Text = "Out of stock"
        Me.cbtOutOfStock.ToolTip = "Out of stock selected part/component quantity"
        Me.cbtOutOfStock.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtInventarisationOperation
        '
        Me.cbtInventarisationOperation.Location = New System.Drawing.Point(8, 184)
        Me.cbtInventarisationOperation.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtInventarisationOperation.Name = "cbtInventarisationOperation"
        Me.cbtInventarisationOperation.Size = New System.Drawing.Size(140, 28)
        Me.cbtInventarisationOperation.TabIndex = 5
        Me.cbtInventarisationOperation.Text = "Inventarisation in/out"
        Me.cbtInventarisationOperation.ToolTip = "Inventarisation in/out operation"
        Me.cbtInventarisationOperation.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtTransferPart
        '
        Me.cbtTransferPart.Location = New System.Drawing.Point(8, 220)
        Me.cbtTransferPart.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTransferPart.Name = "cbtTransferPart"
        Me.cbtTransferPart.Size = New System.Drawing.Size(140, 28)
        Me.cbtTransferPart.TabIndex = 6
        Me.cbtTransferPart.Text = "Transfer/loan part"
        Me.cbtTransferPart.ToolTip = "Transfer or loan part to another vessel"
        Me.cbtTransferPart.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cbtEditRequisitionOrder)
        Me.PanelControl2.Controls.Add(Me.cbtViewRequisitionOrder)
        Me.PanelControl2.Controls.Add(Me.cbtViewWorkOrder)
        Me.PanelControl2.Controls.Add(Me.cbtEditWorkOrder)
        Me.PanelControl2.Controls.Add(Me.cbtNewWorkOrder)
        Me.PanelControl2.Controls.Add(Me.cbtNewUnexpectedJob)
        Me.PanelControl2.Controls.Add(Me.cbtViewJob)
        Me.PanelControl2.Controls.Add(Me.cbtDeleteJob)
        Me.PanelControl2.Controls.Add(Me.cbtNewJob)
        Me.PanelControl2.Controls.Add(Me.cbtEditJob)
        Me.PanelControl2.Location = New System.Drawing.Point(2, 256)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(152, 318)
        Me.PanelControl2.TabIndex = 2
        '
        'cbtEditRequisitionOrder
        '
        Me.cbtEditRequisitionOrder.Location = New System.Drawing.Point(6, 359)
        Me.cbtEditRequisitionOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditRequisitionOrder.Name = "cbtEditRequisitionOrder"
        Me.cbtEditRequisitionOrder.Size = New System.Drawing.Size(129, 28)
        Me.cbtEditRequisitionOrder.TabIndex = 10
        Me.cbtEditRequisitionOrder.Text = "Edit requisition order"
        '
        'cbtViewRequisitionOrder
        '
        Me.cbtViewRequisitionOrder.Location = New System.Drawing.Point(6, 324)
        Me.cbtViewRequisitionOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewRequisitionOrder.Name = "cbtViewRequisitionOrder"
        Me.cbtViewRequisitionOrder.Size = New System.Drawing.Size(129, 28)
        Me.cbtViewRequisitionOrder.TabIndex = 8
        Me.cbtViewRequisitionOrder.Text = "View requisition order"
        '
        'cbtViewWorkOrder
        '
        Me.cbtViewWorkOrder.Location = New System.Drawing.Point(6, 207)
        Me.cbtViewWorkOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewWorkOrder.Name = "cbtViewWorkOrder"
        Me.cbtViewWorkOrder.Size = New System.Drawing.Size(129, 28)
        Me.cbtViewWorkOrder.TabIndex = 5
        Me.cbtViewWorkOrder.Text = "View work order"
        '
        'cbtEditWorkOrder
        '
        Me.cbtEditWorkOrder.Location = New System.Drawing.Point(6, 278)
        Me.cbtEditWorkOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditWorkOrder.Name = "cbtEditWorkOrder"
        Me.cbtEditWorkOrder.Size = New System.Drawing.Size(129, 28)
        Me.cbtEditWorkOrder.TabIndex = 7
        Me.cbtEditWorkOrder.Text = "Edit work order"
        '
        'cbtNewWorkOrder
        '
        Me.cbtNewWorkOrder.Location = New System.Drawing.Point(6, 242)
        Me.cbtNewWorkOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewWorkOrder.Name = "cbtNewWorkOrder"
        Me.cbtNewWorkOrder.Size = New System.Drawing.Size(129, 28)
        Me.cbtNewWorkOrder.TabIndex = 6
        Me.cbtNewWorkOrder.Text = "New work order"
        '
        'cbtNewUnexpectedJob
        '
        Me.cbtNewUnexpectedJob.Location = New System.Drawing.Point(6, 160)
        Me.cbtNewUnexpectedJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewUnexpectedJob.Name = "cbtNewUnexpectedJob"
        Me.cbtNewUnexpectedJob.Size = New System.Drawing.Size(129, 28)
        Me.cbtNewUnexpectedJob.TabIndex = 4
        Me.cbtNewUnexpectedJob.Text = "Unplanned job rep."
        '
        'cbtViewJob
        '
        Me.cbtViewJob.Location = New System.Drawing.Point(6, 6)
        Me.cbtViewJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtViewJob.Name = "cbtViewJob"
        Me.cbtViewJob.Size = New System.Drawing.Size(129, 28)
        Me.cbtViewJob.TabIndex = 0
        Me.cbtViewJob.Text = "View periodic job"
        '
        'cbtDeleteJob
        '
        Me.cbtDeleteJob.Location = New System.Drawing.Point(6, 113)
        Me.cbtDeleteJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteJob.Name = "cbtDeleteJob"
        Me.cbtDeleteJob.Size = New System.Drawing.Size(129, 28)
        Me.cbtDeleteJob.TabIndex = 3
        Me.cbtDeleteJob.Text = "Delete periodic job"
        '
        'cbtNewJob
        '
        Me.cbtNewJob.Location = New System.Drawing.Point(6, 42)
        Me.cbtNewJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewJob.Name = "cbtNewJob"
        Me.cbtNewJob.Size = New System.Drawing.Size(129, 28)
        Me.cbtNewJob.TabIndex = 1
        Me.cbtNewJob.Text = "New periodic job"
        '
        'cbtEditJob
        '
        Me.cbtEditJob.Location = New System.Drawing.Point(6, 78)
        Me.cbtEditJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditJob.Name = "cbtEditJob"
        Me.cbtEditJob.Size = New System.Drawing.Size(129, 28)
        Me.cbtEditJob.TabIndex = 2
        Me.cbtEditJob.Text = "Edit periodic job"
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.cbtRequisitionOrdersHistory)
        Me.StackPanel2.Controls.Add(Me.cbtWorkOrdersHistory)
        Me.StackPanel2.Controls.Add(Me.cbtTransfersHistory)
        Me.StackPanel2.Controls.Add(Me.cbtTransactionsHistory)
        Me.StackPanel2.Controls.Add(Me.cbtReportsHistoryTree)
        Me.StackPanel2.Controls.Add(Me.cbtReportsHistoryComponent)
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.BottomUp
        Me.StackPanel2.Location = New System.Drawing.Point(6, 581)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(145, 485)
        Me.StackPanel1.SetStretched(Me.StackPanel2, True)
        Me.StackPanel2.TabIndex = 6
        '
        'cbtRequisitionOrdersHistory
        '
        Me.cbtRequisitionOrdersHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtRequisitionOrdersHistory.Location = New System.Drawing.Point(2, 453)
        Me.cbtRequisitionOrdersHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtRequisitionOrdersHistory.Name = "cbtRequisitionOrdersHistory"
        Me.cbtRequisitionOrdersHistory.Size = New System.Drawing.Size(140, 28)
        Me.cbtRequisitionOrdersHistory.TabIndex = 5
        Me.cbtRequisitionOrdersHistory.Text = "Requisitions history"
        '
        'cbtWorkOrdersHistory
        '
        Me.cbtWorkOrdersHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtWorkOrdersHistory.Location = New System.Drawing.Point(2, 417)
        Me.cbtWorkOrdersHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtWorkOrdersHistory.Name = "cbtWorkOrdersHistory"
        Me.cbtWorkOrdersHistory.Size = New System.Drawing.Size(140, 28)
        Me.cbtWorkOrdersHistory.TabIndex = 4
        Me.cbtWorkOrdersHistory.Text = "Work orders history"
        '
        'cbtTransfersHistory
        '
        Me.cbtTransfersHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtTransfersHistory.Location = New System.Drawing.Point(2, 381)
        Me.cbtTransfersHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTransfersHistory.Name = "cbtTransfersHistory"
        Me.cbtTransfersHistory.Size = New System.Drawing.Size(140, 28)
        Me.cbtTransfersHistory.TabIndex = 6
        Me.cbtTransfersHistory.Text = "Transfers/loans"
        Me.cbtTransfersHistory.ToolTip = "Transfers/loans history for selected spare part"
        '
        'cbtTransactionsHistory
        '
        Me.cbtTransactionsHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtTransactionsHistory.Location = New System.Drawing.Point(2, 345)
        Me.cbtTransactionsHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTransactionsHistory.Name = "cbtTransactionsHistory"
        Me.cbtTransactionsHistory.Size = New System.Drawing.Size(140, 28)
        Me.cbtTransactionsHistory.TabIndex = 3
        Me.cbtTransactionsHistory.Text = "Transactions"
        Me.cbtTransactionsHistory.ToolTip = "Transfers/loans history for selected spare part"
        '
        'cbtReportsHistoryTree
        '
        Me.cbtReportsHistoryTree.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtReportsHistoryTree.Location = New System.Drawing.Point(2, 309)
        Me.cbtReportsHistoryTree.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtReportsHistoryTree.Name = "cbtReportsHistoryTree"
        Me.cbtReportsHistoryTree.Size = New System.Drawing.Size(140, 28)
        Me.cbtReportsHistoryTree.TabIndex = 2
        Me.cbtReportsHistoryTree.Text = "Reports  c. w/tree"
        Me.cbtReportsHistoryTree.ToolTipTitle = "Job reports for component's tree"
        '
        'cbtReportsHistoryComponent
        '
        Me.cbtReportsHistoryComponent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbtReportsHistoryComponent.Location = New System.Drawing.Point(2, 273)
        Me.cbtReportsHistoryComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtReportsHistoryComponent.Name = "cbtReportsHistoryComponent"
        Me.cbtReportsHistoryComponent.Size = New System.Drawing.Size(140, 28)
        Me.cbtReportsHistoryComponent.TabIndex = 1
        Me.cbtReportsHistoryComponent.Text = "Reports component"
        Me.cbtReportsHistoryComponent.ToolTipTitle = "Job reports for selected component"
        '
        'splitComponentsTree
        '
        TablePanel4.SetColumn(Me.splitComponentsTree, 0)
        Me.splitComponentsTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitComponentsTree.Horizontal = False
        Me.splitComponentsTree.Location = New System.Drawing.Point(4, 1)
        Me.splitComponentsTree.Margin = New System.Windows.Forms.Padding(4, 1, 4, 2)
        Me.splitComponentsTree.Name = "splitComponentsTree"
        '
        'splitComponentsTree.Panel1
        '
        Me.splitComponentsTree.Panel1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.splitComponentsTree.Panel1.AppearanceCaption.Options.UseFont = True
        Me.splitComponentsTree.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.splitComponentsTree.Panel1.Controls.Add(Me.splitTree)
        Me.splitComponentsTree.Panel1.ShowCaption = True
        Me.splitComponentsTree.Panel1.Text = "Components tree"
        '
        'splitComponentsTree.Panel2
        '
        Me.splitComponentsTree.Panel2.Controls.Add(Me.splitTables)
        Me.splitComponentsTree.Panel2.Text = "Panel2"
        TablePanel4.SetRow(Me.splitComponentsTree, 0)
        Me.splitComponentsTree.Size = New System.Drawing.Size(611, 911)
        Me.splitComponentsTree.SplitterPosition = 230
        Me.splitComponentsTree.TabIndex = 0
        Me.splitComponentsTree.Text = "SplitContainerControl1"
        '
        'splitTree
        '
        Me.splitTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTree.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitTree.Location = New System.Drawing.Point(0, 0)
        Me.splitTree.Margin = New System.Windows.Forms.Padding(4)
        Me.splitTree.Name = "splitTree"
        Me.splitTree.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitTree.Panel1
        '
        Me.splitTree.Panel1.Controls.Add(Me.tabpanFind)
        '
        'splitTree.Panel2
        '
        Me.splitTree.Panel2.Controls.Add(Me.treelistComponents)
        Me.splitTree.Size = New System.Drawing.Size(607, 200)
        Me.splitTree.SplitterDistance = 38
        Me.splitTree.SplitterWidth = 1
        Me.splitTree.TabIndex = 0
        Me.splitTree.TabStop = False
        '
        'tabpanFind
        '
        Me.tabpanFind.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.65!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 30.35!)})
        Me.tabpanFind.Controls.Add(Me.TablePanel1)
        Me.tabpanFind.Controls.Add(Me.TablePanel2)
        Me.tabpanFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanFind.Location = New System.Drawing.Point(0, 0)
        Me.tabpanFind.Name = "tabpanFind"
        Me.tabpanFind.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!)})
        Me.tabpanFind.Size = New System.Drawing.Size(607, 38)
        Me.tabpanFind.TabIndex = 0
        '
        'TablePanel1
        '
        Me.tabpanFind.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.cmbFindComponentJob)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanFind.SetRow(Me.TablePanel1, 0)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(215, 32)
        Me.TablePanel1.TabIndex = 1
        '
        'cmbFindComponentJob
        '
        Me.TablePanel1.SetColumn(Me.cmbFindComponentJob, 0)
        Me.cmbFindComponentJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbFindComponentJob.Location = New System.Drawing.Point(4, 4)
        Me.cmbFindComponentJob.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFindComponentJob.Name = "cmbFindComponentJob"
        Me.cmbFindComponentJob.Properties.AutoComplete = False
        Me.cmbFindComponentJob.Properties.AutoHeight = False
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(12, 12)
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.cmbFindComponentJob.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Search in selectes scope", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Cancel searching", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbFindComponentJob.Properties.ValidateOnEnterKey = True
        Me.TablePanel1.SetRow(Me.cmbFindComponentJob, 0)
        Me.cmbFindComponentJob.Size = New System.Drawing.Size(207, 24)
        Me.cmbFindComponentJob.TabIndex = 0
        Me.cmbFindComponentJob.ToolTip = "Input text to search or select most recent from list"
        '
        'TablePanel2
        '
        Me.TablePanel2.AutoSize = True
        Me.TablePanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tabpanFind.SetColumn(Me.TablePanel2, 1)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 93.04!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 25.0!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 31.54!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 35.09!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 18.76!)})
        Me.TablePanel2.Controls.Add(Me.chkFindCriteria)
        Me.TablePanel2.Controls.Add(Me.cbtSmallBig)
        Me.TablePanel2.Controls.Add(Me.chkLanguageColumnVisible)
        Me.TablePanel2.Controls.Add(Me.chkExpandColapse)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(224, 3)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanFind.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(380, 32)
        Me.TablePanel2.TabIndex = 0
        '
        'chkFindCriteria
        '
        Me.TablePanel2.SetColumn(Me.chkFindCriteria, 0)
        Me.chkFindCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFindCriteria.EditValue = ""
        Me.chkFindCriteria.Location = New System.Drawing.Point(3, 3)
        Me.chkFindCriteria.Name = "chkFindCriteria"
        Me.chkFindCriteria.Properties.AutoHeight = False
        Me.chkFindCriteria.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkFindCriteria.Properties.DropDownRows = 8

    End Sub

End Class
