<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCIIDataManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCIIDataManager))
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridCIIData = New DevExpress.XtraGrid.GridControl()
        Me.ClsDRCIIDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.popmnuCIIData = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewCIIData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewCIIData = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCIIData = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCIIData = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainViewCIIData = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIIYear = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIICapacity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIIRequired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIITargeted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIID1factor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIID2factor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIID3factor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCIID4factor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.cbtClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtView = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridCIIData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRCIIDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuCIIData.SuspendLayout()
        CType(Me.gviewMainViewCIIData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(748, 394)
        Me.tabpanBase.TabIndex = 2
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridCIIData)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(742, 348)
        Me.gboxX.TabIndex = 0
        Me.gboxX.Text = "CII - Carbon Intensity Indicator - data"
        '
        'gridCIIData
        '
        Me.gridCIIData.DataSource = Me.ClsDRCIIDataBindingSource
        Me.gridCIIData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridCIIData.EmbeddedNavigator.ContextMenuStrip = Me.popmnuCIIData
        Me.gridCIIData.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridCIIData.Location = New System.Drawing.Point(2, 28)
        Me.gridCIIData.MainView = Me.gviewMainViewCIIData
        Me.gridCIIData.Margin = New System.Windows.Forms.Padding(4)
        Me.gridCIIData.Name = "gridCIIData"
        Me.gridCIIData.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit})
        Me.gridCIIData.Size = New System.Drawing.Size(738, 318)
        Me.gridCIIData.TabIndex = 1
        Me.gridCIIData.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewCIIData})
        '
        'ClsDRCIIDataBindingSource
        '
        Me.ClsDRCIIDataBindingSource.DataSource = GetType(IXNOVO.clsDRCIIData)
        '
        'popmnuCIIData
        '
        Me.popmnuCIIData.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuCIIData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewCIIData, Me.ToolStripSeparator1, Me.NewCIIData, Me.EditCIIData, Me.DeleteCIIData})
        Me.popmnuCIIData.Name = "popmnuPositions"
        Me.popmnuCIIData.Size = New System.Drawing.Size(182, 114)
        '
        'ViewCIIData
        '
        Me.ViewCIIData.Image = My.Resources.Resources.Info_16
        Me.ViewCIIData.Name = "ViewCIIData"
        Me.ViewCIIData.Size = New System.Drawing.Size(181, 26)
        Me.ViewCIIData.Text = "View CII data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'NewCIIData
        '
        Me.NewCIIData.Image = My.Resources.Resources.CII_16
        Me.NewCIIData.Name = "NewCIIData"
        Me.NewCIIData.Size = New System.Drawing.Size(181, 26)
        Me.NewCIIData.Text = "New CII data"
        '
        'EditCIIData
        '
        Me.EditCIIData.Image = My.Resources.Resources.Wheel_24
        Me.EditCIIData.Name = "EditCIIData"
        Me.EditCIIData.Size = New System.Drawing.Size(181, 26)
        Me.EditCIIData.Text = "Edit CII data"
        '
        'DeleteCIIData
        '
        Me.DeleteCIIData.Image = My.Resources.Resources.Cross_32
        Me.DeleteCIIData.Name = "DeleteCIIData"
        Me.DeleteCIIData.Size = New System.Drawing.Size(181, 26)
        Me.DeleteCIIData.Text = "Delete CII data"
        '
        'gviewMainViewCIIData
        '
        Me.gviewMainViewCIIData.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewCIIData.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewCIIData.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewCIIData.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewCIIData.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colCIIYear, Me.colCIICapacity, Me.colCIIRequired, Me.colCIITargeted, Me.colCIID1factor, Me.colCIID2factor, Me.colCIID3factor, Me.colCIID4factor, Me.colConnectionString})
        Me.gviewMainViewCIIData.DetailHeight = 431
        Me.gviewMainViewCIIData.GridControl = Me.gridCIIData
        Me.gviewMainViewCIIData.Name = "gviewMainViewCIIData"
        Me.gviewMainViewCIIData.OptionsBehavior.Editable = False
        Me.gviewMainViewCIIData.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewCIIData.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewCIIData.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewCIIData.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewCIIData.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainViewCIIData.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewCIIData.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewCIIData.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 25
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 94
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 25
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 94
        '
        'colCIIYear
        '
        Me.colCIIYear.AppearanceCell.Options.UseTextOptions = True
        Me.colCIIYear.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIIYear.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIIYear.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIIYear.Caption = "Year"
        Me.colCIIYear.FieldName = "CIIYear"
        Me.colCIIYear.MaxWidth = 80
        Me.colCIIYear.MinWidth = 80
        Me.colCIIYear.Name = "colCIIYear"
        Me.colCIIYear.OptionsColumn.AllowEdit = False
        Me.colCIIYear.OptionsColumn.AllowMove = False
        Me.colCIIYear.OptionsColumn.AllowShowHide = False
        Me.colCIIYear.OptionsColumn.AllowSize = False
        Me.colCIIYear.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIIYear.OptionsColumn.FixedWidth = True
        Me.colCIIYear.OptionsColumn.ReadOnly = True
        Me.colCIIYear.OptionsFilter.AllowAutoFilter = False
        Me.colCIIYear.OptionsFilter.AllowFilter = False
        Me.colCIIYear.Visible = True
        Me.colCIIYear.VisibleIndex = 0
        Me.colCIIYear.Width = 80
        '
        'colCIICapacity
        '
        Me.colCIICapacity.AppearanceCell.Options.UseTextOptions = True
        Me.colCIICapacity.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIICapacity.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIICapacity.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIICapacity.Caption = "Capacity"
        Me.colCIICapacity.FieldName = "CIICapacity"
        Me.colCIICapacity.MaxWidth = 80
        Me.colCIICapacity.MinWidth = 80
        Me.colCIICapacity.Name = "colCIICapacity"
        Me.colCIICapacity.OptionsColumn.AllowEdit = False
        Me.colCIICapacity.OptionsColumn.AllowMove = False
        Me.colCIICapacity.OptionsColumn.AllowShowHide = False
        Me.colCIICapacity.OptionsColumn.AllowSize = False
        Me.colCIICapacity.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIICapacity.OptionsColumn.FixedWidth = True
        Me.colCIICapacity.OptionsColumn.ReadOnly = True
        Me.colCIICapacity.OptionsFilter.AllowAutoFilter = False
        Me.colCIICapacity.OptionsFilter.AllowFilter = False
        Me.colCIICapacity.Visible = True
        Me.colCIICapacity.VisibleIndex = 1
        Me.colCIICapacity.Width = 80
        '
        'colCIIRequired
        '
        Me.colCIIRequired.AppearanceCell.Options.UseTextOptions = True
        Me.colCIIRequired.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIIRequired.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIIRequired.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIIRequired.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCIIRequired.Caption = "CII required [gCo2/Capacity*NM]"
        Me.colCIIRequired.FieldName = "CIIRequired"
        Me.colCIIRequired.MaxWidth = 90
        Me.colCIIRequired.MinWidth = 90
        Me.colCIIRequired.Name = "colCIIRequired"
        Me.colCIIRequired.OptionsColumn.AllowEdit = False
        Me.colCIIRequired.OptionsColumn.AllowMove = False
        Me.colCIIRequired.OptionsColumn.AllowShowHide = False
        Me.colCIIRequired.OptionsColumn.AllowSize = False
        Me.colCIIRequired.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIIRequired.OptionsColumn.FixedWidth = True
        Me.colCIIRequired.OptionsColumn.ReadOnly = True
        Me.colCIIRequired.OptionsFilter.AllowAutoFilter = False
        Me.colCIIRequired.OptionsFilter.AllowFilter = False
        Me.colCIIRequired.Visible = True
        Me.colCIIRequired.VisibleIndex = 2
        Me.colCIIRequired.Width = 90
        '
        'colCIITargeted
        '
        Me.colCIITargeted.AppearanceCell.Options.UseTextOptions = True
        Me.colCIITargeted.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIITargeted.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIITargeted.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIITargeted.Caption = "CII targeted  [gCo2/Capacity*NM]"
        Me.colCIITargeted.FieldName = "CIITargeted"
        Me.colCIITargeted.MaxWidth = 90
        Me.colCIITargeted.MinWidth = 90
        Me.colCIITargeted.Name = "colCIITargeted"
        Me.colCIITargeted.OptionsColumn.AllowEdit = False
        Me.colCIITargeted.OptionsColumn.AllowMove = False
        Me.colCIITargeted.OptionsColumn.AllowShowHide = False
        Me.colCIITargeted.OptionsColumn.AllowSize = False
        Me.colCIITargeted.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIITargeted.OptionsColumn.FixedWidth = True
        Me.colCIITargeted.OptionsColumn.ReadOnly = True
        Me.colCIITargeted.OptionsFilter.AllowAutoFilter = False
        Me.colCIITargeted.OptionsFilter.AllowFilter = False
        Me.colCIITargeted.Visible = True
        Me.colCIITargeted.VisibleIndex = 3
        Me.colCIITargeted.Width = 90
        '
        'colCIID1factor
        '
        Me.colCIID1factor.AppearanceCell.Options.UseTextOptions = True
        Me.colCIID1factor.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID1factor.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIID1factor.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID1factor.Caption = "d1 vector"
        Me.colCIID1factor.FieldName = "CIID1factor"
        Me.colCIID1factor.MaxWidth = 90
        Me.colCIID1factor.MinWidth = 90
        Me.colCIID1factor.Name = "colCIID1factor"
        Me.colCIID1factor.OptionsColumn.AllowEdit = False
        Me.colCIID1factor.OptionsColumn.AllowMove = False
        Me.colCIID1factor.OptionsColumn.AllowShowHide = False
        Me.colCIID1factor.OptionsColumn.AllowSize = False
        Me.colCIID1factor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIID1factor.OptionsColumn.FixedWidth = True
        Me.colCIID1factor.OptionsColumn.ReadOnly = True
        Me.colCIID1factor.OptionsFilter.AllowAutoFilter = False
        Me.colCIID1factor.OptionsFilter.AllowFilter = False
        Me.colCIID1factor.Visible = True
        Me.colCIID1factor.VisibleIndex = 4
        Me.colCIID1factor.Width = 90
        '
        'colCIID2factor
        '
        Me.colCIID2factor.AppearanceCell.Options.UseTextOptions = True
        Me.colCIID2factor.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID2factor.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIID2factor.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID2factor.Caption = "d2 vector"
        Me.colCIID2factor.FieldName = "CIID2factor"
        Me.colCIID2factor.MaxWidth = 90
        Me.colCIID2factor.MinWidth = 90
        Me.colCIID2factor.Name = "colCIID2factor"
        Me.colCIID2factor.OptionsColumn.AllowEdit = False
        Me.colCIID2factor.OptionsColumn.AllowMove = False
        Me.colCIID2factor.OptionsColumn.AllowShowHide = False
        Me.colCIID2factor.OptionsColumn.AllowSize = False
        Me.colCIID2factor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIID2factor.OptionsColumn.FixedWidth = True
        Me.colCIID2factor.OptionsColumn.ReadOnly = True
        Me.colCIID2factor.OptionsFilter.AllowAutoFilter = False
        Me.colCIID2factor.OptionsFilter.AllowFilter = False
        Me.colCIID2factor.Visible = True
        Me.colCIID2factor.VisibleIndex = 5
        Me.colCIID2factor.Width = 90
        '
        'colCIID3factor
        '
        Me.colCIID3factor.AppearanceCell.Options.UseTextOptions = True
        Me.colCIID3factor.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID3factor.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIID3factor.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID3factor.Caption = "d3 vector"
        Me.colCIID3factor.FieldName = "CIID3factor"
        Me.colCIID3factor.MaxWidth = 90
        Me.colCIID3factor.MinWidth = 90
        Me.colCIID3factor.Name = "colCIID3factor"
        Me.colCIID3factor.OptionsColumn.AllowEdit = False
        Me.colCIID3factor.OptionsColumn.AllowMove = False
        Me.colCIID3factor.OptionsColumn.AllowShowHide = False
        Me.colCIID3factor.OptionsColumn.AllowSize = False
        Me.colCIID3factor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIID3factor.OptionsColumn.FixedWidth = True
        Me.colCIID3factor.OptionsColumn.ReadOnly = True
        Me.colCIID3factor.OptionsFilter.AllowAutoFilter = False
        Me.colCIID3factor.OptionsFilter.AllowFilter = False
        Me.colCIID3factor.Visible = True
        Me.colCIID3factor.VisibleIndex = 6
        Me.colCIID3factor.Width = 90
        '
        'colCIID4factor
        '
        Me.colCIID4factor.AppearanceCell.Options.UseTextOptions = True
        Me.colCIID4factor.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID4factor.AppearanceHeader.Options.UseTextOptions = True
        Me.colCIID4factor.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCIID4factor.Caption = "d4 vector"
        Me.colCIID4factor.FieldName = "CIID4factor"
        Me.colCIID4factor.MaxWidth = 90
        Me.colCIID4factor.MinWidth = 90
        Me.colCIID4factor.Name = "colCIID4factor"
        Me.colCIID4factor.OptionsColumn.AllowEdit = False
        Me.colCIID4factor.OptionsColumn.AllowMove = False
        Me.colCIID4factor.OptionsColumn.AllowShowHide = False
        Me.colCIID4factor.OptionsColumn.AllowSize = False
        Me.colCIID4factor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCIID4factor.OptionsColumn.FixedWidth = True
        Me.colCIID4factor.OptionsColumn.ReadOnly = True
        Me.colCIID4factor.OptionsFilter.AllowAutoFilter = False
        Me.colCIID4factor.OptionsFilter.AllowFilter = False
        Me.colCIID4factor.Visible = True
        Me.colCIID4factor.VisibleIndex = 7
        Me.colCIID4factor.Width = 90
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 25
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 94
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtClose)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Controls.Add(Me.cbtView)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 357)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(742, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(660, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 6
        Me.cbtClose.Text = "Close"
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(578, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 11
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtDelete.Location = New System.Drawing.Point(493, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 5
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected CII data"
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtEdit.Location = New System.Drawing.Point(407, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 4
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected CII data"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtNew.Location = New System.Drawing.Point(321, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 3
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new CII data"
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.cbtView.Location = New System.Drawing.Point(235, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 2
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected unit"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'frmCIIDataManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 394)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmCIIDataManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(750, 800)
        Me.MinimumSize = New System.Drawing.Size(660, 400)
        Me.Name = "frmCIIDataManager"
        Me.Text = "CII Data Manager"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridCIIData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRCIIDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuCIIData.ResumeLayout(False)
        CType(Me.gviewMainViewCIIData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridCIIData As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewCIIData As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents ClsDRCIIDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIIYear As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIIRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIITargeted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIID1factor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIID2factor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIID3factor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCIID4factor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents popmnuCIIData As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewCIIData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCIIData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCIIData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewCIIData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents colCIICapacity As DevExpress.XtraGrid.Columns.GridColumn
End Class
