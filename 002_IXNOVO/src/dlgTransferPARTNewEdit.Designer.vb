<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTransferPARTNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz ją modyfikować, używając Projektanta formularzy systemu Windows.
    'Nie modyfikuj jej przy użyciu edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling3 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling4 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling5 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling6 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling7 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling8 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling9 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling10 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim OptionsSpelling11 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTransferPARTNewEdit))
        Me.tabpanBaseH = New DevExpress.Utils.Layout.TablePanel()
        Me.TablePanel1 = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxReturnDetails = New DevExpress.XtraEditors.GroupControl()
        Me.chkReturnCompleted = New DevExpress.XtraEditors.CheckEdit()
        Me.dtpReturnDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtPartReturnedUnit = New DevExpress.XtraEditors.TextEdit()
        Me.spinQuantityReturned = New DevExpress.XtraEditors.SpinEdit()
        Me.gboxTransferDetails = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.txtPartTransferredUnit = New DevExpress.XtraEditors.TextEdit()
        Me.spinQuantityTransferred = New DevExpress.XtraEditors.SpinEdit()
        Me.txtCatalogueNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtOwnerNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtComponentNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodeNumber = New DevExpress.XtraEditors.TextEdit()
        Me.memoPartTransferredTitle = New DevExpress.XtraEditors.MemoEdit()
        Me.memTransferRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lookupToVesselDepartment = New DevExpress.XtraEditors.LookUpEdit()
        Me.dtpTransferDate = New DevExpress.XtraEditors.DateEdit()
        Me.lookupToVessel = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtTranferredBy = New DevExpress.XtraEditors.TextEdit()
        Me.txtFromVesselDepartment = New DevExpress.XtraEditors.TextEdit()
        Me.txtFromVessel = New DevExpress.XtraEditors.TextEdit()
        Me.cmbTransferType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbTransferItemType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtTransferChangesLog = New DevExpress.XtraEditors.SimpleButton()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.tabpanBaseH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBaseH.SuspendLayout()
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel1.SuspendLayout()
        CType(Me.gboxReturnDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxReturnDetails.SuspendLayout()
        CType(Me.chkReturnCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpReturnDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpReturnDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartReturnedUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantityReturned.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTransferDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTransferDetails.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtPartTransferredUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQuantityTransferred.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoPartTransferredTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memTransferRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.lookupToVesselDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTransferDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTransferDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupToVessel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTranferredBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromVesselDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromVessel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTransferType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTransferItemType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBaseH
        '
        Me.tabpanBaseH.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBaseH.Controls.Add(Me.TablePanel1)
        Me.tabpanBaseH.Controls.Add(Me.panHeader)
        Me.tabpanBaseH.Controls.Add(Me.StackPanel1)
        Me.tabpanBaseH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBaseH.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBaseH.Name = "tabpanBaseH"
        Me.tabpanBaseH.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBaseH.Size = New System.Drawing.Size(704, 757)
        Me.tabpanBaseH.TabIndex = 1
        '
        'TablePanel1
        '
        Me.tabpanBaseH.SetColumn(Me.TablePanel1, 0)
        Me.TablePanel1.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel1.Controls.Add(Me.gboxReturnDetails)
        Me.TablePanel1.Controls.Add(Me.gboxTransferDetails)
        Me.TablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel1.Location = New System.Drawing.Point(3, 63)
        Me.TablePanel1.Name = "TablePanel1"
        Me.tabpanBaseH.SetRow(Me.TablePanel1, 1)
        Me.TablePanel1.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 557.997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 132.4!)})
        Me.TablePanel1.Size = New System.Drawing.Size(698, 641)
        Me.TablePanel1.TabIndex = 2
        '
        'gboxReturnDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxReturnDetails, 0)
        Me.gboxReturnDetails.Controls.Add(Me.chkReturnCompleted)
        Me.gboxReturnDetails.Controls.Add(Me.dtpReturnDate)
        Me.gboxReturnDetails.Controls.Add(Me.txtPartReturnedUnit)
        Me.gboxReturnDetails.Controls.Add(Me.spinQuantityReturned)
        Me.gboxReturnDetails.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxReturnDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxReturnDetails.Location = New System.Drawing.Point(3, 561)
        Me.gboxReturnDetails.Name = "gboxReturnDetails"
        Me.TablePanel1.SetRow(Me.gboxReturnDetails, 1)
        Me.gboxReturnDetails.Size = New System.Drawing.Size(692, 77)
        Me.gboxReturnDetails.TabIndex = 6
        Me.gboxReturnDetails.Text = "Return details"
        '
        'chkReturnCompleted
        '
        Me.chkReturnCompleted.Location = New System.Drawing.Point(355, 32)
        Me.chkReturnCompleted.Name = "chkReturnCompleted"
        Me.chkReturnCompleted.Properties.Appearance.Options.UseTextOptions = True
        Me.chkReturnCompleted.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkReturnCompleted.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.chkReturnCompleted.Properties.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkReturnCompleted.Properties.Caption = "Return completed"
        Me.chkReturnCompleted.Size = New System.Drawing.Size(109, 36)
        Me.chkReturnCompleted.TabIndex = 1
        '
        'dtpReturnDate
        '
        Me.dtpReturnDate.EditValue = Nothing
        Me.dtpReturnDate.Location = New System.Drawing.Point(470, 31)
        Me.dtpReturnDate.Name = "dtpReturnDate"
        Me.dtpReturnDate.Properties.AdvancedModeOptions.Label = "Planned return date"
        Me.dtpReturnDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpReturnDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpReturnDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpReturnDate.Size = New System.Drawing.Size(211, 40)
        Me.dtpReturnDate.TabIndex = 2
        '
        'txtPartReturnedUnit
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtPartReturnedUnit, False)
        Me.txtPartReturnedUnit.Location = New System.Drawing.Point(120, 31)
        Me.txtPartReturnedUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartReturnedUnit.Name = "txtPartReturnedUnit"
        Me.txtPartReturnedUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.txtPartReturnedUnit.Properties.ReadOnly = True
        Me.txtPartReturnedUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtPartReturnedUnit, True)
        Me.txtPartReturnedUnit.Size = New System.Drawing.Size(227, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtPartReturnedUnit, OptionsSpelling1)
        Me.txtPartReturnedUnit.TabIndex = 137
        Me.txtPartReturnedUnit.TabStop = False
        '
        'spinQuantityReturned
        '
        Me.spinQuantityReturned.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinQuantityReturned.Location = New System.Drawing.Point(11, 32)
        Me.spinQuantityReturned.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinQuantityReturned.Name = "spinQuantityReturned"
        Me.spinQuantityReturned.Properties.AdvancedModeOptions.Label = "Returned"
        Me.spinQuantityReturned.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinQuantityReturned.Properties.Appearance.Options.UseTextOptions = True
        Me.spinQuantityReturned.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinQuantityReturned.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantityReturned.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantityReturned.Properties.IsFloatValue = False
        Me.spinQuantityReturned.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinQuantityReturned.Properties.MaskSettings.Set("mask", "N0")
        Me.spinQuantityReturned.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinQuantityReturned.Properties.MaxLength = 6
        Me.spinQuantityReturned.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinQuantityReturned.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinQuantityReturned.Size = New System.Drawing.Size(102, 40)
        Me.spinQuantityReturned.TabIndex = 0
        '
        'gboxTransferDetails
        '
        Me.TablePanel1.SetColumn(Me.gboxTransferDetails, 0)
        Me.gboxTransferDetails.Controls.Add(Me.TablePanel2)
        Me.gboxTransferDetails.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxTransferDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxTransferDetails.Location = New System.Drawing.Point(3, 3)
        Me.gboxTransferDetails.Name = "gboxTransferDetails"
        Me.TablePanel1.SetRow(Me.gboxTransferDetails, 0)
        Me.gboxTransferDetails.Size = New System.Drawing.Size(692, 552)
        Me.gboxTransferDetails.TabIndex = 4
        Me.gboxTransferDetails.Text = "Transfer details"
        '
        'TablePanel2
        '
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.PanelControl2)
        Me.TablePanel2.Controls.Add(Me.memTransferRemarks)
        Me.TablePanel2.Controls.Add(Me.PanelControl1)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(2, 28)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 202.8002!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 153.2001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 166.0001!)})
        Me.TablePanel2.Size = New System.Drawing.Size(688, 522)
        Me.TablePanel2.TabIndex = 0
        '
        'PanelControl2
        '
        Me.TablePanel2.SetColumn(Me.PanelControl2, 0)
        Me.PanelControl2.Controls.Add(Me.txtPartTransferredUnit)
        Me.PanelControl2.Controls.Add(Me.spinQuantityTransferred)
        Me.PanelControl2.Controls.Add(Me.txtCatalogueNumber)
        Me.PanelControl2.Controls.Add(Me.txtOwnerNumber)
        Me.PanelControl2.Controls.Add(Me.txtComponentNumber)
        Me.PanelControl2.Controls.Add(Me.txtCodeNumber)
        Me.PanelControl2.Controls.Add(Me.memoPartTransferredTitle)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(3, 206)
        Me.PanelControl2.Name = "PanelControl2"
        Me.TablePanel2.SetRow(Me.PanelControl2, 1)
        Me.PanelControl2.Size = New System.Drawing.Size(682, 147)
        Me.PanelControl2.TabIndex = 3
        '
        'txtPartTransferredUnit
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtPartTransferredUnit, False)
        Me.txtPartTransferredUnit.Location = New System.Drawing.Point(115, 102)
        Me.txtPartTransferredUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPartTransferredUnit.Name = "txtPartTransferredUnit"
        Me.txtPartTransferredUnit.Properties.AdvancedModeOptions.Label = "Unit"
        Me.txtPartTransferredUnit.Properties.ReadOnly = True
        Me.txtPartTransferredUnit.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtPartTransferredUnit, True)
        Me.txtPartTransferredUnit.Size = New System.Drawing.Size(227, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtPartTransferredUnit, OptionsSpelling2)
        Me.txtPartTransferredUnit.TabIndex = 133
        Me.txtPartTransferredUnit.TabStop = False
        '
        'spinQuantityTransferred
        '
        Me.spinQuantityTransferred.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantityTransferred.Location = New System.Drawing.Point(6, 102)
        Me.spinQuantityTransferred.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.spinQuantityTransferred.Name = "spinQuantityTransferred"
        Me.spinQuantityTransferred.Properties.AdvancedModeOptions.Label = "Transferred"
        Me.spinQuantityTransferred.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.spinQuantityTransferred.Properties.Appearance.Options.UseTextOptions = True
        Me.spinQuantityTransferred.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinQuantityTransferred.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantityTransferred.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinQuantityTransferred.Properties.IsFloatValue = False
        Me.spinQuantityTransferred.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.spinQuantityTransferred.Properties.MaskSettings.Set("mask", "N0")
        Me.spinQuantityTransferred.Properties.MaskSettings.Set("showPlaceholders", False)
        Me.spinQuantityTransferred.Properties.MaxLength = 6
        Me.spinQuantityTransferred.Properties.MaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spinQuantityTransferred.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQuantityTransferred.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.spinQuantityTransferred.Size = New System.Drawing.Size(102, 40)
        Me.spinQuantityTransferred.TabIndex = 0
        '
        'txtCatalogueNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtCatalogueNumber, False)
        Me.txtCatalogueNumber.Location = New System.Drawing.Point(350, 6)
        Me.txtCatalogueNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCatalogueNumber.Name = "txtCatalogueNumber"
        Me.txtCatalogueNumber.Properties.AdvancedModeOptions.Label = "Catalogue number"
        Me.txtCatalogueNumber.Properties.ReadOnly = True
        Me.txtCatalogueNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtCatalogueNumber, True)
        Me.txtCatalogueNumber.Size = New System.Drawing.Size(164, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtCatalogueNumber, OptionsSpelling3)
        Me.txtCatalogueNumber.TabIndex = 27
        Me.txtCatalogueNumber.TabStop = False
        Me.txtCatalogueNumber.ToolTip = "Catalogue number"
        Me.txtCatalogueNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtOwnerNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtOwnerNumber, False)
        Me.txtOwnerNumber.Location = New System.Drawing.Point(522, 6)
        Me.txtOwnerNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOwnerNumber.Name = "txtOwnerNumber"
        Me.txtOwnerNumber.Properties.AdvancedModeOptions.Label = "Company number"
        Me.txtOwnerNumber.Properties.ReadOnly = True
        Me.txtOwnerNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtOwnerNumber, True)
        Me.txtOwnerNumber.Size = New System.Drawing.Size(154, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtOwnerNumber, OptionsSpelling4)
        Me.txtOwnerNumber.TabIndex = 28
        Me.txtOwnerNumber.TabStop = False
        Me.txtOwnerNumber.ToolTip = "Owner number"
        Me.txtOwnerNumber.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'txtComponentNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtComponentNumber, False)
        Me.txtComponentNumber.Location = New System.Drawing.Point(6, 6)
        Me.txtComponentNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComponentNumber.Name = "txtComponentNumber"
        Me.txtComponentNumber.Properties.AdvancedModeOptions.Label = "Part number"
        Me.txtComponentNumber.Properties.ReadOnly = True
        Me.txtComponentNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtComponentNumber, True)
        Me.txtComponentNumber.Size = New System.Drawing.Size(164, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtComponentNumber, OptionsSpelling5)
        Me.txtComponentNumber.TabIndex = 25
        Me.txtComponentNumber.TabStop = False
        '
        'txtCodeNumber
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtCodeNumber, False)
        Me.txtCodeNumber.Location = New System.Drawing.Point(178, 6)
        Me.txtCodeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodeNumber.Name = "txtCodeNumber"
        Me.txtCodeNumber.Properties.AdvancedModeOptions.Label = "Reference number"
        Me.txtCodeNumber.Properties.ReadOnly = True
        Me.txtCodeNumber.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtCodeNumber, True)
        Me.txtCodeNumber.Size = New System.Drawing.Size(164, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtCodeNumber, OptionsSpelling6)
        Me.txtCodeNumber.TabIndex = 26
        Me.txtCodeNumber.TabStop = False
        '
        'memoPartTransferredTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.memoPartTransferredTitle, False)
        Me.memoPartTransferredTitle.EditValue = ""
        Me.memoPartTransferredTitle.Location = New System.Drawing.Point(6, 54)
        Me.memoPartTransferredTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.memoPartTransferredTitle.Name = "memoPartTransferredTitle"
        Me.memoPartTransferredTitle.Properties.AdvancedModeOptions.Label = "Part title"
        Me.memoPartTransferredTitle.Properties.ReadOnly = True
        Me.memoPartTransferredTitle.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memoPartTransferredTitle, True)
        Me.memoPartTransferredTitle.Size = New System.Drawing.Size(670, 42)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memoPartTransferredTitle, OptionsSpelling7)
        Me.memoPartTransferredTitle.TabIndex = 29
        Me.memoPartTransferredTitle.TabStop = False
        '
        'memTransferRemarks
        '
        Me.TablePanel2.SetColumn(Me.memTransferRemarks, 0)
        Me.memTransferRemarks.EditValue = ""
        Me.memTransferRemarks.Location = New System.Drawing.Point(3, 361)
        Me.memTransferRemarks.Name = "memTransferRemarks"
        Me.memTransferRemarks.Properties.AdvancedModeOptions.Label = "Transfer remarks"
        Me.memTransferRemarks.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TablePanel2.SetRow(Me.memTransferRemarks, 2)
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.memTransferRemarks, True)
        Me.memTransferRemarks.Size = New System.Drawing.Size(682, 155)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.memTransferRemarks, OptionsSpelling8)
        Me.memTransferRemarks.TabIndex = 0
        '
        'PanelControl1
        '
        Me.TablePanel2.SetColumn(Me.PanelControl1, 0)
        Me.PanelControl1.Controls.Add(Me.lookupToVesselDepartment)
        Me.PanelControl1.Controls.Add(Me.dtpTransferDate)
        Me.PanelControl1.Controls.Add(Me.lookupToVessel)
        Me.PanelControl1.Controls.Add(Me.txtTranferredBy)
        Me.PanelControl1.Controls.Add(Me.txtFromVesselDepartment)
        Me.PanelControl1.Controls.Add(Me.txtFromVessel)
        Me.PanelControl1.Controls.Add(Me.cmbTransferType)
        Me.PanelControl1.Controls.Add(Me.cmbTransferItemType)
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.TablePanel2.SetRow(Me.PanelControl1, 0)
        Me.PanelControl1.Size = New System.Drawing.Size(682, 197)
        Me.PanelControl1.TabIndex = 2
        '
        'lookupToVesselDepartment
        '
        Me.lookupToVesselDepartment.Location = New System.Drawing.Point(465, 101)
        Me.lookupToVesselDepartment.Name = "lookupToVesselDepartment"
        Me.lookupToVesselDepartment.Properties.AdvancedModeOptions.Label = "To vessel's department"
        Me.lookupToVesselDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupToVesselDepartment.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.lookupToVesselDepartment.Size = New System.Drawing.Size(211, 40)
        Me.lookupToVesselDepartment.TabIndex = 3
        '
        'dtpTransferDate
        '
        Me.dtpTransferDate.EditValue = Nothing
        Me.dtpTransferDate.Location = New System.Drawing.Point(465, 146)
        Me.dtpTransferDate.Name = "dtpTransferDate"
        Me.dtpTransferDate.Properties.AdvancedModeOptions.Label = "Transfer date"
        Me.dtpTransferDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTransferDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTransferDate.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpTransferDate.Size = New System.Drawing.Size(211, 40)
        Me.dtpTransferDate.TabIndex = 4
        '
        'lookupToVessel
        '
        Me.lookupToVessel.Location = New System.Drawing.Point(6, 101)
        Me.lookupToVessel.Name = "lookupToVessel"
        Me.lookupToVessel.Properties.AdvancedModeOptions.Label = "To vessel"
        Me.lookupToVessel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupToVessel.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.lookupToVessel.Size = New System.Drawing.Size(336, 40)
        Me.lookupToVessel.TabIndex = 2
        '
        'txtTranferredBy
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtTranferredBy, False)
        Me.txtTranferredBy.Location = New System.Drawing.Point(6, 146)
        Me.txtTranferredBy.Name = "txtTranferredBy"
        Me.txtTranferredBy.Properties.AdvancedModeOptions.Label = "Transferred by"
        Me.txtTranferredBy.Properties.ReadOnly = True
        Me.txtTranferredBy.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtTranferredBy, True)
        Me.txtTranferredBy.Size = New System.Drawing.Size(336, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtTranferredBy, OptionsSpelling9)
        Me.txtTranferredBy.TabIndex = 141
        Me.txtTranferredBy.TabStop = False
        '
        'txtFromVesselDepartment
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtFromVesselDepartment, False)
        Me.txtFromVesselDepartment.Location = New System.Drawing.Point(465, 53)
        Me.txtFromVesselDepartment.Name = "txtFromVesselDepartment"
        Me.txtFromVesselDepartment.Properties.AdvancedModeOptions.Label = "From vessel's department"
        Me.txtFromVesselDepartment.Properties.ReadOnly = True
        Me.txtFromVesselDepartment.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtFromVesselDepartment, True)
        Me.txtFromVesselDepartment.Size = New System.Drawing.Size(211, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtFromVesselDepartment, OptionsSpelling10)
        Me.txtFromVesselDepartment.TabIndex = 140
        Me.txtFromVesselDepartment.TabStop = False
        '
        'txtFromVessel
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtFromVessel, False)
        Me.txtFromVessel.Location = New System.Drawing.Point(6, 54)
        Me.txtFromVessel.Name = "txtFromVessel"
        Me.txtFromVessel.Properties.AdvancedModeOptions.Label = "From vessel"
        Me.txtFromVessel.Properties.ReadOnly = True
        Me.txtFromVessel.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtFromVessel, True)
        Me.txtFromVessel.Size = New System.Drawing.Size(336, 40)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtFromVessel, OptionsSpelling11)
        Me.txtFromVessel.TabIndex = 139
        Me.txtFromVessel.TabStop = False
        '
        'cmbTransferType
        '
        Me.cmbTransferType.Location = New System.Drawing.Point(6, 6)
        Me.cmbTransferType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTransferType.Name = "cmbTransferType"
        Me.cmbTransferType.Properties.AdvancedModeOptions.Label = "Transfer type"
        Me.cmbTransferType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTransferType.Properties.DropDownRows = 3
        Me.cmbTransferType.Properties.Items.AddRange(New Object() {"Transfer - with return", "Transfer - non return (out of stock)"})
        Me.cmbTransferType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTransferType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTransferType.Size = New System.Drawing.Size(336, 40)
        Me.cmbTransferType.TabIndex = 0
        '
        'cmbTransferItemType
        '
        Me.cmbTransferItemType.Location = New System.Drawing.Point(465, 6)
        Me.cmbTransferItemType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTransferItemType.Name = "cmbTransferItemType"
        Me.cmbTransferItemType.Properties.AdvancedModeOptions.Label = "Transfer position type"
        Me.cmbTransferItemType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTransferItemType.Properties.DropDownRows = 3
        Me.cmbTransferItemType.Properties.Items.AddRange(New Object() {"Spare part", "Consumable"})
        Me.cmbTransferItemType.Properties.ReadOnly = True
        Me.cmbTransferItemType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTransferItemType.Properties.UseAdvancedMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbTransferItemType.Size = New System.Drawing.Size(211, 40)
        Me.cmbTransferItemType.TabIndex = 1
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.Silver
        Me.tabpanBaseH.SetColumn(Me.panHeader, 0)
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
        Me.tabpanBaseH.SetRow(Me.panHeader, 0)
        Me.panHeader.RowCount = 1
        Me.panHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panHeader.Size = New System.Drawing.Size(698, 56)
        Me.panHeader.TabIndex = 1
        '
        'panCaptions
        '
        Me.panCaptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.panCaptions.Size = New System.Drawing.Size(612, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(606, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "Edit transfer type, date return, quantity, remarks for transfer/loan position"
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(604, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Transafer/loan spare part edition"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.Convert_32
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
        Me.btnHelp.Location = New System.Drawing.Point(666, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'StackPanel1
        '
        Me.tabpanBaseH.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel1.Controls.Add(Me.cbtTransferChangesLog)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(0, 707)
        Me.StackPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBaseH.SetRow(Me.StackPanel1, 2)
        Me.StackPanel1.Size = New System.Drawing.Size(704, 50)
        Me.StackPanel1.TabIndex = 0
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(609, 11)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 154
        Me.cbtCancel.Text = "Cancel"
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(516, 11)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(87, 27)
        Me.cbtOK.TabIndex = 153
        Me.cbtOK.Text = "Update"
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(435, 13)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 156
        '
        'cbtTransferChangesLog
        '
        Me.cbtTransferChangesLog.Appearance.Options.UseTextOptions = True
        Me.cbtTransferChangesLog.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.cbtTransferChangesLog.ImageOptions.ImageIndex = 3
        Me.cbtTransferChangesLog.ImageOptions.ImageList = Me.imlIML
        Me.cbtTransferChangesLog.Location = New System.Drawing.Point(255, 11)
        Me.cbtTransferChangesLog.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtTransferChangesLog.Name = "cbtTransferChangesLog"
        Me.cbtTransferChangesLog.Size = New System.Drawing.Size(174, 28)
        Me.cbtTransferChangesLog.TabIndex = 155
        Me.cbtTransferChangesLog.Text = "Transfer changes log"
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
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "LogChanges_32")
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgTransferPARTNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 757)
        Me.Controls.Add(Me.tabpanBaseH)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTransferPARTNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgTransferNewEdit"
        CType(Me.tabpanBaseH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBaseH.ResumeLayout(False)
        CType(Me.TablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel1.ResumeLayout(False)
        CType(Me.gboxReturnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxReturnDetails.ResumeLayout(False)
        CType(Me.chkReturnCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpReturnDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpReturnDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartReturnedUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantityReturned.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTransferDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTransferDetails.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtPartTransferredUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQuantityTransferred.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatalogueNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComponentNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoPartTransferredTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memTransferRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.lookupToVesselDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTransferDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTransferDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupToVessel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTranferredBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromVesselDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromVessel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTransferType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTransferItemType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBaseH As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtTransferChangesLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents memTransferRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents gboxTransferDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbTransferItemType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTransferType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpTransferDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTranferredBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFromVesselDepartment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFromVessel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxReturnDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lookupToVesselDepartment As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lookupToVessel As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtCatalogueNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOwnerNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodeNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents memoPartTransferredTitle As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents dtpReturnDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtPartReturnedUnit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinQuantityReturned As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtPartTransferredUnit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinQuantityTransferred As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents chkReturnCompleted As DevExpress.XtraEditors.CheckEdit
End Class
