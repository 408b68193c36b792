Partial Class dlgComponentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgComponentNewEdit))
        Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling8 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling9 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.txtComponentNumberPrefix = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleEng = New DevExpress.XtraEditors.MemoEdit()
        Me.txtCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleUni = New DevExpress.XtraEditors.MemoEdit()
        Me.txtOwnerNumber = New DevExpress.XtraEditors.TextEdit()
        Me.richNotes = New DevExpress.XtraRichEdit.RichEditControl()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.richTechnicalDescription = New DevExpress.XtraRichEdit.RichEditControl()
        Me.txtCatalogueNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoCatalogueDetails = New DevExpress.XtraEditors.MemoEdit()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxComponentHeader = New DevExpress.XtraEditors.GroupControl()
        Me.chkIsRunHours = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtChangePartNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.spinComponentNumberSufix = New DevExpress.XtraEditors.SpinEdit()
        Me.spinRunHours = New DevExpress.XtraEditors.SpinEdit()
        Me.chkCriticalEquipment = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsSpareComponent = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbComponentType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDevice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbManufacturer = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxPartDetails = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.spinInStock = New DevExpress.XtraEditors.SpinEdit()
        Me.cmbLocation = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spinMaxInStock = New DevExpress.XtraEditors.SpinEdit()
        Me.dtpExpiry = New DevExpress.XtraEditors.DateEdit()
        Me.cmbUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spinMinInStock = New DevExpress.XtraEditors.SpinEdit()
        Me.chkExpiry = New DevExpress.XtraEditors.CheckEdit()
        Me.panCatalogue = New DevExpress.XtraEditors.PanelControl()
        Me.spinCataloguePrice = New DevExpress.XtraEditors.SpinEdit()
        Me.panDrawing = New DevExpress.XtraEditors.PanelControl()
        Me.cmbDrawing = New DevExpress.XtraEditors.LookUpEdit()
        Me.ClsMADrawingListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.picDrawing = New DevExpress.XtraEditors.PictureEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtTransactionsHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel3 = New DevExpress.Utils.Layout.TablePanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.txtComponentNumberPrefix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleEng.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoCatalogueDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxComponentHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxComponentHeader.SuspendLayout()
        CType(Me.chkIsRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinComponentNumberSufix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinRunHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSpareComponent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComponentType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbManufacturer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxPartDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxPartDetails.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.spinInStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMaxInStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMinInStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCatalogue.SuspendLayout()
        CType(Me.spinCataloguePrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panDrawing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDrawing.SuspendLayout()
        CType(Me.cmbDrawing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDrawing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel3.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.CheckAsYouTypeOptions.CheckControlsInParentContainer = True
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Me
        '
        'txtComponentNumberPrefix
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtComponentNumberPrefix, False)
        Me.txtComponentNumberPrefix.Location = New System.Drawing.Point(94, 30)
        Me.txtComponentNumberPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComponentNumberPrefix.Name = "txtComponentNumberPrefix"
        Me.txtComponentNumberPrefix.Properties.Appearance.Options.UseTextOptions = True
        Me.txtComponentNumberPrefix.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtComponentNumberPrefix.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtComponentNumberPrefix, True)
        Me.txtComponentNumberPrefix.Size = New System.Drawing.Size(130, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtComponentNumberPrefix, OptionsSpelling1)
        Me.txtComponentNumberPrefix.TabIndex = 0
        '
        'memoComponentTitleEng
        '
        Me.memoComponentTitleEng.EditValue = ""
        Me.memoComponentTitleEng.Location = New System.Drawing.Point(94, 193)
        Me.memoComponentTitleEng.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleEng.Name = "memoComponentTitleEng"
        Me.memoComponentTitleEng.Properties.MaxLength = 255
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoComponentTitleEng, False)
        Me.memoComponentTitleEng.Size = New System.Drawing.Size(409, 46)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoComponentTitleEng, OptionsSpelling2)
        Me.memoComponentTitleEng.TabIndex = 11
        '
        'txtCodeNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtCodeNumber, False)
        Me.txtCodeNumber.Location = New System.Drawing.Point(94, 58)
        Me.txtCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodeNumber.Name = "txtCodeNumber"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtCodeNumber, True)
        Me.txtCodeNumber.Size = New System.Drawing.Size(179, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtCodeNumber, OptionsSpelling3)
        Me.txtCodeNumber.TabIndex = 3
        Me.txtCodeNumber.ToolTip = "Manufacturer reference code number"
        Me.txtCodeNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'memoComponentTitleUni
        '
        Me.memoComponentTitleUni.EditValue = ""
        Me.memoComponentTitleUni.Location = New System.Drawing.Point(94, 143)
        Me.memoComponentTitleUni.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleUni.Name = "memoComponentTitleUni"
        Me.memoComponentTitleUni.Properties.MaxLength = 255
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoComponentTitleUni, True)
        Me.memoComponentTitleUni.Size = New System.Drawing.Size(409, 42)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoComponentTitleUni, OptionsSpelling4)
        Me.memoComponentTitleUni.TabIndex = 10
        '
        'txtOwnerNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtOwnerNumber, False)
        Me.txtOwnerNumber.EditValue = ""
        Me.txtOwnerNumber.Location = New System.Drawing.Point(415, 58)
        Me.txtOwnerNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOwnerNumber.Name = "txtOwnerNumber"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtOwnerNumber, True)
        Me.txtOwnerNumber.Size = New System.Drawing.Size(88, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtOwnerNumber, OptionsSpelling5)
        Me.txtOwnerNumber.TabIndex = 4
        Me.txtOwnerNumber.ToolTip = "Company code number"
        Me.txtOwnerNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'richNotes
        '
        Me.richNotes.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richNotes.Appearance.Text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richNotes.Appearance.Text.Options.UseFont = True
        Me.richNotes.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.richNotes.Location = New System.Drawing.Point(94, 478)
        Me.richNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.richNotes.Name = "richNotes"
        Me.richNotes.Options.DocumentCapabilities.InlinePictures = DevExpress.XtraRichEdit.DocumentCapability.Disabled
        Me.richNotes.ShowCaretInReadOnly = False
        Me.richNotes.Size = New System.Drawing.Size(409, 131)
        Me.richNotes.SpellChecker = Me.SpellCheckerPOL
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.richNotes, OptionsSpelling6)
        Me.richNotes.TabIndex = 16
        Me.richNotes.ToolTipController = Me.ToolTipController1
        Me.richNotes.Views.DraftView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        Me.richNotes.Views.SimpleView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        '
        'imlIML
        '
        Me.ToolTipController1.ImageList = Me.imlIML
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.DifferAdvance_32, "DifferAdvance_32", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "DifferAdvance_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Disc35_48, "Disc35_48", GetType(My.Resources.Resources), 1)
        Me.imlIML.Images.SetKeyName(1, "Disc35_48")
        Me.imlIML.InsertImage(My.Resources.Resources.Printer_16_1, "Printer_16_1", GetType(My.Resources.Resources), 2)
        Me.imlIML.Images.SetKeyName(2, "Printer_16_1")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.Wheel_16, "Wheel_16", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "Wheel_16")
        Me.imlIML.InsertImage(My.Resources.Resources.Info_16, "Info_16", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "Info_16")
        '
        'richTechnicalDescription
        '
        Me.richTechnicalDescription.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richTechnicalDescription.Appearance.Text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richTechnicalDescription.Appearance.Text.Options.UseFont = True
        Me.richTechnicalDescription.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.richTechnicalDescription.Location = New System.Drawing.Point(94, 246)
        Me.richTechnicalDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.richTechnicalDescription.Name = "richTechnicalDescription"
        Me.richTechnicalDescription.Options.DocumentCapabilities.InlinePictures = DevExpress.XtraRichEdit.DocumentCapability.Disabled
        Me.richTechnicalDescription.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.richTechnicalDescription.ShowCaretInReadOnly = False
        Me.richTechnicalDescription.Size = New System.Drawing.Size(409, 129)
        Me.richTechnicalDescription.SpellChecker = Me.SpellCheckerPOL
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.richTechnicalDescription, OptionsSpelling7)
        Me.richTechnicalDescription.TabIndex = 12
        Me.richTechnicalDescription.ToolTipController = Me.ToolTipController1
        Me.richTechnicalDescription.Unit = DevExpress.Office.DocumentUnit.Centimeter
        Me.richTechnicalDescription.Views.DraftView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        Me.richTechnicalDescription.Views.SimpleView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        '
        'txtCatalogueNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtCatalogueNumber, False)
        Me.txtCatalogueNumber.Location = New System.Drawing.Point(5, 6)
        Me.txtCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCatalogueNumber.Name = "txtCatalogueNumber"
        Me.txtCatalogueNumber.Properties.AdvancedModeOptions.Label = "Catalogue number"
        Me.txtCatalogueNumber.Properties.MaxLength = 50
        Me.txtCatalogueNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtCatalogueNumber, True)
        Me.txtCatalogueNumber.Size = New System.Drawing.Size(225, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtCatalogueNumber, OptionsSpelling8)
        Me.txtCatalogueNumber.TabIndex = 0
        Me.txtCatalogueNumber.ToolTip = "Catalogue code number"
        Me.txtCatalogueNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'memoCatalogueDetails
        '
        Me.memoCatalogueDetails.EditValue = ""
        Me.memoCatalogueDetails.Location = New System.Drawing.Point(6, 51)
        Me.memoCatalogueDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.memoCatalogueDetails.Name = "memoCatalogueDetails"
        Me.memoCatalogueDetails.Properties.AdvancedModeOptions.Label = "Details"
        Me.memoCatalogueDetails.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.memoCatalogueDetails.Properties.Appearance.Options.UseFont = True
        Me.memoCatalogueDetails.Properties.MaxLength = 255
        Me.memoCatalogueDetails.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoCatalogueDetails, True)
        Me.memoCatalogueDetails.Size = New System.Drawing.Size(499, 97)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoCatalogueDetails, OptionsSpelling9)
        Me.memoCatalogueDetails.TabIndex = 2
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
        Me.panHeader.Size = New System.Drawing.Size(1042, 56)
        Me.panHeader.TabIndex = 12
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
        Me.panCaptions.Size = New System.Drawing.Size(956, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(950, 28)
        Me.lblSubheader.TabIndex = 6
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(948, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage component/part"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.FolderOpen_4_32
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
        Me.btnHelp.Location = New System.Drawing.Point(1010, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxComponentHeader
        '
        Me.TablePanel2.SetColumn(Me.gboxComponentHeader, 0)
        Me.gboxComponentHeader.Controls.Add(Me.chkIsRunHours)
        Me.gboxComponentHeader.Controls.Add(Me.cbtChangePartNumber)
        Me.gboxComponentHeader.Controls.Add(Me.spinComponentNumberSufix)
        Me.gboxComponentHeader.Controls.Add(Me.spinRunHours)
        Me.gboxComponentHeader.Controls.Add(Me.chkCriticalEquipment)
        Me.gboxComponentHeader.Controls.Add(Me.chkIsSpareComponent)
        Me.gboxComponentHeader.Controls.Add(Me.cmbComponentType)
        Me.gboxComponentHeader.Controls.Add(Me.cmbDevice)
        Me.gboxComponentHeader.Controls.Add(Me.cmbManufacturer)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl16)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl15)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl14)
        Me.gboxComponentHeader.Controls.Add(Me.txtComponentNumberPrefix)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl1)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl2)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl6)
        Me.gboxComponentHeader.Controls.Add(Me.memoComponentTitleEng)
        Me.gboxComponentHeader.Controls.Add(Me.txtCodeNumber)
        Me.gboxComponentHeader.Controls.Add(Me.memoComponentTitleUni)
        Me.gboxComponentHeader.Controls.Add(Me.txtOwnerNumber)
        Me.gboxComponentHeader.Controls.Add(Me.richNotes)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl5)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl8)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl4)
        Me.gboxComponentHeader.Controls.Add(Me.richTechnicalDescription)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl7)
        Me.gboxComponentHeader.Controls.Add(Me.LabelControl3)
        Me.gboxComponentHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxComponentHeader.Location = New System.Drawing.Point(4, 4)
        Me.gboxComponentHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxComponentHeader.Name = "gboxComponentHeader"
        Me.TablePanel2.SetRow(Me.gboxComponentHeader, 0)
        Me.gboxComponentHeader.Size = New System.Drawing.Size(509, 615)
        Me.gboxComponentHeader.TabIndex = 0
        Me.gboxComponentHeader.Text = "General"
        '
        'chkIsRunHours
        '
        Me.chkIsRunHours.Location = New System.Drawing.Point(91, 88)
        Me.chkIsRunHours.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsRunHours.Name = "chkIsRunHours"
        Me.chkIsRunHours.Properties.Caption = "Is run hours component/part"
        Me.chkIsRunHours.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkIsRunHours.Size = New System.Drawing.Size(215, 24)
        Me.chkIsRunHours.TabIndex = 7
        Me.chkIsRunHours.ToolTip = "If checked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Component/part run hours can be set"
        Me.chkIsRunHours.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtChangePartNumber
        '
        Me.cbtChangePartNumber.ImageOptions.ImageIndex = 4
        Me.cbtChangePartNumber.ImageOptions.ImageList = Me.imlIML
        Me.cbtChangePartNumber.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtChangePartNumber.Location = New System.Drawing.Point(279, 27)
        Me.cbtChangePartNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtChangePartNumber.Name = "cbtChangePartNumber"
        Me.cbtChangePartNumber.Size = New System.Drawing.Size(27, 28)
        Me.cbtChangePartNumber.TabIndex = 2
        Me.cbtChangePartNumber.ToolTip = "Change part number"
        Me.cbtChangePartNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'spinComponentNumberSufix
        '
        Me.spinComponentNumberSufix.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinComponentNumberSufix.Location = New System.Drawing.Point(228, 30)
        Me.spinComponentNumberSufix.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinComponentNumberSufix.Name = "spinComponentNumberSufix"
        Me.spinComponentNumberSufix.Properties.Appearance.Options.UseTextOptions = True
        Me.spinComponentNumberSufix.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.spinComponentNumberSufix.Properties.IsFloatValue = False
        Me.spinComponentNumberSufix.Properties.Mask.EditMask = "N00"
        Me.spinComponentNumberSufix.Properties.MaxLength = 4
        Me.spinComponentNumberSufix.Properties.MaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.spinComponentNumberSufix.Size = New System.Drawing.Size(45, 22)
        Me.spinComponentNumberSufix.TabIndex = 1
        '
        'spinRunHours
        '
        Me.spinRunHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRunHours.Location = New System.Drawing.Point(415, 88)
        Me.spinRunHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinRunHours.Name = "spinRunHours"
        Me.spinRunHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinRunHours.Properties.IsFloatValue = False
        Me.spinRunHours.Properties.Mask.EditMask = "N00"
        Me.spinRunHours.Properties.MaxLength = 6
        Me.spinRunHours.Properties.MaxValue = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.spinRunHours.Size = New System.Drawing.Size(88, 24)
        Me.spinRunHours.TabIndex = 6
        '
        'chkCriticalEquipment
        '
        Me.chkCriticalEquipment.Location = New System.Drawing.Point(91, 111)
        Me.chkCriticalEquipment.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCriticalEquipment.Name = "chkCriticalEquipment"
        Me.chkCriticalEquipment.Properties.Caption = "Critical equipment component"
        Me.chkCriticalEquipment.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkCriticalEquipment.Size = New System.Drawing.Size(215, 24)
        Me.chkCriticalEquipment.TabIndex = 8
        '
        'chkIsSpareComponent
        '
        Me.chkIsSpareComponent.Location = New System.Drawing.Point(345, 111)
        Me.chkIsSpareComponent.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsSpareComponent.Name = "chkIsSpareComponent"
        Me.chkIsSpareComponent.Properties.Caption = "Spare component"
        Me.chkIsSpareComponent.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkIsSpareComponent.Size = New System.Drawing.Size(158, 24)
        Me.chkIsSpareComponent.TabIndex = 9
        Me.chkIsSpareComponent.ToolTip = "If checked" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Part number will be converted to " &
    "0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and marked as spare component"
        Me.chkIsSpareComponent.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbComponentType
        '
        Me.cmbComponentType.Location = New System.Drawing.Point(111, 446)
        Me.cmbComponentType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbComponentType.Name = "cmbComponentType"
        Me.cmbComponentType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbComponentType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbComponentType.Size = New System.Drawing.Size(392, 22)
        Me.cmbComponentType.TabIndex = 15
        '
        'cmbDevice
        '
        Me.cmbDevice.Location = New System.Drawing.Point(94, 414)
        Me.cmbDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDevice.Name = "cmbDevice"
        Me.cmbDevice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDevice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDevice.Size = New System.Drawing.Size(409, 22)
        Me.cmbDevice.TabIndex = 14
        '
        'cmbManufacturer
        '
        Me.cmbManufacturer.Location = New System.Drawing.Point(94, 383)
        Me.cmbManufacturer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbManufacturer.Name = "cmbManufacturer"
        Me.cmbManufacturer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbManufacturer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbManufacturer.Size = New System.Drawing.Size(409, 22)
        Me.cmbManufacturer.TabIndex = 13
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl16.Location = New System.Drawing.Point(0, 449)
        Me.LabelControl16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(104, 16)
        Me.LabelControl16.TabIndex = 28
        Me.LabelControl16.Text = "Component type:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl15.Location = New System.Drawing.Point(0, 385)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl15.TabIndex = 26
        Me.LabelControl15.Text = "Manufacturer:"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl14.Location = New System.Drawing.Point(3, 417)
        Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl14.TabIndex = 24
        Me.LabelControl14.Text = "Device:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(6, 33)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Number:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Code/Ref. no:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(298, 92)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Run hours:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(3, 197)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Title english:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(3, 484)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl8.TabIndex = 9
        Me.LabelControl8.Text = "Notes:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(7, 146)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Title:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(7, 246)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "Description:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(298, 61)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Company number:"
        '
        'gboxPartDetails
        '
        Me.TablePanel3.SetColumn(Me.gboxPartDetails, 0)
        Me.gboxPartDetails.Controls.Add(Me.PanelControl1)
        Me.gboxPartDetails.Controls.Add(Me.panCatalogue)
        Me.gboxPartDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxPartDetails.Location = New System.Drawing.Point(4, 4)
        Me.gboxPartDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxPartDetails.Name = "gboxPartDetails"
        Me.TablePanel3.SetRow(Me.gboxPartDetails, 0)
        Me.gboxPartDetails.Size = New System.Drawing.Size(523, 286)
        Me.gboxPartDetails.TabIndex = 1
        Me.gboxPartDetails.Text = "Part details"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.spinInStock)
        Me.PanelControl1.Controls.Add(Me.cmbLocation)
        Me.PanelControl1.Controls.Add(Me.spinMaxInStock)
        Me.PanelControl1.Controls.Add(Me.dtpExpiry)
        Me.PanelControl1.Controls.Add(Me.cmbUnit)
        Me.PanelControl1.Controls.Add(Me.spinMinInStock)
        Me.PanelControl1.Controls.Add(Me.chkExpiry)
        Me.PanelControl1.Location = New System.Drawing.Point(6, 33)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(511, 96)
        Me.PanelControl1.TabIndex = 21
        '
        'spinInStock
        '
        Me.spinInStock.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinInStock.Location = New System.Drawing.Point(5, 5)
        Me.spinInStock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinInStock.Name = "spinInStock"
        Me.spinInStock.Properties.AdvancedModeOptions.Label = "In stock"
        Me.spinInStock.Properties.Appearance.Options.UseTextOptions = True
        Me.spinInStock.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinInStock.Properties.IsFloatValue = False
        Me.spinInStock.Properties.MaskSettings.Set("mask", "N00")
        Me.spinInStock.Properties.MaxLength = 6
        Me.spinInStock.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinInStock.Properties.ReadOnly = True
        Me.spinInStock.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinInStock.Size = New System.Drawing.Size(82, 40)
        Me.spinInStock.TabIndex = 0
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(270, 50)
        Me.cmbLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Properties.AdvancedModeOptions.Label = "Location"
        Me.cmbLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLocation.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbLocation.Size = New System.Drawing.Size(235, 40)
        Me.cmbLocation.TabIndex = 6
        '
        'spinMaxInStock
        '
        Me.spinMaxInStock.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinMaxInStock.Location = New System.Drawing.Point(181, 4)
        Me.spinMaxInStock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinMaxInStock.Name = "spinMaxInStock"
        Me.spinMaxInStock.Properties.AdvancedModeOptions.Label = "Max in stock"
        Me.spinMaxInStock.Properties.Appearance.Options.UseTextOptions = True
        Me.spinMaxInStock.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinMaxInStock.Properties.IsFloatValue = False
        Me.spinMaxInStock.Properties.MaskSettings.Set("mask", "N00")
        Me.spinMaxInStock.Properties.MaxLength = 6
        Me.spinMaxInStock.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinMaxInStock.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinMaxInStock.Size = New System.Drawing.Size(82, 40)
        Me.spinMaxInStock.TabIndex = 5
        '
        'dtpExpiry
        '
        Me.dtpExpiry.EditValue = ""
        Me.dtpExpiry.Location = New System.Drawing.Point(93, 50)
        Me.dtpExpiry.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpExpiry.Name = "dtpExpiry"
        Me.dtpExpiry.Properties.AdvancedModeOptions.Label = "Expiry date"
        Me.dtpExpiry.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpExpiry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpExpiry.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpExpiry.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.dtpExpiry.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpExpiry.Size = New System.Drawing.Size(104, 40)
        Me.dtpExpiry.TabIndex = 2
        Me.dtpExpiry.ToolTip = "Expiry date"
        Me.dtpExpiry.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmbUnit
        '
        Me.cmbUnit.Location = New System.Drawing.Point(270, 4)
        Me.cmbUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.cmbUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbUnit.Size = New System.Drawing.Size(235, 40)
        Me.cmbUnit.TabIndex = 4
        '
        'spinMinInStock
        '
        Me.spinMinInStock.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinMinInStock.Location = New System.Drawing.Point(93, 4)
        Me.spinMinInStock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinMinInStock.Name = "spinMinInStock"
        Me.spinMinInStock.Properties.AdvancedModeOptions.Label = "Min in stock"
        Me.spinMinInStock.Properties.Appearance.Options.UseTextOptions = True
        Me.spinMinInStock.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinMinInStock.Properties.IsFloatValue = False
        Me.spinMinInStock.Properties.MaskSettings.Set("mask", "N00")
        Me.spinMinInStock.Properties.MaxLength = 6
        Me.spinMinInStock.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinMinInStock.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinMinInStock.Size = New System.Drawing.Size(82, 40)
        Me.spinMinInStock.TabIndex = 3
        '
        'chkExpiry
        '
        Me.chkExpiry.Location = New System.Drawing.Point(16, 51)
        Me.chkExpiry.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExpiry.Name = "chkExpiry"
        Me.chkExpiry.Properties.Appearance.Options.UseTextOptions = True
        Me.chkExpiry.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkExpiry.Properties.Caption = "Expiry date"
        Me.chkExpiry.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkExpiry.Size = New System.Drawing.Size(69, 36)
        Me.chkExpiry.TabIndex = 1
        Me.chkExpiry.ToolTip = "Part has expiry date"
        Me.chkExpiry.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'panCatalogue
        '
        Me.panCatalogue.Controls.Add(Me.memoCatalogueDetails)
        Me.panCatalogue.Controls.Add(Me.spinCataloguePrice)
        Me.panCatalogue.Controls.Add(Me.txtCatalogueNumber)
        Me.panCatalogue.Location = New System.Drawing.Point(6, 132)
        Me.panCatalogue.Margin = New System.Windows.Forms.Padding(4)
        Me.panCatalogue.Name = "panCatalogue"
        Me.panCatalogue.Size = New System.Drawing.Size(511, 154)
        Me.panCatalogue.TabIndex = 7
        '
        'spinCataloguePrice
        '
        Me.spinCataloguePrice.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinCataloguePrice.Location = New System.Drawing.Point(401, 6)
        Me.spinCataloguePrice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinCataloguePrice.Name = "spinCataloguePrice"
        Me.spinCataloguePrice.Properties.AdvancedModeOptions.Label = "Price"
        Me.spinCataloguePrice.Properties.Appearance.Options.UseTextOptions = True
        Me.spinCataloguePrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinCataloguePrice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinCataloguePrice.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinCataloguePrice.Properties.MaskSettings.Set("mask", "# ##0.00")
        Me.spinCataloguePrice.Properties.MaxLength = 7
        Me.spinCataloguePrice.Properties.MaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.spinCataloguePrice.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinCataloguePrice.Size = New System.Drawing.Size(104, 40)
        Me.spinCataloguePrice.TabIndex = 1
        '
        'panDrawing
        '
        Me.TablePanel3.SetColumn(Me.panDrawing, 0)
        Me.panDrawing.Controls.Add(Me.cmbDrawing)
        Me.panDrawing.Controls.Add(Me.picDrawing)
        Me.panDrawing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDrawing.Location = New System.Drawing.Point(4, 298)
        Me.panDrawing.Margin = New System.Windows.Forms.Padding(4)
        Me.panDrawing.Name = "panDrawing"
        Me.TablePanel3.SetRow(Me.panDrawing, 1)
        Me.panDrawing.Size = New System.Drawing.Size(523, 321)
        Me.panDrawing.TabIndex = 0
        '
        'cmbDrawing
        '
        Me.cmbDrawing.EditValue = "<Null>"
        Me.cmbDrawing.Location = New System.Drawing.Point(12, 6)
        Me.cmbDrawing.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDrawing.Name = "cmbDrawing"
        Me.cmbDrawing.Properties.AdvancedModeOptions.Label = "Drawings"
        Me.cmbDrawing.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDrawing.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.Image = My.Resources.Resources.Wheel_16
        EditorButtonImageOptions2.Image = My.Resources.Resources.Cross_16
        Me.cmbDrawing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Use button to define new or edit drawing", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Use button to cancel drawing selection", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbDrawing.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemStamp", "Item Stamp", 78, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsDeleted", "Is Deleted", 59, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingTitle", "Drawing Title", 72, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingDescription", "Drawing Description", 150, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingFileName", "Drawing File Name", 98, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DrawingFileNameGhost", "Drawing File Name Ghost", 129, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ConnectionString", "Connection String", 95, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default)})
        Me.cmbDrawing.Properties.DataSource = Me.ClsMADrawingListBindingSource
        Me.cmbDrawing.Properties.DisplayMember = "DrawingTitle"
        Me.cmbDrawing.Properties.DropDownRows = 8
        Me.cmbDrawing.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDrawing.Properties.ValueMember = "ItemStamp"
        Me.cmbDrawing.Size = New System.Drawing.Size(505, 40)
        Me.cmbDrawing.TabIndex = 0
        Me.cmbDrawing.ToolTip = "Select default drawing"
        Me.cmbDrawing.ToolTipController = Me.ToolTipController1
        Me.cmbDrawing.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'ClsMADrawingListBindingSource
        '
        Me.ClsMADrawingListBindingSource.DataSource = GetType(IXNOVO.clsMADrawingList)
        '
        'picDrawing
        '
        Me.picDrawing.Location = New System.Drawing.Point(11, 54)
        Me.picDrawing.Margin = New System.Windows.Forms.Padding(4)
        Me.picDrawing.Name = "picDrawing"
        Me.picDrawing.Properties.ErrorImageOptions.Image = My.Resources.Resources.No_preview_128
        Me.picDrawing.Properties.ReadOnly = True
        Me.picDrawing.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picDrawing.Size = New System.Drawing.Size(505, 260)
        Me.picDrawing.TabIndex = 1
        Me.picDrawing.ToolTip = "Double click to open drawing"
        Me.picDrawing.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(334, 5)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(426, 5)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtTransactionsHistory
        '
        Me.cbtTransactionsHistory.ImageOptions.ImageIndex = 3
        Me.cbtTransactionsHistory.ImageOptions.ImageList = Me.imlIML
        Me.cbtTransactionsHistory.Location = New System.Drawing.Point(92, 5)
        Me.cbtTransactionsHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtTransactionsHistory.Name = "cbtTransactionsHistory"
        Me.cbtTransactionsHistory.Size = New System.Drawing.Size(154, 28)
        Me.cbtTransactionsHistory.TabIndex = 13
        Me.cbtTransactionsHistory.Text = "Transactions history"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.TablePanel1)
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1048, 733)
        Me.tabpanBase.TabIndex = 14
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.65!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.35!)})
        Me.TablePanel1.Controls.Add(Me.StackPanel2)
        Me.TablePanel1.Controls.Add(Me.StackPanel1)
        Me.TablePanel1.Location = New System.Drawing.Point(3, 686)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 2)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(1042, 44)
        Me.TablePanel1.TabIndex = 14
        '
        'StackPanel2
        '
        Me.TablePanel1.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.StackPanel2.Name = "StackPanel2"
        Me.TablePanel1.SetRow(Me.StackPanel2, 0)
        Me.StackPanel2.Size = New System.Drawing.Size(509, 38)
        Me.StackPanel2.TabIndex = 16
        '
        'StackPanel1
        '
        Me.TablePanel1.SetColumn(Me.StackPanel1, 1)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtTransactionsHistory)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(518, 3)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.TablePanel1.SetRow(Me.StackPanel1, 0)
        Me.StackPanel1.Size = New System.Drawing.Size(521, 38)
        Me.StackPanel1.TabIndex = 15
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(253, 7)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 2
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 29.59!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 30.41!)})
        Me.TablePanel2.Controls.Add(Me.TablePanel3)
        Me.TablePanel2.Controls.Add(Me.gboxComponentHeader)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 1)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(1048, 623)
        Me.TablePanel2.TabIndex = 13
        '
        'TablePanel3
        '
        Me.TablePanel2.SetColumn(Me.TablePanel3, 1)
        Me.TablePanel3.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel3.Controls.Add(Me.panDrawing)
        Me.TablePanel3.Controls.Add(Me.gboxPartDetails)
        Me.TablePanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel3.Location = New System.Drawing.Point(517, 0)
        Me.TablePanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel3.Name = "TablePanel3"
        Me.TablePanel2.SetRow(Me.TablePanel3, 0)
        Me.TablePanel3.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 293.7198!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 130.28!)})
        Me.TablePanel3.Size = New System.Drawing.Size(531, 623)
        Me.TablePanel3.TabIndex = 1
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgComponentNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1048, 733)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgComponentNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgComponentNewEdit"
        CType(Me.txtComponentNumberPrefix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleEng.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoCatalogueDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxComponentHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxComponentHeader.ResumeLayout(False)
        CType(Me.chkIsRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinComponentNumberSufix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinRunHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCriticalEquipment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSpareComponent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComponentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbManufacturer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxPartDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxPartDetails.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.spinInStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMaxInStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMinInStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCatalogue.ResumeLayout(False)
        CType(Me.spinCataloguePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panDrawing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDrawing.ResumeLayout(False)
        CType(Me.cmbDrawing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMADrawingListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDrawing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.TablePanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel3.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
