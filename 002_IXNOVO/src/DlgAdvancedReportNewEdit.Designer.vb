<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgAdvancedReportNewEdit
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
        Dim OptionsSpelling1 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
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
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim OptionsSpelling2 As DevExpress.XtraSpellChecker.OptionsSpelling = New DevExpress.XtraSpellChecker.OptionsSpelling()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAdvancedReportNewEdit))
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbAdvancedReportType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.gboxTrends = New DevExpress.XtraEditors.GroupControl()
        Me.TablePanel2 = New DevExpress.Utils.Layout.TablePanel()
        Me.panButtons = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtNewTrend = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEditTrend = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDeleteTrend = New DevExpress.XtraEditors.SimpleButton()
        Me.gridTrends = New DevExpress.XtraGrid.GridControl()
        Me.popmnuTrends = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewTrend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewTrend = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTrend = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTrend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsMATrendsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAdvancedReportTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsInternal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrendTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrendDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrendPointPage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrendPointCell = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrendUnitTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDetails = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemPictureEditIcons = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit()
        Me.cbtViewAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtAdvancedReportFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAdvancedReportTitle = New DevExpress.XtraEditors.TextEdit()
        Me.panHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.panCaptions = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSubheader = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.dlgEncloseFileExternal = New System.Windows.Forms.OpenFileDialog()
        Me.SpellCheckerPOL = New DevExpress.XtraSpellChecker.SpellChecker(Me.components)
        Me.imlIML = New System.Windows.Forms.ImageList(Me.components)
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.tabpanInternal = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxAdvancedReportOverview = New DevExpress.XtraEditors.GroupControl()
        Me.tabpanAdvancedReportInternal = New DevExpress.Utils.Layout.TablePanel()
        Me.docviewAdvancedReportOverview = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.stackButtons = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtExportAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtPrintAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtViewInternalAdvancedReport = New DevExpress.XtraEditors.SimpleButton()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.provErrEntry = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.dlgEncloseFileInternal = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveInternalFile = New System.Windows.Forms.SaveFileDialog()
        Me.dlgExportAdvancedReport = New System.Windows.Forms.SaveFileDialog()
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxGeneral.SuspendLayout()
        CType(Me.cmbAdvancedReportType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxTrends, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxTrends.SuspendLayout()
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablePanel2.SuspendLayout()
        CType(Me.panButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtons.SuspendLayout()
        CType(Me.gridTrends, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuTrends.SuspendLayout()
        CType(Me.ClsMATrendsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbtAdvancedReportFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHeader.SuspendLayout()
        Me.panCaptions.SuspendLayout()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.tabpanInternal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanInternal.SuspendLayout()
        CType(Me.gboxAdvancedReportOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxAdvancedReportOverview.SuspendLayout()
        CType(Me.tabpanAdvancedReportInternal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanAdvancedReportInternal.SuspendLayout()
        CType(Me.stackButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stackButtons.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(785, 8)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Update"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(877, 8)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gboxGeneral
        '
        Me.gboxGeneral.CaptionImageOptions.Image = My.Resources.Resources.DocAdvanced_16
        Me.tabpanInternal.SetColumn(Me.gboxGeneral, 0)
        Me.gboxGeneral.Controls.Add(Me.LabelControl4)
        Me.gboxGeneral.Controls.Add(Me.cmbAdvancedReportType)
        Me.gboxGeneral.Controls.Add(Me.LabelControl3)
        Me.gboxGeneral.Controls.Add(Me.LabelControl2)
        Me.gboxGeneral.Controls.Add(Me.LabelControl1)
        Me.gboxGeneral.Controls.Add(Me.gboxTrends)
        Me.gboxGeneral.Controls.Add(Me.txtRemarks)
        Me.gboxGeneral.Controls.Add(Me.cbtViewAdvancedReport)
        Me.gboxGeneral.Controls.Add(Me.cbtAdvancedReportFile)
        Me.gboxGeneral.Controls.Add(Me.txtAdvancedReportTitle)
        Me.gboxGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxGeneral.Location = New System.Drawing.Point(3, 3)
        Me.gboxGeneral.Name = "gboxGeneral"
        Me.tabpanInternal.SetRow(Me.gboxGeneral, 0)
        Me.gboxGeneral.Size = New System.Drawing.Size(605, 564)
        Me.gboxGeneral.TabIndex = 0
        Me.gboxGeneral.Text = "General"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl4.TabIndex = 62
        Me.LabelControl4.Text = "Type:"
        '
        'cmbAdvancedReportType
        '
        Me.cmbAdvancedReportType.Location = New System.Drawing.Point(85, 66)
        Me.cmbAdvancedReportType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAdvancedReportType.Name = "cmbAdvancedReportType"
        Me.cmbAdvancedReportType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAdvancedReportType.Properties.DropDownRows = 8
        Me.cmbAdvancedReportType.Properties.Items.AddRange(New Object() {"File", "Internal"})
        Me.cmbAdvancedReportType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAdvancedReportType.Size = New System.Drawing.Size(146, 22)
        Me.cmbAdvancedReportType.TabIndex = 1
        Me.cmbAdvancedReportType.ToolTip = "Advanced report type: File, Internal"
        Me.cmbAdvancedReportType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl3.TabIndex = 60
        Me.LabelControl3.Text = "Description:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(5, 103)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl2.TabIndex = 59
        Me.LabelControl2.Text = "File/Internal:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(5, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl1.TabIndex = 58
        Me.LabelControl1.Text = "Title:"
        '
        'gboxTrends
        '
        Me.gboxTrends.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gboxTrends.CaptionImageOptions.Image = My.Resources.Resources.Trends_16
        Me.gboxTrends.Controls.Add(Me.TablePanel2)
        Me.gboxTrends.Location = New System.Drawing.Point(3, 300)
        Me.gboxTrends.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxTrends.Name = "gboxTrends"
        Me.gboxTrends.Size = New System.Drawing.Size(598, 260)
        Me.gboxTrends.TabIndex = 4
        Me.gboxTrends.Text = "Trends"
        '
        'TablePanel2
        '
        Me.TablePanel2.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.TablePanel2.Controls.Add(Me.panButtons)
        Me.TablePanel2.Controls.Add(Me.gridTrends)
        Me.TablePanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TablePanel2.Location = New System.Drawing.Point(2, 28)
        Me.TablePanel2.Name = "TablePanel2"
        Me.TablePanel2.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 225.2001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.TablePanel2.Size = New System.Drawing.Size(594, 230)
        Me.TablePanel2.TabIndex = 0
        '
        'panButtons
        '
        Me.TablePanel2.SetColumn(Me.panButtons, 0)
        Me.panButtons.Controls.Add(Me.cbtNewTrend)
        Me.panButtons.Controls.Add(Me.cbtEditTrend)
        Me.panButtons.Controls.Add(Me.cbtDeleteTrend)
        Me.panButtons.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.panButtons.Location = New System.Drawing.Point(3, 193)
        Me.panButtons.Name = "panButtons"
        Me.TablePanel2.SetRow(Me.panButtons, 1)
        Me.panButtons.Size = New System.Drawing.Size(588, 34)
        Me.panButtons.TabIndex = 5
        '
        'cbtNewTrend
        '
        Me.cbtNewTrend.Location = New System.Drawing.Point(504, 3)
        Me.cbtNewTrend.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNewTrend.Name = "cbtNewTrend"
        Me.cbtNewTrend.Size = New System.Drawing.Size(80, 28)
        Me.cbtNewTrend.TabIndex = 0
        Me.cbtNewTrend.Text = "New"
        Me.cbtNewTrend.ToolTip = "New trend point"
        Me.cbtNewTrend.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtEditTrend
        '
        Me.cbtEditTrend.Location = New System.Drawing.Point(416, 3)
        Me.cbtEditTrend.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEditTrend.Name = "cbtEditTrend"
        Me.cbtEditTrend.Size = New System.Drawing.Size(80, 28)
        Me.cbtEditTrend.TabIndex = 1
        Me.cbtEditTrend.Text = "Edit"
        Me.cbtEditTrend.ToolTip = "Edit trend point"
        Me.cbtEditTrend.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtDeleteTrend
        '
        Me.cbtDeleteTrend.Location = New System.Drawing.Point(328, 3)
        Me.cbtDeleteTrend.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDeleteTrend.Name = "cbtDeleteTrend"
        Me.cbtDeleteTrend.Size = New System.Drawing.Size(80, 28)
        Me.cbtDeleteTrend.TabIndex = 2
        Me.cbtDeleteTrend.Text = "Delete"
        Me.cbtDeleteTrend.ToolTip = "Delete trend point"
        Me.cbtDeleteTrend.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'gridTrends
        '
        Me.TablePanel2.SetColumn(Me.gridTrends, 0)
        Me.gridTrends.ContextMenuStrip = Me.popmnuTrends
        Me.gridTrends.DataSource = Me.ClsMATrendsBindingSource
        Me.gridTrends.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTrends.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTrends.Location = New System.Drawing.Point(4, 4)
        Me.gridTrends.MainView = Me.gviewMainView
        Me.gridTrends.Margin = New System.Windows.Forms.Padding(4)
        Me.gridTrends.Name = "gridTrends"
        Me.gridTrends.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDetails, Me.RepositoryItemPictureEditIcons})
        Me.TablePanel2.SetRow(Me.gridTrends, 0)
        Me.gridTrends.Size = New System.Drawing.Size(586, 182)
        Me.gridTrends.TabIndex = 0
        Me.gridTrends.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'popmnuTrends
        '
        Me.popmnuTrends.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuTrends.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewTrend, Me.ToolStripSeparator1, Me.NewTrend, Me.EditTrend, Me.DeleteTrend})
        Me.popmnuTrends.Name = "popmnuPositions"
        Me.popmnuTrends.Size = New System.Drawing.Size(205, 114)
        '
        'ViewTrend
        '
        Me.ViewTrend.Image = My.Resources.Resources.Info_32
        Me.ViewTrend.Name = "ViewTrend"
        Me.ViewTrend.Size = New System.Drawing.Size(204, 26)
        Me.ViewTrend.Text = "View trend point"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(201, 6)
        '
        'NewTrend
        '
        Me.NewTrend.Image = My.Resources.Resources.Trends_16
        Me.NewTrend.Name = "NewTrend"
        Me.NewTrend.Size = New System.Drawing.Size(204, 26)
        Me.NewTrend.Text = "New trend point"
        '
        'EditTrend
        '
        Me.EditTrend.Image = My.Resources.Resources.Wheel_24
        Me.EditTrend.Name = "EditTrend"
        Me.EditTrend.Size = New System.Drawing.Size(204, 26)
        Me.EditTrend.Text = "Edit trend point"
        '
        'DeleteTrend
        '
        Me.DeleteTrend.Image = My.Resources.Resources.Cross_32
        Me.DeleteTrend.Name = "DeleteTrend"
        Me.DeleteTrend.Size = New System.Drawing.Size(204, 26)
        Me.DeleteTrend.Text = "Delete trend point"
        '
        'ClsMATrendsBindingSource
        '
        Me.ClsMATrendsBindingSource.DataSource = GetType(IXNOVO.clsMATrends)
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colAdvancedReportItemStamp, Me.colAdvancedReportTitle, Me.colIsInternal, Me.colTrendTitle, Me.colTrendDescription, Me.colTrendPointPage, Me.colTrendPointCell, Me.colTrendUnitTitle, Me.colConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridTrends
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsSelection.UseIndicatorForSelection = False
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
        'colAdvancedReportItemStamp
        '
        Me.colAdvancedReportItemStamp.FieldName = "AdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.MinWidth = 24
        Me.colAdvancedReportItemStamp.Name = "colAdvancedReportItemStamp"
        Me.colAdvancedReportItemStamp.Width = 87
        '
        'colAdvancedReportTitle
        '
        Me.colAdvancedReportTitle.FieldName = "AdvancedReportTitle"
        Me.colAdvancedReportTitle.MinWidth = 24
        Me.colAdvancedReportTitle.Name = "colAdvancedReportTitle"
        Me.colAdvancedReportTitle.Width = 87
        '
        'colIsInternal
        '
        Me.colIsInternal.FieldName = "IsInternal"
        Me.colIsInternal.MinWidth = 24
        Me.colIsInternal.Name = "colIsInternal"
        Me.colIsInternal.Width = 87
        '
        'colTrendTitle
        '
        Me.colTrendTitle.Caption = "Trend title"
        Me.colTrendTitle.FieldName = "TrendTitle"
        Me.colTrendTitle.MinWidth = 24
        Me.colTrendTitle.Name = "colTrendTitle"
        Me.colTrendTitle.OptionsColumn.AllowEdit = False
        Me.colTrendTitle.OptionsColumn.AllowFocus = False
        Me.colTrendTitle.OptionsColumn.AllowMove = False
        Me.colTrendTitle.OptionsColumn.AllowShowHide = False
        Me.colTrendTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTrendTitle.OptionsColumn.ReadOnly = True
        Me.colTrendTitle.ToolTip = "Trend title"
        Me.colTrendTitle.Visible = True
        Me.colTrendTitle.VisibleIndex = 0
        Me.colTrendTitle.Width = 297
        '
        'colTrendDescription
        '
        Me.colTrendDescription.FieldName = "TrendDescription"
        Me.colTrendDescription.MinWidth = 24
        Me.colTrendDescription.Name = "colTrendDescription"
        Me.colTrendDescription.Width = 87
        '
        'colTrendPointPage
        '
        Me.colTrendPointPage.FieldName = "TrendPointPage"
        Me.colTrendPointPage.MinWidth = 24
        Me.colTrendPointPage.Name = "colTrendPointPage"
        Me.colTrendPointPage.Width = 87
        '
        'colTrendPointCell
        '
        Me.colTrendPointCell.FieldName = "TrendPointCell"
        Me.colTrendPointCell.MinWidth = 24
        Me.colTrendPointCell.Name = "colTrendPointCell"
        Me.colTrendPointCell.Width = 87
        '
        'colTrendUnitTitle
        '
        Me.colTrendUnitTitle.Caption = "Unit"
        Me.colTrendUnitTitle.FieldName = "TrendUnitTitle"
        Me.colTrendUnitTitle.MaxWidth = 46
        Me.colTrendUnitTitle.MinWidth = 46
        Me.colTrendUnitTitle.Name = "colTrendUnitTitle"
        Me.colTrendUnitTitle.OptionsColumn.AllowEdit = False
        Me.colTrendUnitTitle.OptionsColumn.AllowFocus = False
        Me.colTrendUnitTitle.OptionsColumn.AllowMove = False
        Me.colTrendUnitTitle.OptionsColumn.AllowShowHide = False
        Me.colTrendUnitTitle.OptionsColumn.AllowSize = False
        Me.colTrendUnitTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTrendUnitTitle.OptionsColumn.FixedWidth = True
        Me.colTrendUnitTitle.OptionsColumn.ReadOnly = True
        Me.colTrendUnitTitle.ToolTip = "Trend unit"
        Me.colTrendUnitTitle.Visible = True
        Me.colTrendUnitTitle.VisibleIndex = 1
        Me.colTrendUnitTitle.Width = 46
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'RepositoryItemMemoEditDetails
        '
        Me.RepositoryItemMemoEditDetails.Name = "RepositoryItemMemoEditDetails"
        '
        'RepositoryItemPictureEditIcons
        '
        Me.RepositoryItemPictureEditIcons.Name = "RepositoryItemPictureEditIcons"
        '
        'txtRemarks
        '
        Me.txtRemarks.EditValue = ""
        Me.txtRemarks.Location = New System.Drawing.Point(85, 132)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Properties.MaxLength = 255
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(516, 162)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtRemarks, OptionsSpelling1)
        Me.txtRemarks.TabIndex = 3
        Me.txtRemarks.ToolTip = "Advanced report description"
        Me.txtRemarks.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtViewAdvancedReport
        '
        Me.cbtViewAdvancedReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cbtViewAdvancedReport.ImageOptions.SvgImage = CType(resources.GetObject("cbtViewAdvancedReport.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtViewAdvancedReport.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtViewAdvancedReport.Location = New System.Drawing.Point(572, 96)
        Me.cbtViewAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtViewAdvancedReport.Name = "cbtViewAdvancedReport"
        Me.cbtViewAdvancedReport.Size = New System.Drawing.Size(29, 29)
        Me.cbtViewAdvancedReport.TabIndex = 2
        Me.cbtViewAdvancedReport.ToolTip = "View advanced report details"
        Me.cbtViewAdvancedReport.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cbtAdvancedReportFile
        '
        Me.cbtAdvancedReportFile.Location = New System.Drawing.Point(85, 96)
        Me.cbtAdvancedReportFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtAdvancedReportFile.Name = "cbtAdvancedReportFile"
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        EditorButtonImageOptions3.SvgImage = CType(resources.GetObject("EditorButtonImageOptions3.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtAdvancedReportFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Select external form file: Word, Excel", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Select internal format form file", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cbtAdvancedReportFile.Properties.NullValuePrompt = "Select advanced report file"
        Me.cbtAdvancedReportFile.Properties.ReadOnly = True
        Me.cbtAdvancedReportFile.Size = New System.Drawing.Size(482, 30)
        Me.cbtAdvancedReportFile.TabIndex = 2
        Me.cbtAdvancedReportFile.ToolTip = "Selected advanced report external file or internal advanced report file"
        Me.cbtAdvancedReportFile.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'txtAdvancedReportTitle
        '
        Me.SpellCheckerPOL.SetCanCheckText(Me.txtAdvancedReportTitle, False)
        Me.txtAdvancedReportTitle.EditValue = ""
        Me.txtAdvancedReportTitle.Location = New System.Drawing.Point(85, 38)
        Me.txtAdvancedReportTitle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtAdvancedReportTitle.Name = "txtAdvancedReportTitle"
        Me.txtAdvancedReportTitle.Properties.MaxLength = 200
        Me.txtAdvancedReportTitle.Properties.NullValuePrompt = "Input advanced report title"
        Me.SpellCheckerPOL.SetShowSpellCheckMenu(Me.txtAdvancedReportTitle, True)
        Me.txtAdvancedReportTitle.Size = New System.Drawing.Size(516, 22)
        Me.SpellCheckerPOL.SetSpellCheckerOptions(Me.txtAdvancedReportTitle, OptionsSpelling2)
        Me.txtAdvancedReportTitle.TabIndex = 0
        Me.txtAdvancedReportTitle.ToolTip = "Advanced report title"
        Me.txtAdvancedReportTitle.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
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
        Me.panHeader.Size = New System.Drawing.Size(972, 56)
        Me.panHeader.TabIndex = 9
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
        Me.panCaptions.Size = New System.Drawing.Size(886, 56)
        Me.panCaptions.TabIndex = 7
        '
        'lblSubheader
        '
        Me.lblSubheader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheader.Location = New System.Drawing.Point(3, 28)
        Me.lblSubheader.Name = "lblSubheader"
        Me.lblSubheader.Size = New System.Drawing.Size(880, 28)
        Me.lblSubheader.TabIndex = 6
        Me.lblSubheader.Text = "   "
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(4, 4)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(878, 20)
        Me.lblHeader.TabIndex = 5
        Me.lblHeader.Text = "Manage advance report"
        '
        'picHeader
        '
        Me.picHeader.Image = My.Resources.Resources.DocAdvanced_32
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
        Me.btnHelp.Location = New System.Drawing.Point(940, 4)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 33)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.TabStop = False
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'dlgEncloseFileExternal
        '
        Me.dlgEncloseFileExternal.FileName = "Enclose advanced report file"
        Me.dlgEncloseFileExternal.Filter = "Word file 97-2003(*.doc)|*.doc|Word file(*.docx)|*.docx|Excel file 97-2003(*.xls)" &
    "|*.xls|Excel file(*.xlsx)|*xlsx"
        '
        'SpellCheckerPOL
        '
        Me.SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
        Me.SpellCheckerPOL.ParentContainer = Nothing
        '
        'imlIML
        '
        Me.imlIML.ImageStream = CType(resources.GetObject("imlIML.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIML.TransparentColor = System.Drawing.Color.Transparent
        Me.imlIML.Images.SetKeyName(0, "Doc_32.png")
        Me.imlIML.Images.SetKeyName(1, "DocEdit_32.png")
        Me.imlIML.Images.SetKeyName(2, "DocDel_32.png")
        Me.imlIML.Images.SetKeyName(3, "Printer_16_1.png")
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.tabpanInternal)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Controls.Add(Me.panHeader)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 60.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 226.0001!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(978, 680)
        Me.tabpanBase.TabIndex = 10
        '
        'tabpanInternal
        '
        Me.tabpanBase.SetColumn(Me.tabpanInternal, 0)
        Me.tabpanInternal.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 611.2398!), New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 22.36!)})
        Me.tabpanInternal.Controls.Add(Me.gboxAdvancedReportOverview)
        Me.tabpanInternal.Controls.Add(Me.gboxGeneral)
        Me.tabpanInternal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanInternal.Location = New System.Drawing.Point(0, 60)
        Me.tabpanInternal.Margin = New System.Windows.Forms.Padding(0)
        Me.tabpanInternal.Name = "tabpanInternal"
        Me.tabpanBase.SetRow(Me.tabpanInternal, 1)
        Me.tabpanInternal.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26.0!)})
        Me.tabpanInternal.Size = New System.Drawing.Size(978, 570)
        Me.tabpanInternal.TabIndex = 11
        '
        'gboxAdvancedReportOverview
        '
        Me.gboxAdvancedReportOverview.CaptionImageOptions.Image = My.Resources.Resources.DocAdvanced_16
        Me.tabpanInternal.SetColumn(Me.gboxAdvancedReportOverview, 1)
        Me.gboxAdvancedReportOverview.Controls.Add(Me.tabpanAdvancedReportInternal)
        Me.gboxAdvancedReportOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxAdvancedReportOverview.Location = New System.Drawing.Point(614, 3)
        Me.gboxAdvancedReportOverview.Name = "gboxAdvancedReportOverview"
        Me.tabpanInternal.SetRow(Me.gboxAdvancedReportOverview, 0)
        Me.gboxAdvancedReportOverview.Size = New System.Drawing.Size(361, 564)
        Me.gboxAdvancedReportOverview.TabIndex = 0
        Me.gboxAdvancedReportOverview.Text = "Advanced report overview"
        '
        'tabpanAdvancedReportInternal
        '
        Me.tabpanAdvancedReportInternal.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanAdvancedReportInternal.Controls.Add(Me.docviewAdvancedReportOverview)
        Me.tabpanAdvancedReportInternal.Controls.Add(Me.stackButtons)
        Me.tabpanAdvancedReportInternal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanAdvancedReportInternal.Location = New System.Drawing.Point(2, 28)
        Me.tabpanAdvancedReportInternal.Name = "tabpanAdvancedReportInternal"
        Me.tabpanAdvancedReportInternal.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 522.7997!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 37.99999!)})
        Me.tabpanAdvancedReportInternal.Size = New System.Drawing.Size(357, 534)
        Me.tabpanAdvancedReportInternal.TabIndex = 0
        '
        'docviewAdvancedReportOverview
        '
        Me.docviewAdvancedReportOverview.AutoScroll = True
        Me.tabpanAdvancedReportInternal.SetColumn(Me.docviewAdvancedReportOverview, 0)
        Me.docviewAdvancedReportOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docviewAdvancedReportOverview.IsMetric = True
        Me.docviewAdvancedReportOverview.Location = New System.Drawing.Point(4, 4)
        Me.docviewAdvancedReportOverview.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.docviewAdvancedReportOverview.Name = "docviewAdvancedReportOverview"
        Me.tabpanAdvancedReportInternal.SetRow(Me.docviewAdvancedReportOverview, 0)
        Me.docviewAdvancedReportOverview.ShowPageMargins = False
        Me.docviewAdvancedReportOverview.Size = New System.Drawing.Size(349, 488)
        Me.docviewAdvancedReportOverview.TabIndex = 1
        '
        'stackButtons
        '
        Me.tabpanAdvancedReportInternal.SetColumn(Me.stackButtons, 0)
        Me.stackButtons.Controls.Add(Me.cbtExportAdvancedReport)
        Me.stackButtons.Controls.Add(Me.cbtPrintAdvancedReport)
        Me.stackButtons.Controls.Add(Me.cbtViewInternalAdvancedReport)
        Me.stackButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stackButtons.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.stackButtons.Location = New System.Drawing.Point(0, 496)
        Me.stackButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.stackButtons.Name = "stackButtons"
        Me.tabpanAdvancedReportInternal.SetRow(Me.stackButtons, 1)
        Me.stackButtons.Size = New System.Drawing.Size(357, 38)
        Me.stackButtons.TabIndex = 0
        '
        'cbtExportAdvancedReport
        '
        Me.cbtExportAdvancedReport.ImageOptions.SvgImage = CType(resources.GetObject("cbtExportAdvancedReport.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cbtExportAdvancedReport.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cbtExportAdvancedReport.Location = New System.Drawing.Point(263, 5)
        Me.cbtExportAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 8, 2)
        Me.cbtExportAdvancedReport.Name = "cbtExportAdvancedReport"
        Me.cbtExportAdvancedReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtExportAdvancedReport.TabIndex = 2
        Me.cbtExportAdvancedReport.Text = "Export"
        Me.cbtExportAdvancedReport.ToolTip = "Shows export advanced report dialog"
        '
        'cbtPrintAdvancedReport
        '
        Me.cbtPrintAdvancedReport.Appearance.Options.UseTextOptions = True
        Me.cbtPrintAdvancedReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtPrintAdvancedReport.ImageOptions.ImageIndex = 3
        Me.cbtPrintAdvancedReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtPrintAdvancedReport.Location = New System.Drawing.Point(171, 5)
        Me.cbtPrintAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtPrintAdvancedReport.Name = "cbtPrintAdvancedReport"
        Me.cbtPrintAdvancedReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtPrintAdvancedReport.TabIndex = 1
        Me.cbtPrintAdvancedReport.Text = "Print"
        Me.cbtPrintAdvancedReport.ToolTipTitle = "Shows print advanced report dialog"
        '
        'cbtViewInternalAdvancedReport
        '
        Me.cbtViewInternalAdvancedReport.Appearance.Options.UseTextOptions = True
        Me.cbtViewInternalAdvancedReport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cbtViewInternalAdvancedReport.ImageOptions.Image = My.Resources.Resources.DocAdvanced_16
        Me.cbtViewInternalAdvancedReport.ImageOptions.ImageIndex = 3
        Me.cbtViewInternalAdvancedReport.ImageOptions.ImageList = Me.imlIML
        Me.cbtViewInternalAdvancedReport.Location = New System.Drawing.Point(79, 5)
        Me.cbtViewInternalAdvancedReport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtViewInternalAdvancedReport.Name = "cbtViewInternalAdvancedReport"
        Me.cbtViewInternalAdvancedReport.Size = New System.Drawing.Size(86, 27)
        Me.cbtViewInternalAdvancedReport.TabIndex = 0
        Me.cbtViewInternalAdvancedReport.Text = "View"
        Me.cbtViewInternalAdvancedReport.ToolTipTitle = "Shows print advanced report dialog"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtCancel)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 633)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel2, 2)
        Me.StackPanel2.Size = New System.Drawing.Size(972, 44)
        Me.StackPanel2.TabIndex = 10
        '
        'provErrEntry
        '
        Me.provErrEntry.ContainerControl = Me
        '
        'dlgEncloseFileInternal
        '
        Me.dlgEncloseFileInternal.FileName = "Enclose advanced report file"
        Me.dlgEncloseFileInternal.Filter = "Internal file format(*.repx)|*.repx"
        '
        'dlgSaveInternalFile
        '
        Me.dlgSaveInternalFile.Filter = "Advanced report layout(*.repx)|*.repx"
        '
        'dlgExportAdvancedReport
        '
        Me.dlgExportAdvancedReport.Filter = "CSV format|*.csv|DOCX Word format|*.docx|HTML format|*.html|JPG image|*.jpg|MHT" &
    " format|*.mht|PDF format|*.pdf|RTF format|*.rtf|XSLX Excel format|*.xlsx"
        Me.dlgExportAdvancedReport.FilterIndex = 6
        Me.dlgExportAdvancedReport.Title = "Export advanced report layout"
        '
        'dlgAdvancedReportNewEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 680)
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAdvancedReportNewEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgAdvancedReportNewEdit"
        CType(Me.gboxGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxGeneral.ResumeLayout(False)
        CType(Me.cmbAdvancedReportType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxTrends, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxTrends.ResumeLayout(False)
        CType(Me.TablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablePanel2.ResumeLayout(False)
        CType(Me.panButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtons.ResumeLayout(False)
        CType(Me.gridTrends, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuTrends.ResumeLayout(False)
        CType(Me.ClsMATrendsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbtAdvancedReportFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdvancedReportTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHeader.ResumeLayout(False)
        Me.panCaptions.ResumeLayout(False)
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.tabpanInternal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanInternal.ResumeLayout(False)
        CType(Me.gboxAdvancedReportOverview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxAdvancedReportOverview.ResumeLayout(False)
        CType(Me.tabpanAdvancedReportInternal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanAdvancedReportInternal.ResumeLayout(False)
        CType(Me.stackButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stackButtons.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.provErrEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAdvancedReportTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    Friend WithEvents cbtAdvancedReportFile As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents dlgEncloseFileExternal As OpenFileDialog
    Friend WithEvents cbtViewAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents gboxTrends As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridTrends As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEditDetails As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemPictureEditIcons As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents cbtDeleteTrend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditTrend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNewTrend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ClsMATrendsBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReportTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsInternal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrendTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrendDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrendPointPage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrendPointCell As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTrendUnitTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents imlIML As ImageList
    Friend WithEvents popmnuTrends As ContextMenuStrip
    Friend WithEvents ViewTrend As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewTrend As ToolStripMenuItem
    Friend WithEvents EditTrend As ToolStripMenuItem
    Friend WithEvents DeleteTrend As ToolStripMenuItem
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents panButtons As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbAdvancedReportType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dlgEncloseFileInternal As OpenFileDialog
    Friend WithEvents dlgSaveInternalFile As SaveFileDialog
    Friend WithEvents tabpanInternal As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxAdvancedReportOverview As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanAdvancedReportInternal As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents docviewAdvancedReportOverview As DevExpress.XtraPrinting.Preview.DocumentViewer
    Friend WithEvents stackButtons As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtExportAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtPrintAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgExportAdvancedReport As SaveFileDialog
    Friend WithEvents cbtViewInternalAdvancedReport As DevExpress.XtraEditors.SimpleButton
End Class
