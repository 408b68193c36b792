Partial Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject57 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject58 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject59 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject60 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject61 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject62 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject63 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject64 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject65 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject66 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject67 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject68 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject69 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject70 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject71 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject72 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentsManager))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.colMyUrgent = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gboxCommands = New DevExpress.XtraEditors.GroupControl()
        Me.cbtDeleteDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNewDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxSearch = New DevExpress.XtraEditors.GroupControl()
        Me.cmbDocKeywords = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocDescription = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocRefNo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkIsActiveOnly = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIsExpiryDate = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cbtSearchByActive = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpActiveOnlyDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbDocIncharged = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbUrgencyStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbDocGroups = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbtSearchByAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtShowAll = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtClearAllDocuments = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByExpiry = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSearchByDate = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpExpiryDate = New System.Windows.Forms.DateTimePicker()
        Me.dbgDocuments = New DevExpress.XtraGrid.GridControl()
        Me.popmnuDocuments = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.advgridvMainView = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.colDocumentName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colReferenceNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colGenerationDateTime = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVersionNumber = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVersionDate = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsExpiryDate = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colVersionMatrix = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colMYExpiryDate = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDocumentGroup = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colKeyWords = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDocumentGroupPrefix = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colLocation = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIncharged = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colModifiedBy = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colModifiedDateTime = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colExpiryDate = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsUrgent = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.colDocumentDescription = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.printsysDocuments = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentDocuments = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxCommands.SuspendLayout()
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxSearch.SuspendLayout()
        CType(Me.cmbDocKeywords.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocIncharged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUrgencyStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbgDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuDocuments.SuspendLayout()
        CType(Me.advgridvMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentDocuments.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'colMyUrgent
        '
        Me.colMyUrgent.AppearanceCell.Options.UseTextOptions = True
        Me.colMyUrgent.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMyUrgent.Caption = "Urgent"
        Me.colMyUrgent.FieldName = "colMyUrgent"
        Me.colMyUrgent.ImageOptions.ImageIndex = 0
        Me.colMyUrgent.MinWidth = 91
        Me.colMyUrgent.Name = "colMyUrgent"
        Me.colMyUrgent.OptionsColumn.AllowEdit = False
        Me.colMyUrgent.OptionsColumn.AllowFocus = False
        Me.colMyUrgent.OptionsColumn.AllowMove = False
        Me.colMyUrgent.OptionsColumn.AllowSize = False
        Me.colMyUrgent.OptionsColumn.FixedWidth = True
        Me.colMyUrgent.OptionsColumn.ReadOnly = True
        Me.colMyUrgent.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.colMyUrgent.Visible = True
        Me.colMyUrgent.Width = 91
        '
        'gboxCommands
        '
        Me.TablePanel2.SetColumn(Me.gboxCommands, 0)
        Me.gboxCommands.Controls.Add(Me.cbtDeleteDocument)
        Me.gboxCommands.Controls.Add(Me.cbtEditDocument)
        Me.gboxCommands.Controls.Add(Me.cbtNewDocument)
        Me.gboxCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxCommands.Location = New System.Drawing.Point(4, 4)
        Me.gboxCommands.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxCommands.Name = "gboxCommands"
        Me.TablePanel2.SetRow(Me.gboxCommands, 0)
        Me.gboxCommands.Size = New System.Drawing.Size(258, 200)
        Me.gboxCommands.TabIndex = 0
        Me.gboxCommands.Text = "Commands"
        '
        'cbtDeleteDocument
        '
        Me.cbtDeleteDocument.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDeleteDocument.Location = New System.Drawing.Point(10, 97)
        Me.cbtDeleteDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteDocument.Name = "cbtDeleteDocument"
        Me.cbtDeleteDocument.Size = New System.Drawing.Size(158, 28)
        Me.cbtDeleteDocument.TabIndex = 25
        Me.cbtDeleteDocument.Text = "Delete document"
        Me.cbtDeleteDocument.ToolTip = "Delete existing document"
        Me.cbtDeleteDocument.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditDocument
        '
        Me.cbtEditDocument.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEditDocument.Location = New System.Drawing.Point(10, 64)
        Me.cbtEditDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditDocument.Name = "cbtEditDocument"
        Me.cbtEditDocument.Size = New System.Drawing.Size(158, 28)
        Me.cbtEditDocument.TabIndex = 24
        Me.cbtEditDocument.Text = "Edit document"
        Me.cbtEditDocument.ToolTip = "Edit existing document"
        Me.cbtEditDocument.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtNewDocument
        '
        Me.cbtNewDocument.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtNewDocument.Location = New System.Drawing.Point(10, 31)
        Me.cbtNewDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewDocument.Name = "cbtNewDocument"
        Me.cbtNewDocument.Size = New System.Drawing.Size(158, 28)
        Me.cbtNewDocument.TabIndex = 23
        Me.cbtNewDocument.Text = "New document"
        Me.cbtNewDocument.ToolTip = "Define new document"
        Me.cbtNewDocument.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gboxSearch
        '
        Me.TablePanel2.SetColumn(Me.gboxSearch, 0)
        Me.gboxSearch.Controls.Add(Me.cmbDocKeywords)
        Me.gboxSearch.Controls.Add(Me.cmbDocDescription)
        Me.gboxSearch.Controls.Add(Me.cmbDocRefNo)
        Me.gboxSearch.Controls.Add(Me.cmbDocName)
        Me.gboxSearch.Controls.Add(Me.chkIsActiveOnly)
        Me.gboxSearch.Controls.Add(Me.chkIsExpiryDate)
        Me.gboxSearch.Controls.Add(Me.LabelControl6)
        Me.gboxSearch.Controls.Add(Me.LabelControl5)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByActive)
        Me.gboxSearch.Controls.Add(Me.dtpActiveOnlyDate)
        Me.gboxSearch.Controls.Add(Me.cmbDocIncharged)
        Me.gboxSearch.Controls.Add(Me.cmbUrgencyStatus)
        Me.gboxSearch.Controls.Add(Me.cmbDocGroups)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByAll)
        Me.gboxSearch.Controls.Add(Me.cbtShowAll)
        Me.gboxSearch.Controls.Add(Me.cbtClearAllDocuments)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByExpiry)
        Me.gboxSearch.Controls.Add(Me.cbtSearchByDate)
        Me.gboxSearch.Controls.Add(Me.dtpFromDate)
        Me.gboxSearch.Controls.Add(Me.dtpToDate)
        Me.gboxSearch.Controls.Add(Me.dtpExpiryDate)
        Me.gboxSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxSearch.Location = New System.Drawing.Point(4, 212)
        Me.gboxSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxSearch.Name = "gboxSearch"
        Me.TablePanel2.SetRow(Me.gboxSearch, 1)
        Me.gboxSearch.Size = New System.Drawing.Size(258, 566)
        Me.gboxSearch.TabIndex = 0
        Me.gboxSearch.Text = "Filters"
        '
        'cmbDocKeywords
        '
        Me.cmbDocKeywords.Location = New System.Drawing.Point(9, 176)
        Me.cmbDocKeywords.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocKeywords.Name = "cmbDocKeywords"
        Me.cmbDocKeywords.Properties.AdvancedModeOptions.Label = "Description"
        EditorButtonImageOptions6.Image = My.Resources.Resources.Loope_16
        Me.cmbDocKeywords.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDocKeywords.Properties.MaxLength = 20
        Me.cmbDocKeywords.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDocKeywords.Size = New System.Drawing.Size(244, 40)
        Me.cmbDocKeywords.TabIndex = 3
        Me.cmbDocKeywords.ToolTip = "Search by document keywords"
        '
        'cmbDocDescription
        '
        Me.cmbDocDescription.Location = New System.Drawing.Point(9, 128)
        Me.cmbDocDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocDescription.Name = "cmbDocDescription"
        Me.cmbDocDescription.Properties.AdvancedModeOptions.Label = "Description"
        EditorButtonImageOptions7.Image = My.Resources.Resources.Loope_16
        Me.cmbDocDescription.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDocDescription.Properties.MaxLength = 20
        Me.cmbDocDescription.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDocDescription.Size = New System.Drawing.Size(244, 40)
        Me.cmbDocDescription.TabIndex = 2
        Me.cmbDocDescription.ToolTip = "Search by document description"
        '
        'cmbDocRefNo
        '
        Me.cmbDocRefNo.Location = New System.Drawing.Point(9, 80)
        Me.cmbDocRefNo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocRefNo.Name = "cmbDocRefNo"
        Me.cmbDocRefNo.Properties.AdvancedModeOptions.Label = "Reference number"
        EditorButtonImageOptions8.Image = My.Resources.Resources.Loope_16
        Me.cmbDocRefNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDocRefNo.Properties.MaxLength = 20
        Me.cmbDocRefNo.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDocRefNo.Size = New System.Drawing.Size(244, 40)
        Me.cmbDocRefNo.TabIndex = 1
        '
        'cmbDocName
        '
        Me.cmbDocName.Location = New System.Drawing.Point(9, 32)
        Me.cmbDocName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocName.Name = "cmbDocName"
        Me.cmbDocName.Properties.AdvancedModeOptions.Label = "Name"
        EditorButtonImageOptions9.Image = My.Resources.Resources.Loope_16
        Me.cmbDocName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject57, SerializableAppearanceObject58, SerializableAppearanceObject59, SerializableAppearanceObject60, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDocName.Properties.MaxLength = 20
        Me.cmbDocName.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDocName.Size = New System.Drawing.Size(244, 40)
        Me.cmbDocName.TabIndex = 0
        '
        'chkIsActiveOnly
        '
        Me.chkIsActiveOnly.EditValue = True
        Me.chkIsActiveOnly.Location = New System.Drawing.Point(4, 367)
        Me.chkIsActiveOnly.Name = "chkIsActiveOnly"
        Me.chkIsActiveOnly.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActiveOnly.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsActiveOnly.Properties.Caption = "Active only"
        Me.chkIsActiveOnly.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsActiveOnly.Size = New System.Drawing.Size(99, 24)
        Me.chkIsActiveOnly.TabIndex = 10
        '
        'chkIsExpiryDate
        '
        Me.chkIsExpiryDate.EditValue = True
        Me.chkIsExpiryDate.Location = New System.Drawing.Point(4, 336)
        Me.chkIsExpiryDate.Name = "chkIsExpiryDate"
        Me.chkIsExpiryDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsExpiryDate.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsExpiryDate.Properties.Caption = "Expiry date"
        Me.chkIsExpiryDate.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIsExpiryDate.Size = New System.Drawing.Size(99, 24)
        Me.chkIsExpiryDate.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(4, 307)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(97, 16)
        Me.LabelControl6.TabIndex = 28
        Me.LabelControl6.Text = "To ver. date:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(4, 275)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(97, 16)
        Me.LabelControl5.TabIndex = 27
        Me.LabelControl5.Text = "From ver. date:"
        '
        'cbtSearchByActive
        '
        Me.cbtSearchByActive.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByActive.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByActive.Location = New System.Drawing.Point(226, 366)
        Me.cbtSearchByActive.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByActive.Name = "cbtSearchByActive"
        Me.cbtSearchByActive.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByActive.TabIndex = 12
        Me.cbtSearchByActive.ToolTip = "Search by document activity date"
        Me.cbtSearchByActive.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dtpActiveOnlyDate
        '
        Me.dtpActiveOnlyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpActiveOnlyDate.Location = New System.Drawing.Point(110, 368)
        Me.dtpActiveOnlyDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpActiveOnlyDate.Name = "dtpActiveOnlyDate"
        Me.dtpActiveOnlyDate.Size = New System.Drawing.Size(108, 23)
        Me.dtpActiveOnlyDate.TabIndex = 11
        Me.dtpActiveOnlyDate.Tag = "2"
        '
        'cmbDocIncharged
        '
        Me.cmbDocIncharged.Location = New System.Drawing.Point(9, 449)
        Me.cmbDocIncharged.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocIncharged.Name = "cmbDocIncharged"
        Me.cmbDocIncharged.Properties.AdvancedModeOptions.Label = "Incharged"
        EditorButtonImageOptions10.Image = My.Resources.Resources.Loope_16
        Me.cmbDocIncharged.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject61, SerializableAppearanceObject62, SerializableAppearanceObject63, SerializableAppearanceObject64, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDocIncharged.Properties.Sorted = True
        Me.cmbDocIncharged.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbDocIncharged.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDocIncharged.Size = New System.Drawing.Size(243, 40)
        Me.cmbDocIncharged.TabIndex = 14
        Me.cmbDocIncharged.ToolTip = "Search by document incharged person"
        '
        'cmbUrgencyStatus
        '
        Me.cmbUrgencyStatus.Location = New System.Drawing.Point(9, 401)
        Me.cmbUrgencyStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbUrgencyStatus.Name = "cmbUrgencyStatus"
        Me.cmbUrgencyStatus.Properties.AdvancedModeOptions.Label = "Priority"
        EditorButtonImageOptions11.Image = My.Resources.Resources.Loope_16
        Me.cmbUrgencyStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject65, SerializableAppearanceObject66, SerializableAppearanceObject67, SerializableAppearanceObject68, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbUrgencyStatus.Properties.Items.AddRange(New Object() {"All", "Not urgent", "Urgent"})
        Me.cmbUrgencyStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbUrgencyStatus.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbUrgencyStatus.Size = New System.Drawing.Size(243, 40)
        Me.cmbUrgencyStatus.TabIndex = 13
        Me.cmbUrgencyStatus.ToolTip = "Search by document urgency status"
        '
        'cmbDocGroups
        '
        Me.cmbDocGroups.Location = New System.Drawing.Point(9, 224)
        Me.cmbDocGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDocGroups.Name = "cmbDocGroups"
        Me.cmbDocGroups.Properties.AdvancedModeOptions.Label = "Group"
        EditorButtonImageOptions12.Image = My.Resources.Resources.Loope_16
        Me.cmbDocGroups.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject69, SerializableAppearanceObject70, SerializableAppearanceObject71, SerializableAppearanceObject72, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbDocGroups.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbDocGroups.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbDocGroups.Size = New System.Drawing.Size(244, 40)
        Me.cmbDocGroups.TabIndex = 4
        Me.cmbDocGroups.ToolTip = "Search by document group"
        '
        'cbtSearchByAll
        '
        Me.cbtSearchByAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtSearchByAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtSearchByAll.Location = New System.Drawing.Point(94, 532)
        Me.cbtSearchByAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByAll.Name = "cbtSearchByAll"
        Me.cbtSearchByAll.Size = New System.Drawing.Size(155, 28)
        Me.cbtSearchByAll.TabIndex = 15
        Me.cbtSearchByAll.Text = "Search all filters"
        Me.cbtSearchByAll.ToolTip = "Search document by all criteria"
        Me.cbtSearchByAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtShowAll
        '
        Me.cbtShowAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtShowAll.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtShowAll.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtShowAll.Location = New System.Drawing.Point(7, 532)
        Me.cbtShowAll.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtShowAll.Name = "cbtShowAll"
        Me.cbtShowAll.Size = New System.Drawing.Size(80, 28)
        Me.cbtShowAll.TabIndex = 16
        Me.cbtShowAll.Text = "Show all"
        Me.cbtShowAll.ToolTip = "Show all documents"
        Me.cbtShowAll.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtClearAllDocuments
        '
        Me.cbtClearAllDocuments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtClearAllDocuments.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtClearAllDocuments.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtClearAllDocuments.Location = New System.Drawing.Point(7, 499)
        Me.cbtClearAllDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClearAllDocuments.Name = "cbtClearAllDocuments"
        Me.cbtClearAllDocuments.Size = New System.Drawing.Size(80, 28)
        Me.cbtClearAllDocuments.TabIndex = 17
        Me.cbtClearAllDocuments.Text = "Clear all"
        Me.cbtClearAllDocuments.ToolTip = "Clear all filters"
        Me.cbtClearAllDocuments.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByExpiry
        '
        Me.cbtSearchByExpiry.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByExpiry.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByExpiry.Location = New System.Drawing.Point(226, 334)
        Me.cbtSearchByExpiry.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByExpiry.Name = "cbtSearchByExpiry"
        Me.cbtSearchByExpiry.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByExpiry.TabIndex = 15
        Me.cbtSearchByExpiry.ToolTip = "Search by document expiry date"
        Me.cbtSearchByExpiry.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtSearchByDate
        '
        Me.cbtSearchByDate.ImageOptions.Image = My.Resources.Resources.Loope_16
        Me.cbtSearchByDate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtSearchByDate.Location = New System.Drawing.Point(226, 286)
        Me.cbtSearchByDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSearchByDate.Name = "cbtSearchByDate"
        Me.cbtSearchByDate.Size = New System.Drawing.Size(27, 28)
        Me.cbtSearchByDate.TabIndex = 7
        Me.cbtSearchByDate.ToolTip = "Search by document version date"
        Me.cbtSearchByDate.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(110, 272)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(108, 23)
        Me.dtpFromDate.TabIndex = 5
        '
        'dtpToDate
        '
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(110, 304)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(108, 23)
        Me.dtpToDate.TabIndex = 6
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpiryDate.Location = New System.Drawing.Point(110, 336)
        Me.dtpExpiryDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Size = New System.Drawing.Size(108, 23)
        Me.dtpExpiryDate.TabIndex = 9
        Me.dtpExpiryDate.Tag = "2"
        '
        'dbgDocuments
        '
        Me.dbgDocuments.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.dbgDocuments.ContextMenuStrip = Me.popmnuDocuments
        Me.dbgDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbgDocuments.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgDocuments.Location = New System.Drawing.Point(2, 28)
        Me.dbgDocuments.MainView = Me.advgridvMainView
        Me.dbgDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.dbgDocuments.Name = "dbgDocuments"
        Me.dbgDocuments.Size = New System.Drawing.Size(903, 746)
        Me.dbgDocuments.TabIndex = 0
        Me.dbgDocuments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.advgridvMainView})
        '
        'popmnuDocuments
        '
        Me.popmnuDocuments.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDocument, Me.ToolStripSeparator1, Me.NewDocument, Me.EditDocument, Me.DeleteDocument})
        Me.popmnuDocuments.Name = "popmnuPositions"
        Me.popmnuDocuments.Size = New System.Drawing.Size(198, 114)
        '
        'ViewDocument
        '
        Me.ViewDocument.Image = My.Resources.Resources.Info_32
        Me.ViewDocument.Name = "ViewDocument"
        Me.ViewDocument.Size = New System.Drawing.Size(197, 26)
        Me.ViewDocument.Text = "View document"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'NewDocument
        '
        Me.NewDocument.Image = My.Resources.Resources.Doc_32_New
        Me.NewDocument.Name = "NewDocument"
        Me.NewDocument.Size = New System.Drawing.Size(197, 26)
        Me.NewDocument.Text = "New document"
        '
        'EditDocument
        '
        Me.EditDocument.Image = My.Resources.Resources.Wheel_24
        Me.EditDocument.Name = "EditDocument"
        Me.EditDocument.Size = New System.Drawing.Size(197, 26)
        Me.EditDocument.Text = "Edit document"
        '
        'DeleteDocument
        '
        Me.DeleteDocument.Image = My.Resources.Resources.Cross_32
        Me.DeleteDocument.Name = "DeleteDocument"
        Me.DeleteDocument.Size = New System.Drawing.Size(197, 26)
        Me.DeleteDocument.Text = "Delete document"
        '
        'advgridvMainView
        '
        Me.advgridvMainView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.advgridvMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.advgridvMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.advgridvMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.advgridvMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.advgridvMainView.Appearance.Row.Options.UseBackColor = True
        Me.advgridvMainView.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand1})
        Me.advgridvMainView.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colItemStamp, Me.colMyUrgent, Me.colReferenceNumber, Me.colDocumentName, Me.colVersionNumber, Me.colVersionDate, Me.colMYExpiryDate, Me.colDocumentGroup, Me.colDocumentDescription, Me.colKeyWords, Me.colGenerationDateTime, Me.colVersionMatrix, Me.colDocumentGroupPrefix, Me.colLocation, Me.colIncharged, Me.colModifiedBy, Me.colModifiedDateTime, Me.colIsExpiryDate, Me.colExpiryDate, Me.colIsUrgent, Me.colIsDeleted})
        Me.advgridvMainView.DetailHeight = 431
        Me.advgridvMainView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.advgridvMainView.GridControl = Me.dbgDocuments
        Me.advgridvMainView.GroupCount = 1
        Me.advgridvMainView.Images = Me.imlIML
        Me.advgridvMainView.Name = "advgridvMainView"
        Me.advgridvMainView.OptionsBehavior.AutoExpandAllGroups = True
        Me.advgridvMainView.OptionsBehavior.Editable = False
        Me.advgridvMainView.OptionsBehavior.ReadOnly = True
        Me.advgridvMainView.OptionsCustomization.AllowBandMoving = False
        Me.advgridvMainView.OptionsCustomization.AllowColumnMoving = False
        Me.advgridvMainView.OptionsCustomization.AllowGroup = False
        Me.advgridvMainView.OptionsCustomization.AllowQuickHideColumns = False
        Me.advgridvMainView.OptionsFind.AlwaysVisible = True
        Me.advgridvMainView.OptionsMenu.EnableColumnMenu = False
        Me.advgridvMainView.OptionsPrint.PrintPreview = True
        Me.advgridvMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.advgridvMainView.OptionsSelection.UseIndicatorForSelection = False
        Me.advgridvMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateFocusedItem
        Me.advgridvMainView.OptionsView.ColumnAutoWidth = True
        Me.advgridvMainView.OptionsView.EnableAppearanceEvenRow = True
        Me.advgridvMainView.OptionsView.ShowIndicator = False
        Me.advgridvMainView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.advgridvMainView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDocumentGroup, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'gridBand1
        '
        Me.gridBand1.Caption = "Documents"
        Me.gridBand1.Columns.Add(Me.colDocumentName)
        Me.gridBand1.Columns.Add(Me.colReferenceNumber)
        Me.gridBand1.Columns.Add(Me.colMyUrgent)
        Me.gridBand1.Columns.Add(Me.colItemStamp)
        Me.gridBand1.Columns.Add(Me.colGenerationDateTime)
        Me.gridBand1.Columns.Add(Me.colVersionNumber)
        Me.gridBand1.Columns.Add(Me.colVersionDate)
        Me.gridBand1.Columns.Add(Me.colIsExpiryDate)
        Me.gridBand1.Columns.Add(Me.colVersionMatrix)
        Me.gridBand1.Columns.Add(Me.colMYExpiryDate)
        Me.gridBand1.Columns.Add(Me.colDocumentGroup)
        Me.gridBand1.Columns.Add(Me.colKeyWords)
        Me.gridBand1.Columns.Add(Me.colDocumentGroupPrefix)
        Me.gridBand1.Columns.Add(Me.colLocation)
        Me.gridBand1.Columns.Add(Me.colIncharged)
        Me.gridBand1.Columns.Add(Me.colModifiedBy)
        Me.gridBand1.Columns.Add(Me.colModifiedDateTime)
        Me.gridBand1.Columns.Add(Me.colExpiryDate)
        Me.gridBand1.Columns.Add(Me.colIsUrgent)
        Me.gridBand1.Columns.Add(Me.colIsDeleted)
        Me.gridBand1.Columns.Add(Me.colDocumentDescription)
        Me.gridBand1.MinWidth = 1166
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.OptionsBand.AllowMove = False
        Me.gridBand1.OptionsBand.AllowPress = False
        Me.gridBand1.OptionsBand.AllowSize = False
        Me.gridBand1.OptionsBand.FixedWidth = True
        Me.gridBand1.VisibleIndex = 0
        Me.gridBand1.Width = 1193
        '
        'colDocumentName
        '
        Me.colDocumentName.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.colDocumentName.AppearanceCell.ForeColor = System.Drawing.Color.Blue
        Me.colDocumentName.AppearanceCell.Options.UseFont = True
        Me.colDocumentName.AppearanceCell.Options.UseForeColor = True
        Me.colDocumentName.FieldName = "DocumentName"
        Me.colDocumentName.MinWidth = 326
        Me.colDocumentName.Name = "colDocumentName"
        Me.colDocumentName.OptionsColumn.FixedWidth = True
        Me.colDocumentName.Visible = True
        Me.colDocumentName.Width = 351
        '
        'colReferenceNumber
        '
        Me.colReferenceNumber.Caption = "Reference number"
        Me.colReferenceNumber.FieldName = "ReferenceNumber"
        Me.colReferenceNumber.MinWidth = 116
        Me.colReferenceNumber.Name = "colReferenceNumber"
        Me.colReferenceNumber.OptionsColumn.AllowEdit = False
        Me.colReferenceNumber.OptionsColumn.AllowFocus = False
        Me.colReferenceNumber.OptionsColumn.AllowMove = False
        Me.colReferenceNumber.OptionsColumn.AllowShowHide = False
        Me.colReferenceNumber.OptionsColumn.AllowSize = False
        Me.colReferenceNumber.OptionsColumn.FixedWidth = True
        Me.colReferenceNumber.OptionsColumn.ReadOnly = True
        Me.colReferenceNumber.Visible = True
        Me.colReferenceNumber.Width = 116
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colGenerationDateTime
        '
        Me.colGenerationDateTime.FieldName = "GenerationDateTime"
        Me.colGenerationDateTime.MinWidth = 24
        Me.colGenerationDateTime.Name = "colGenerationDateTime"
        Me.colGenerationDateTime.Width = 132
        '
        'colVersionNumber
        '
        Me.colVersionNumber.FieldName = "VersionNumber"
        Me.colVersionNumber.MinWidth = 99
        Me.colVersionNumber.Name = "colVersionNumber"
        Me.colVersionNumber.OptionsColumn.FixedWidth = True
        Me.colVersionNumber.Visible = True
        Me.colVersionNumber.Width = 99
        '
        'colVersionDate
        '
        Me.colVersionDate.AppearanceCell.Options.UseTextOptions = True
        Me.colVersionDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVersionDate.FieldName = "VersionDate"
        Me.colVersionDate.MinWidth = 105
        Me.colVersionDate.Name = "colVersionDate"
        Me.colVersionDate.OptionsColumn.FixedWidth = True
        Me.colVersionDate.Visible = True
        Me.colVersionDate.Width = 105
        '
        'colIsExpiryDate
        '
        Me.colIsExpiryDate.FieldName = "IsExpiryDate"
        Me.colIsExpiryDate.MinWidth = 17
        Me.colIsExpiryDate.Name = "colIsExpiryDate"
        Me.colIsExpiryDate.Width = 21
        '
        'colVersionMatrix
        '
        Me.colVersionMatrix.FieldName = "VersionMatrix"
        Me.colVersionMatrix.MinWidth = 24
        Me.colVersionMatrix.Name = "colVersionMatrix"
        Me.colVersionMatrix.Width = 90
        '
        'colMYExpiryDate
        '
        Me.colMYExpiryDate.AppearanceCell.Options.UseTextOptions = True
        Me.colMYExpiryDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMYExpiryDate.Caption = "Expiry date"
        Me.colMYExpiryDate.FieldName = "colMYExpiryDate"
        Me.colMYExpiryDate.MinWidth = 105
        Me.colMYExpiryDate.Name = "colMYExpiryDate"
        Me.colMYExpiryDate.OptionsColumn.AllowMove = False
        Me.colMYExpiryDate.OptionsColumn.FixedWidth = True
        Me.colMYExpiryDate.UnboundType = DevExpress.Data.UnboundColumnType.DateTime
        Me.colMYExpiryDate.Visible = True
        Me.colMYExpiryDate.Width = 105
        '
        'colDocumentGroup
        '
        Me.colDocumentGroup.FieldName = "DocumentGroup"
        Me.colDocumentGroup.MinWidth = 122
        Me.colDocumentGroup.Name = "colDocumentGroup"
        Me.colDocumentGroup.OptionsColumn.AllowMove = False
        Me.colDocumentGroup.OptionsColumn.FixedWidth = True
        Me.colDocumentGroup.Visible = True
        Me.colDocumentGroup.Width = 326
        '
        'colKeyWords
        '
        Me.colKeyWords.FieldName = "KeyWords"
        Me.colKeyWords.MinWidth = 234
        Me.colKeyWords.Name = "colKeyWords"
        Me.colKeyWords.Width = 368
        '
        'colDocumentGroupPrefix
        '
        Me.colDocumentGroupPrefix.FieldName = "DocumentGroupPrefix"
        Me.colDocumentGroupPrefix.MinWidth = 24
        Me.colDocumentGroupPrefix.Name = "colDocumentGroupPrefix"
        Me.colDocumentGroupPrefix.Width = 140
        '
        'colLocation
        '
        Me.colLocation.FieldName = "Location"
        Me.colLocation.MinWidth = 24
        Me.colLocation.Name = "colLocation"
        Me.colLocation.Width = 87
        '
        'colIncharged
        '
        Me.colIncharged.FieldName = "Incharged"
        Me.colIncharged.MinWidth = 24
        Me.colIncharged.Name = "colIncharged"
        Me.colIncharged.Width = 87
        '
        'colModifiedBy
        '
        Me.colModifiedBy.FieldName = "ModifiedBy"
        Me.colModifiedBy.MinWidth = 24
        Me.colModifiedBy.Name = "colModifiedBy"
        Me.colModifiedBy.Width = 87
        '
        'colModifiedDateTime
        '
        Me.colModifiedDateTime.FieldName = "ModifiedDateTime"
        Me.colModifiedDateTime.MinWidth = 24
        Me.colModifiedDateTime.Name = "colModifiedDateTime"
        Me.colModifiedDateTime.Width = 116
        '
        'colExpiryDate
        '
        Me.colExpiryDate.FieldName = "ExpiryDate"
        Me.colExpiryDate.MinWidth = 24
        Me.colExpiryDate.Name = "colExpiryDate"
        Me.colExpiryDate.Width = 87
        '
        'colIsUrgent
        '
        Me.colIsUrgent.FieldName = "IsUrgent"
        Me.colIsUrgent.MinWidth = 24
        Me.colIsUrgent.Name = "colIsUrgent"
        Me.colIsUrgent.Width = 87
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colDocumentDescription
        '
        Me.colDocumentDescription.FieldName = "DocumentDescription"
        Me.colDocumentDescription.MinWidth = 875
        Me.colDocumentDescription.Name = "colDocumentDescription"
        Me.colDocumentDescription.RowIndex = 1
        Me.colDocumentDescription.Width = 1191
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Urgent_16.png")
        Me.imlIML.Images.SetKeyName(1, "Transparent_48.png")
        Me.imlIML.Images.SetKeyName(2, "Green Glossy.png")
        '
        'ttInfo
        '
        Me.ttInfo.AutoPopDelay = 5000
        Me.ttInfo.InitialDelay = 2000
        Me.ttInfo.ReshowDelay = 100
        Me.ttInfo.ShowAlways = True
        '
        'printsysDocuments
        '
        Me.printsysDocuments.Links.AddRange(New Object() {Me.PrintableComponentDocuments})
        '
        'PrintableComponentDocuments
        '
        Me.PrintableComponentDocuments.Component = Me.dbgDocuments
        '
        'PrintableComponentDocuments.ImageCollection
        '
        Me.PrintableComponentDocuments.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentDocuments.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentDocuments.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_120x24, "VOYAGER_120x24", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentDocuments.ImageCollection.Images.SetKeyName(0, "VOYAGER_120x24")
        Me.PrintableComponentDocuments.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentDocuments.PrintingSystemBase = Me.printsysDocuments
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 266.08!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 44.32!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.TablePanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 187.5999!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1179, 782)
        Me.tabpanBase.TabIndex = 17
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 1)
        Me.gboxX.Controls.Add(Me.dbgDocuments)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 2, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Print documents list", 1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand groups", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "Expand or collapse all groups", 0, True, Nothing, True, True, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(269, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(907, 776)
        Me.gboxX.TabIndex = 18
        Me.gboxX.Text = "Documents"
        '
        'TablePanel2
        '
        Me.tabpanBase.SetColumn(Me.TablePanel2, 0)
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 5.0!)})
        Me.TablePanel2.Controls.Add(Me.gboxCommands)
        Me.TablePanel2.Controls.Add(Me.gboxSearch)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(0, 0)
        Me.TablePanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TablePanel2.Name = "TablePanel2"
        Me.tabpanBase.SetRow(Me.TablePanel2, 0)
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 150.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 573.998!)})
        Me.TablePanel2.Size = New System.Drawing.Size(266, 782)
        Me.TablePanel2.TabIndex = 0
        '
        'frmDocumentsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 782)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmDocumentsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1181, 678)
        Me.Name = "frmDocumentsManager"
        Me.Text = "Documents manager"
        CType(Me.gboxCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxCommands.ResumeLayout(False)
        CType(Me.gboxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxSearch.ResumeLayout(False)
        CType(Me.cmbDocKeywords.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocRefNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocIncharged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUrgencyStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbgDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuDocuments.ResumeLayout(False)
        CType(Me.advgridvMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentDocuments.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
