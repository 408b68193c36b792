<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgROItemPARTNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgROItemPARTNewEdit))
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.txtlblComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblOwnerNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtlblCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoComponentTitleUni = New DevExpress.XtraEditors.MemoEdit()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbPartUnits = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.gboxRemarks = New DevExpress.XtraEditors.GroupControl()
        Me.richRemarks = New DevExpress.XtraRichEdit.RichEditControl()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.txtlblCatalogueNumber = New DevExpress.XtraEditors.TextEdit()
        Me.chkEnclosePartDetails = New DevExpress.XtraEditors.CheckEdit()
        Me.cbtEditPart = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.chkEncloseCatalogueNumber = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEncloseCatalogueDetails = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.spinQuantity = New DevExpress.XtraEditors.SpinEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlblCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cmbPartUnits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxRemarks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxRemarks.SuspendLayout()
        CType(Me.txtlblCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnclosePartDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEncloseCatalogueDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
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
        Me.panHeader.Size = New System.Drawing.Size(630, 56)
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
        Me.panCaptions.Size = New System.Drawing.Size(544, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(538, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Enclose additional detailed information"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(536, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Add part to requisition order"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Tools_32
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
        Me.btnHelp.Location = New System.Drawing.Point(598, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'gboxGeneral
        '
        Me.TablePanel1.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.txtlblComponentNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblOwnerNumber)
        Me.gboxGeneral.Controls.Add(Me.txtlblCodeNumber)
        Me.gboxGeneral.Controls.Add(Me.memoComponentTitleUni)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(4, 4)
        Me.gboxGeneral.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.TablePanel1.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(628, 128)
        Me.gboxGeneral.TabIndex = 1
        Me.gboxGeneral.Text = "Part details"
        '
        'txtlblComponentNumber
        '
        Me.txtlblComponentNumber.Location = New System.Drawing.Point(7, 32)
        Me.txtlblComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblComponentNumber.Name = "txtlblComponentNumber"
        Me.txtlblComponentNumber.Properties.AdvancedModeOptions.Label = "Part number"
        Me.txtlblComponentNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtlblComponentNumber.Properties.Appearance.Options.UseFont = True
        Me.txtlblComponentNumber.Properties.ReadOnly = True
        Me.txtlblComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblComponentNumber, True)
        Me.txtlblComponentNumber.Size = New System.Drawing.Size(191, 42)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblComponentNumber, OptionsSpelling5)
        Me.txtlblComponentNumber.TabIndex = 0
        Me.txtlblComponentNumber.TabStop = False
        '
        'txtlblOwnerNumber
        '
        Me.txtlblOwnerNumber.Location = New System.Drawing.Point(406, 32)
        Me.txtlblOwnerNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblOwnerNumber.Name = "txtlblOwnerNumber"
        Me.txtlblOwnerNumber.Properties.AdvancedModeOptions.Label = "Company number"
        Me.txtlblOwnerNumber.Properties.ReadOnly = True
        Me.txtlblOwnerNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblOwnerNumber, True)
        Me.txtlblOwnerNumber.Size = New System.Drawing.Size(216, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblOwnerNumber, OptionsSpelling2)
        Me.txtlblOwnerNumber.TabIndex = 2
        Me.txtlblOwnerNumber.TabStop = False
        Me.txtlblOwnerNumber.ToolTip = "Owner number"
        Me.txtlblOwnerNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtlblCodeNumber
        '
        Me.txtlblCodeNumber.Location = New System.Drawing.Point(206, 32)
        Me.txtlblCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblCodeNumber.Name = "txtlblCodeNumber"
        Me.txtlblCodeNumber.Properties.AdvancedModeOptions.Label = "Reference number"
        Me.txtlblCodeNumber.Properties.ReadOnly = True
        Me.txtlblCodeNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblCodeNumber, True)
        Me.txtlblCodeNumber.Size = New System.Drawing.Size(192, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblCodeNumber, OptionsSpelling3)
        Me.txtlblCodeNumber.TabIndex = 1
        Me.txtlblCodeNumber.TabStop = False
        Me.txtlblCodeNumber.ToolTip = "Manufacturer reference number"
        Me.txtlblCodeNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'memoComponentTitleUni
        '
        Me.memoComponentTitleUni.EditValue = ""
        Me.memoComponentTitleUni.Location = New System.Drawing.Point(7, 80)
        Me.memoComponentTitleUni.Margin = New System.Windows.Forms.Padding(4)
        Me.memoComponentTitleUni.Name = "memoComponentTitleUni"
        Me.memoComponentTitleUni.Properties.AdvancedModeOptions.Label = "Title"
        Me.memoComponentTitleUni.Properties.ReadOnly = True
        Me.memoComponentTitleUni.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoComponentTitleUni, True)
        Me.memoComponentTitleUni.Size = New System.Drawing.Size(615, 42)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoComponentTitleUni, OptionsSpelling4)
        Me.memoComponentTitleUni.TabIndex = 3
        Me.memoComponentTitleUni.TabStop = False
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(449, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(541, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'PanelControl1
        '
        Me.TablePanel1.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.cmbPartUnits)
        Me.PanelControl1.Controls.Add(Me.gboxRemarks)
        Me.PanelControl1.Controls.Add(Me.spinQuantity)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(4, 140)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel1.SetRow(Me.PanelControl1, 1)
        Me.PanelControl1.Size = New System.Drawing.Size(628, 345)
        Me.PanelControl1.TabIndex = 2
        '
        'cmbPartUnits
        '
        Me.cmbPartUnits.EditValue = ""
        Me.cmbPartUnits.Location = New System.Drawing.Point(95, 4)
        Me.cmbPartUnits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPartUnits.Name = "cmbPartUnits"
        Me.cmbPartUnits.Properties.AdvancedModeOptions.Label = "Unit"
        Me.cmbPartUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPartUnits.Properties.DropDownRows = 2
        Me.cmbPartUnits.Properties.ImmediatePopup = True
        Me.cmbPartUnits.Properties.Items.AddRange(New Object() {"Polish", "English"})
        Me.cmbPartUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPartUnits.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbPartUnits.Size = New System.Drawing.Size(527, 40)
        Me.cmbPartUnits.TabIndex = 1
        Me.cmbPartUnits.ToolTip = "Select predefined consumable or define new consumable"
        Me.cmbPartUnits.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxRemarks
        '
        Me.gboxRemarks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gboxRemarks.Controls.Add(Me.richRemarks)
        Me.gboxRemarks.Controls.Add(Me.txtlblCatalogueNumber)
        Me.gboxRemarks.Controls.Add(Me.chkEnclosePartDetails)
        Me.gboxRemarks.Controls.Add(Me.cbtEditPart)
        Me.gboxRemarks.Controls.Add(Me.chkEncloseCatalogueNumber)
        Me.gboxRemarks.Controls.Add(Me.chkEncloseCatalogueDetails)
        Me.gboxRemarks.Controls.Add(Me.LabelControl1)
        Me.gboxRemarks.Location = New System.Drawing.Point(6, 50)
        Me.gboxRemarks.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxRemarks.Name = "gboxRemarks"
        Me.gboxRemarks.Size = New System.Drawing.Size(617, 289)
        Me.gboxRemarks.TabIndex = 2
        Me.gboxRemarks.Text = "Remarks"
        '
        'richRemarks
        '
        Me.richRemarks.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.richRemarks.Appearance.Text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richRemarks.Appearance.Text.Options.UseFont = True
        Me.richRemarks.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.richRemarks.Location = New System.Drawing.Point(1, 145)
        Me.richRemarks.Margin = New System.Windows.Forms.Padding(4)
        Me.richRemarks.Name = "richRemarks"
        Me.richRemarks.Options.DocumentCapabilities.InlinePictures = DevExpress.XtraRichEdit.DocumentCapability.Disabled
        Me.richRemarks.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.richRemarks.ShowCaretInReadOnly = False
        Me.richRemarks.Size = New System.Drawing.Size(611, 138)
        Me.richRemarks.SpellChecker = Me.SpellCheckerPOL
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.richRemarks, OptionsSpelling6)
        Me.richRemarks.TabIndex = 3
        Me.richRemarks.Unit = DevExpress.Office.DocumentUnit.Document
        Me.richRemarks.Views.DraftView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        Me.richRemarks.Views.SimpleView.Padding = New DevExpress.Portable.PortablePadding(2, 4, 2, 0)
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'txtlblCatalogueNumber
        '
        Me.txtlblCatalogueNumber.Location = New System.Drawing.Point(200, 65)
        Me.txtlblCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtlblCatalogueNumber.Name = "txtlblCatalogueNumber"
        Me.txtlblCatalogueNumber.Properties.ReadOnly = True
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtlblCatalogueNumber, True)
        Me.txtlblCatalogueNumber.Size = New System.Drawing.Size(411, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtlblCatalogueNumber, OptionsSpelling1)
        Me.txtlblCatalogueNumber.TabIndex = 5
        Me.txtlblCatalogueNumber.TabStop = False
        Me.txtlblCatalogueNumber.ToolTip = "Catalogue number"
        Me.txtlblCatalogueNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'chkEnclosePartDetails
        '
        Me.chkEnclosePartDetails.Location = New System.Drawing.Point(6, 32)
        Me.chkEnclosePartDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnclosePartDetails.Name = "chkEnclosePartDetails"
        Me.chkEnclosePartDetails.Properties.Caption = "Enclose remarks from part details"
        Me.chkEnclosePartDetails.Size = New System.Drawing.Size(231, 24)
        Me.chkEnclosePartDetails.TabIndex = 0
        '
        'cbtEditPart
        '
        Me.cbtEditPart.ImageOptions.ImageIndex = 0
        Me.cbtEditPart.ImageOptions.ImageList = Me.imlIML
        Me.cbtEditPart.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtEditPart.Location = New System.Drawing.Point(245, 30)
        Me.cbtEditPart.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditPart.Name = "cbtEditPart"
        Me.cbtEditPart.Size = New System.Drawing.Size(29, 28)
        Me.cbtEditPart.TabIndex = 4
        Me.cbtEditPart.ToolTip = "Edit part details"
        Me.cbtEditPart.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imlIML.InsertImage(My.Resources.Resources.Tools_32, "Tools_32", GetType(My.Resources.Resources), 0)
        Me.imlIML.Images.SetKeyName(0, "Tools_32")
        '
        'chkEncloseCatalogueNumber
        '
        Me.chkEncloseCatalogueNumber.Location = New System.Drawing.Point(6, 64)
        Me.chkEncloseCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseCatalogueNumber.Name = "chkEncloseCatalogueNumber"
        Me.chkEncloseCatalogueNumber.Properties.Caption = "Enclose catalogue number"
        Me.chkEncloseCatalogueNumber.Size = New System.Drawing.Size(231, 24)
        Me.chkEncloseCatalogueNumber.TabIndex = 1
        '
        'chkEncloseCatalogueDetails
        '
        Me.chkEncloseCatalogueDetails.Location = New System.Drawing.Point(6, 96)
        Me.chkEncloseCatalogueDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEncloseCatalogueDetails.Name = "chkEncloseCatalogueDetails"
        Me.chkEncloseCatalogueDetails.Properties.Caption = "Enclose catalogue details"
        Me.chkEncloseCatalogueDetails.Size = New System.Drawing.Size(195, 24)
        Me.chkEncloseCatalogueDetails.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(6, 125)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl1.TabIndex = 16
        Me.LabelControl1.Text = "Remarks:"
        '
        'spinQuantity
        '
        Me.spinQuantity.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantity.Location = New System.Drawing.Point(7, 4)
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
        Me.spinQuantity.Size = New System.Drawing.Size(82, 40)
        Me.spinQuantity.TabIndex = 0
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
        Me.tabpanBase.Size = New System.Drawing.Size(636, 599)
        Me.tabpanBase.TabIndex = 4
        '
        'TablePanel1
        '
        Me.tabpanBase.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxGeneral)
        Me.TablePanel1.Controls.Add(Me.PanelControl1)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(0, 60)
        Me.TablePanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBase.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 136.4001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.TablePanel1.Size = New System.Drawing.Size(636, 489)
        Me.TablePanel1.TabIndex = 1
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 549)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(636, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'dlgROItemPARTNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 599)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgROItemPARTNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add part position to requisition order"
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.txtlblComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlblCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoComponentTitleUni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.cmbPartUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxRemarks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxRemarks.ResumeLayout(False)
        CType(Me.txtlblCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnclosePartDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEncloseCatalogueDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtlblComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblCodeNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents memoComponentTitleUni As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents spinQuantity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents gboxRemarks As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkEncloseCatalogueNumber As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEncloseCatalogueDetails As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtEditPart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents chkEnclosePartDetails As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtlblCatalogueNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblOwnerNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents richRemarks As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents cmbPartUnits As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
End Class
