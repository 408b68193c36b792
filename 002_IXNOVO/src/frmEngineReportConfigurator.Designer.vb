Partial Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEngineReportConfigurator))
        Me.colIsJobNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.wizEngineReport = New DevExpress.XtraWizard.WizardControl()
        Me.PageIntro = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.Page2NumberEngines = New DevExpress.XtraWizard.WizardPage()
        Me.gboxEngineNumbers = New DevExpress.XtraEditors.GroupControl()
        Me.spinMENumber = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.spinAENumber = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.Page1NewEdit = New DevExpress.XtraWizard.WizardPage()
        Me.cbtLoadERConfiguration = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtSaveERConfiguration = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxNewEdit = New DevExpress.XtraEditors.GroupControl()
        Me.chkbtnNewEngineReport = New DevExpress.XtraEditors.CheckButton()
        Me.chkcbtEditEngineReport = New DevExpress.XtraEditors.CheckButton()
        Me.Page3EnginesConfigurations = New DevExpress.XtraWizard.WizardPage()
        Me.scrEngineConfigurationBase = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Page4EnginesItemsConfiguration = New DevExpress.XtraWizard.WizardPage()
        Me.gridEngineReportItems = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colEngineName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEngineBlockNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAlterNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.colIsCommon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobLayoutNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJobTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEngineCylinderCountType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEngineCylinderCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colArrowDirection = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colY = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colActualRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDifferAdvance = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPeriodType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPeriod = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastReportRunHours = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastReportDueDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDueDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRunHoursAlert = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPercentGone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ClsEREngineReportItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dlgSaveConfiguration = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadConfiguration = New System.Windows.Forms.OpenFileDialog()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.wizEngineReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wizEngineReport.SuspendLayout()
        Me.Page2NumberEngines.SuspendLayout()
        CType(Me.gboxEngineNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEngineNumbers.SuspendLayout()
        CType(Me.spinMENumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAENumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page1NewEdit.SuspendLayout()
        CType(Me.gboxNewEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxNewEdit.SuspendLayout()
        Me.Page3EnginesConfigurations.SuspendLayout()
        Me.Page4EnginesItemsConfiguration.SuspendLayout()
        CType(Me.gridEngineReportItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsEREngineReportItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colIsJobNumber
        '
        Me.colIsJobNumber.Caption = "Is"
        Me.colIsJobNumber.FieldName = "IsJobValid"
        Me.colIsJobNumber.MinWidth = 24
        Me.colIsJobNumber.Name = "colIsJobNumber"
        Me.colIsJobNumber.Width = 87
        '
        'wizEngineReport
        '
        Me.wizEngineReport.Controls.Add(Me.PageIntro)
        Me.wizEngineReport.Controls.Add(Me.Page2NumberEngines)
        Me.wizEngineReport.Controls.Add(Me.CompletionWizardPage1)
        Me.wizEngineReport.Controls.Add(Me.Page1NewEdit)
        Me.wizEngineReport.Controls.Add(Me.Page3EnginesConfigurations)
        Me.wizEngineReport.Controls.Add(Me.Page4EnginesItemsConfiguration)
        Me.wizEngineReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizEngineReport.HelpVisible = True
        Me.wizEngineReport.Image = My.Resources.Resources.Engine
        Me.wizEngineReport.ImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.wizEngineReport.ImageWidth = 216
        Me.wizEngineReport.Margin = New System.Windows.Forms.Padding(4)
        Me.wizEngineReport.MinimumSize = New System.Drawing.Size(116, 123)
        Me.wizEngineReport.Name = "wizEngineReport"
        Me.wizEngineReport.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.PageIntro, Me.Page1NewEdit, Me.Page2NumberEngines, Me.Page3EnginesConfigurations, Me.Page4EnginesItemsConfiguration, Me.CompletionWizardPage1})
        Me.wizEngineReport.Size = New System.Drawing.Size(966, 599)
        Me.wizEngineReport.TitleImage = My.Resources.Resources.Engine_32
        '
        'PageIntro
        '
        Me.PageIntro.IntroductionText = "This wizard simplifies the process of configuration Engine Report trough a serie" &
    "s of simple steps"
        Me.PageIntro.Margin = New System.Windows.Forms.Padding(4)
        Me.PageIntro.Name = "PageIntro"
        Me.PageIntro.Size = New System.Drawing.Size(710, 435)
        Me.PageIntro.Text = "Welcome to the Engine Report configuration wizard"
        '
        'Page2NumberEngines
        '
        Me.Page2NumberEngines.Controls.Add(Me.gboxEngineNumbers)
        Me.Page2NumberEngines.DescriptionText = "Define number of Main Engines and Auxiliary Engines"
        Me.Page2NumberEngines.Margin = New System.Windows.Forms.Padding(4)
        Me.Page2NumberEngines.Name = "Page2NumberEngines"
        Me.Page2NumberEngines.Size = New System.Drawing.Size(926, 421)
        Me.Page2NumberEngines.Text = "Main Engines, Auxiliary Engines"
        '
        'gboxEngineNumbers
        '
        Me.gboxEngineNumbers.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxEngineNumbers.AppearanceCaption.Options.UseFont = True
        Me.gboxEngineNumbers.Controls.Add(Me.spinMENumber)
        Me.gboxEngineNumbers.Controls.Add(Me.LabelControl2)
        Me.gboxEngineNumbers.Controls.Add(Me.spinAENumber)
        Me.gboxEngineNumbers.Controls.Add(Me.LabelControl1)
        Me.gboxEngineNumbers.Location = New System.Drawing.Point(4, 4)
        Me.gboxEngineNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxEngineNumbers.Name = "gboxEngineNumbers"
        Me.gboxEngineNumbers.Size = New System.Drawing.Size(277, 127)
        Me.gboxEngineNumbers.TabIndex = 4
        Me.gboxEngineNumbers.Text = "Setup Engines"
        '
        'spinMENumber
        '
        Me.spinMENumber.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinMENumber.Location = New System.Drawing.Point(196, 42)
        Me.spinMENumber.Margin = New System.Windows.Forms.Padding(4)
        Me.spinMENumber.Name = "spinMENumber"
        Me.spinMENumber.Properties.Appearance.Options.UseTextOptions = True
        Me.spinMENumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinMENumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinMENumber.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.spinMENumber.Properties.IsFloatValue = False
        Me.spinMENumber.Properties.Mask.EditMask = "N00"
        Me.spinMENumber.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.spinMENumber.Properties.MaxValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinMENumber.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinMENumber.Size = New System.Drawing.Size(59, 24)
        Me.spinMENumber.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(6, 74)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(183, 25)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Number of Auxiliary Engines"
        '
        'spinAENumber
        '
        Me.spinAENumber.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinAENumber.Location = New System.Drawing.Point(196, 74)
        Me.spinAENumber.Margin = New System.Windows.Forms.Padding(4)
        Me.spinAENumber.Name = "spinAENumber"
        Me.spinAENumber.Properties.Appearance.Options.UseTextOptions = True
        Me.spinAENumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spinAENumber.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinAENumber.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.spinAENumber.Properties.IsFloatValue = False
        Me.spinAENumber.Properties.Mask.EditMask = "N00"
        Me.spinAENumber.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.spinAENumber.Properties.MaxValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinAENumber.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinAENumber.Size = New System.Drawing.Size(59, 24)
        Me.spinAENumber.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(6, 42)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(183, 25)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Number of Main Engines"
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.ProceedText = "To save and close Engine Report configuwizard, click Finish"
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(710, 435)
        Me.CompletionWizardPage1.Text = "Completing the Engine Report configuration"
        '
        'Page1NewEdit
        '
        Me.Page1NewEdit.Controls.Add(Me.cbtLoadERConfiguration)
        Me.Page1NewEdit.Controls.Add(Me.cbtSaveERConfiguration)
        Me.Page1NewEdit.Controls.Add(Me.gboxNewEdit)
        Me.Page1NewEdit.DescriptionText = "Choose New Engine Report to define new report (after completion all data will be" &
    " replaced)"
        Me.Page1NewEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.Page1NewEdit.Name = "Page1NewEdit"
        Me.Page1NewEdit.Size = New System.Drawing.Size(926, 421)
        Me.Page1NewEdit.Text = "Select Engine Report mode for next steps"
        '
        'cbtLoadERConfiguration
        '
        Me.cbtLoadERConfiguration.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtLoadERConfiguration.Location = New System.Drawing.Point(41, 174)
        Me.cbtLoadERConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtLoadERConfiguration.Name = "cbtLoadERConfiguration"
        Me.cbtLoadERConfiguration.Size = New System.Drawing.Size(218, 28)
        Me.cbtLoadERConfiguration.TabIndex = 4
        Me.cbtLoadERConfiguration.Text = "Load Engine Report configuration"
        Me.cbtLoadERConfiguration.ToolTip = "Load Engine Report configuration from external file"
        Me.cbtLoadERConfiguration.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'cbtSaveERConfiguration
        '
        Me.cbtSaveERConfiguration.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtSaveERConfiguration.Location = New System.Drawing.Point(41, 138)
        Me.cbtSaveERConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtSaveERConfiguration.Name = "cbtSaveERConfiguration"
        Me.cbtSaveERConfiguration.Size = New System.Drawing.Size(218, 28)
        Me.cbtSaveERConfiguration.TabIndex = 3
        Me.cbtSaveERConfiguration.Text = "Save Engine Report configuration"
        Me.cbtSaveERConfiguration.ToolTip = "Save Engine Report configuration to external file"
        Me.cbtSaveERConfiguration.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'gboxNewEdit
        '
        Me.gboxNewEdit.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gboxNewEdit.AppearanceCaption.Options.UseFont = True
        Me.gboxNewEdit.Controls.Add(Me.chkbtnNewEngineReport)
        Me.gboxNewEdit.Controls.Add(Me.chkcbtEditEngineReport)
        Me.gboxNewEdit.Location = New System.Drawing.Point(4, 4)
        Me.gboxNewEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxNewEdit.Name = "gboxNewEdit"
        Me.gboxNewEdit.Size = New System.Drawing.Size(277, 127)
        Me.gboxNewEdit.TabIndex = 2
        Me.gboxNewEdit.Text = "Select mode"
        '
        'chkbtnNewEngineReport
        '
        Me.chkbtnNewEngineReport.AllowFocus = False
        Me.chkbtnNewEngineReport.GroupIndex = 1
        Me.chkbtnNewEngineReport.Location = New System.Drawing.Point(38, 43)
        Me.chkbtnNewEngineReport.Margin = New System.Windows.Forms.Padding(4)
        Me.chkbtnNewEngineReport.Name = "chkbtnNewEngineReport"
        Me.chkbtnNewEngineReport.Size = New System.Drawing.Size(218, 28)
        Me.chkbtnNewEngineReport.TabIndex = 0
        Me.chkbtnNewEngineReport.TabStop = False
        Me.chkbtnNewEngineReport.Text = "New Engine Report"
        '
        'chkcbtEditEngineReport
        '
        Me.chkcbtEditEngineReport.AllowFocus = False
        Me.chkcbtEditEngineReport.Checked = True
        Me.chkcbtEditEngineReport.GroupIndex = 1
        Me.chkcbtEditEngineReport.Location = New System.Drawing.Point(38, 79)
        Me.chkcbtEditEngineReport.Margin = New System.Windows.Forms.Padding(4)
        Me.chkcbtEditEngineReport.Name = "chkcbtEditEngineReport"
        Me.chkcbtEditEngineReport.Size = New System.Drawing.Size(218, 28)
        Me.chkcbtEditEngineReport.TabIndex = 1
        Me.chkcbtEditEngineReport.Text = "Edit Engine Report"
        '
        'Page3EnginesConfigurations
        '
        Me.Page3EnginesConfigurations.Controls.Add(Me.scrEngineConfigurationBase)
        Me.Page3EnginesConfigurations.DescriptionText = "Define basic configuration for each engine"
        Me.Page3EnginesConfigurations.Margin = New System.Windows.Forms.Padding(4)
        Me.Page3EnginesConfigurations.Name = "Page3EnginesConfigurations"
        Me.Page3EnginesConfigurations.Size = New System.Drawing.Size(926, 421)
        Me.Page3EnginesConfigurations.Text = "Engines configuration"
        '
        'scrEngineConfigurationBase
        '
        Me.scrEngineConfigurationBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrEngineConfigurationBase.Location = New System.Drawing.Point(0, 0)
        Me.scrEngineConfigurationBase.Margin = New System.Windows.Forms.Padding(4)
        Me.scrEngineConfigurationBase.Name = "scrEngineConfigurationBase"
        Me.scrEngineConfigurationBase.Size = New System.Drawing.Size(926, 421)
        Me.scrEngineConfigurationBase.TabIndex = 0
        '
        'Page4EnginesItemsConfiguration
        '
        Me.Page4EnginesItemsConfiguration.Controls.Add(Me.gridEngineReportItems)
        Me.Page4EnginesItemsConfiguration.DescriptionText = "Define detailed configuration for each engine"
        Me.Page4EnginesItemsConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.Page4EnginesItemsConfiguration.Name = "Page4EnginesItemsConfiguration"
        Me.Page4EnginesItemsConfiguration.Size = New System.Drawing.Size(926, 421)
        Me.Page4EnginesItemsConfiguration.Text = "Engines components configuration"
        '
        'gridEngineReportItems
        '
        Me.gridEngineReportItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEngineReportItems.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridEngineReportItems.Location = New System.Drawing.Point(0, 0)
        Me.gridEngineReportItems.MainView = Me.gviewMainView
        Me.gridEngineReportItems.Margin = New System.Windows.Forms.Padding(4)
        Me.gridEngineReportItems.Name = "gridEngineReportItems"
        Me.gridEngineReportItems.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.gridEngineReportItems.Size = New System.Drawing.Size(926, 421)
        Me.gridEngineReportItems.TabIndex = 0
        Me.gridEngineReportItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colEngineName, Me.colItemCode, Me.colEngineBlockNumber, Me.colAlterNumber, Me.colIsCommon, Me.colComponentNumber, Me.colItemName, Me.colJobNumber, Me.colItemStamp, Me.colJobLayoutNumber, Me.colJobTitle, Me.colEngineCylinderCountType, Me.colEngineCylinderCount, Me.colArrowDirection, Me.colX, Me.colY, Me.colActualRunHours, Me.colDifferAdvance, Me.colPeriodType, Me.colPeriod, Me.colLastReportRunHours, Me.colLastReportDueDate, Me.colDueDate, Me.colRunHoursAlert, Me.colPercentGone, Me.colConnectionString, Me.colIsJobNumber})
        Me.gviewMainView.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colIsJobNumber
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = False
        Me.gviewMainView.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.gviewMainView.GridControl = Me.gridEngineReportItems
        Me.gviewMainView.GroupCount = 1
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsCustomization.AllowColumnMoving = False
        Me.gviewMainView.OptionsCustomization.AllowFilter = False
        Me.gviewMainView.OptionsCustomization.AllowGroup = False
        Me.gviewMainView.OptionsCustomization.AllowQuickHideColumns = False
        Me.gviewMainView.OptionsCustomization.AllowRowSizing = True
        Me.gviewMainView.OptionsCustomization.AllowSort = False
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsView.EnableAppearanceEvenRow = True
        Me.gviewMainView.OptionsView.ShowGroupedColumns = True
        Me.gviewMainView.OptionsView.ShowIndicator = False
        Me.gviewMainView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colEngineName, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colEngineName
        '
        Me.colEngineName.AppearanceCell.Options.UseTextOptions = True
        Me.colEngineName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEngineName.AppearanceHeader.Options.UseTextOptions = True
        Me.colEngineName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEngineName.FieldName = "EngineName"
        Me.colEngineName.MaxWidth = 94
        Me.colEngineName.MinWidth = 94
        Me.colEngineName.Name = "colEngineName"
        Me.colEngineName.OptionsColumn.AllowEdit = False
        Me.colEngineName.Visible = True
        Me.colEngineName.VisibleIndex = 0
        Me.colEngineName.Width = 94
        '
        'colItemCode
        '
        Me.colItemCode.Caption = "Code"
        Me.colItemCode.FieldName = "ItemCode"
        Me.colItemCode.MaxWidth = 94
        Me.colItemCode.MinWidth = 94
        Me.colItemCode.Name = "colItemCode"
        Me.colItemCode.OptionsColumn.AllowEdit = False
        Me.colItemCode.Visible = True
        Me.colItemCode.VisibleIndex = 1
        Me.colItemCode.Width = 94
        '
        'colEngineBlockNumber
        '
        Me.colEngineBlockNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colEngineBlockNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEngineBlockNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colEngineBlockNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEngineBlockNumber.Caption = "Block No"
        Me.colEngineBlockNumber.FieldName = "EngineBlockNumber"
        Me.colEngineBlockNumber.MaxWidth = 94
        Me.colEngineBlockNumber.MinWidth = 94
        Me.colEngineBlockNumber.Name = "colEngineBlockNumber"
        Me.colEngineBlockNumber.Visible = True
        Me.colEngineBlockNumber.VisibleIndex = 2
        Me.colEngineBlockNumber.Width = 94
        '
        'colAlterNumber
        '
        Me.colAlterNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colAlterNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAlterNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colAlterNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAlterNumber.Caption = "Number"
        Me.colAlterNumber.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.colAlterNumber.FieldName = "AlterNumber"
        Me.colAlterNumber.MaxWidth = 87
        Me.colAlterNumber.MinWidth = 87
        Me.colAlterNumber.Name = "colAlterNumber"
        Me.colAlterNumber.ToolTip = "Alternative number"
        Me.colAlterNumber.Visible = True
        Me.colAlterNumber.VisibleIndex = 3
        Me.colAlterNumber.Width = 87
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.MaxLength = 10
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'colIsCommon
        '
        Me.colIsCommon.AppearanceHeader.Options.UseTextOptions = True
        Me.colIsCommon.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIsCommon.FieldName = "IsCommon"
        Me.colIsCommon.MaxWidth = 87
        Me.colIsCommon.MinWidth = 87
        Me.colIsCommon.Name = "colIsCommon"
        Me.colIsCommon.OptionsColumn.AllowEdit = False
        Me.colIsCommon.Visible = True
        Me.colIsCommon.VisibleIndex = 4
        Me.colIsCommon.Width = 87
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Component"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MaxWidth = 105
        Me.colComponentNumber.MinWidth = 105
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 6
        Me.colComponentNumber.Width = 105
        '
        'colItemName
        '
        Me.colItemName.FieldName = "ItemName"
        Me.colItemName.MinWidth = 116
        Me.colItemName.Name = "colItemName"
        Me.colItemName.OptionsColumn.AllowEdit = False
        Me.colItemName.Visible = True
        Me.colItemName.VisibleIndex = 5
        Me.colItemName.Width = 377
        '
        'colJobNumber
        '
        Me.colJobNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colJobNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colJobNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colJobNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colJobNumber.Caption = "Job number"
        Me.colJobNumber.FieldName = "JobNumber"
        Me.colJobNumber.MaxWidth = 105
        Me.colJobNumber.MinWidth = 105
        Me.colJobNumber.Name = "colJobNumber"
        Me.colJobNumber.Visible = True
        Me.colJobNumber.VisibleIndex = 7
        Me.colJobNumber.Width = 105
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colJobLayoutNumber
        '
        Me.colJobLayoutNumber.FieldName = "JobLayoutNumber"
        Me.colJobLayoutNumber.MinWidth = 24
        Me.colJobLayoutNumber.Name = "colJobLayoutNumber"
        Me.colJobLayoutNumber.Width = 87
        '
        'colJobTitle
        '
        Me.colJobTitle.FieldName = "JobTitle"
        Me.colJobTitle.MinWidth = 24
        Me.colJobTitle.Name = "colJobTitle"
        Me.colJobTitle.Width = 87
        '
        'colEngineCylinderCountType
        '
        Me.colEngineCylinderCountType.FieldName = "EngineCylinderCountType"
        Me.colEngineCylinderCountType.MinWidth = 24
        Me.colEngineCylinderCountType.Name = "colEngineCylinderCountType"
        Me.colEngineCylinderCountType.Width = 87
        '
        'colEngineCylinderCount
        '
        Me.colEngineCylinderCount.FieldName = "EngineCylinderCount"
        Me.colEngineCylinderCount.MinWidth = 24
        Me.colEngineCylinderCount.Name = "colEngineCylinderCount"
        Me.colEngineCylinderCount.Width = 87
        '
        'colArrowDirection
        '
        Me.colArrowDirection.FieldName = "ArrowDirection"
        Me.colArrowDirection.MinWidth = 24
        Me.colArrowDirection.Name = "colArrowDirection"
        Me.colArrowDirection.Width = 87
        '
        'colX
        '
        Me.colX.FieldName = "X"
        Me.colX.MinWidth = 24
        Me.colX.Name = "colX"
        Me.colX.Width = 87
        '
        'colY
        '
        Me.colY.FieldName = "Y"
        Me.colY.MinWidth = 24
        Me.colY.Name = "colY"
        Me.colY.Width = 87
        '
        'colActualRunHours
        '
        Me.colActualRunHours.FieldName = "ActualRunHours"
        Me.colActualRunHours.MinWidth = 24
        Me.colActualRunHours.Name = "colActualRunHours"
        Me.colActualRunHours.Width = 87
        '
        'colDifferAdvance
        '
        Me.colDifferAdvance.FieldName = "DifferAdvance"
        Me.colDifferAdvance.MinWidth = 24
        Me.colDifferAdvance.Name = "colDifferAdvance"
        Me.colDifferAdvance.Width = 87
        '
        'colPeriodType
        '
        Me.colPeriodType.FieldName = "PeriodType"
        Me.colPeriodType.MinWidth = 24
        Me.colPeriodType.Name = "colPeriodType"
        Me.colPeriodType.Width = 87
        '
        'colPeriod
        '
        Me.colPeriod.FieldName = "Period"
        Me.colPeriod.MinWidth = 24
        Me.colPeriod.Name = "colPeriod"
        Me.colPeriod.Width = 87
        '
        'colLastReportRunHours
        '
        Me.colLastReportRunHours.FieldName = "LastReportRunHours"
        Me.colLastReportRunHours.MinWidth = 24
        Me.colLastReportRunHours.Name = "colLastReportRunHours"
        Me.colLastReportRunHours.Width = 87
        '
        'colLastReportDueDate
        '
        Me.colLastReportDueDate.FieldName = "LastReportDueDate"
        Me.colLastReportDueDate.MinWidth = 24
        Me.colLastReportDueDate.Name = "colLastReportDueDate"
        Me.colLastReportDueDate.Width = 87
        '
        'colDueDate
        '
        Me.colDueDate.FieldName = "DueDate"
        Me.colDueDate.MinWidth = 24
        Me.colDueDate.Name = "colDueDate"
        Me.colDueDate.Width = 87
        '
        'colRunHoursAlert
        '
        Me.colRunHoursAlert.FieldName = "RunHoursAlert"
        Me.colRunHoursAlert.MinWidth = 24
        Me.colRunHoursAlert.Name = "colRunHoursAlert"
        Me.colRunHoursAlert.Width = 87
        '
        'colPercentGone
        '
        Me.colPercentGone.FieldName = "PercentGone"
        Me.colPercentGone.MinWidth = 24
        Me.colPercentGone.Name = "colPercentGone"
        Me.colPercentGone.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'ClsEREngineReportItemBindingSource
        '
        Me.ClsEREngineReportItemBindingSource.DataSource = GetType(IXNOVO.clsEREngineReportItem)
        '
        'dlgSaveConfiguration
        '
        Me.dlgSaveConfiguration.DefaultExt = "ecfg"
        Me.dlgSaveConfiguration.Filter = "Engine Report configuration file (*.ecfg)|*.ecfg"
        Me.dlgSaveConfiguration.Title = "Save Engine Report configuration file"
        '
        'dlgLoadConfiguration
        '
        Me.dlgLoadConfiguration.DefaultExt = "ecfg"
        Me.dlgLoadConfiguration.Filter = "Engine Report configuration file (*.ecfg)|*.ecfg"
        Me.dlgLoadConfiguration.Title = "Load  Engine Report configuration file"
        '
        'frmEngineReportConfigurator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 599)
        Me.Controls.Add(Me.wizEngineReport)
        Me.IconOptions.Icon = CType(resources.GetObject("frmEngineReportConfigurator.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmEngineReportConfigurator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Engine Report configurator"
        CType(Me.wizEngineReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wizEngineReport.ResumeLayout(False)
        Me.Page2NumberEngines.ResumeLayout(False)
        CType(Me.gboxEngineNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEngineNumbers.ResumeLayout(False)
        CType(Me.spinMENumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAENumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page1NewEdit.ResumeLayout(False)
        CType(Me.gboxNewEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxNewEdit.ResumeLayout(False)
        Me.Page3EnginesConfigurations.ResumeLayout(False)
        Me.Page4EnginesItemsConfiguration.ResumeLayout(False)
        CType(Me.gridEngineReportItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsEREngineReportItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
