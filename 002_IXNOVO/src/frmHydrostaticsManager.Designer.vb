<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHydrostaticsManager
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHydrostaticsManager))
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridHydrostatics = New DevExpress.XtraGrid.GridControl()
        Me.popmnuHydrostatics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewHydrostatic = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditHydrostatic = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteHydrostatic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClsHydrostaticBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainViewHydrostatics = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDraft = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDensity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.cbtImportFile = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtExport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtImport = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgSaveConfiguration = New System.Windows.Forms.SaveFileDialog()
        Me.dlgLoadConfiguration = New System.Windows.Forms.OpenFileDialog()
        Me.dlgLoadFileHydrostaticsList = New System.Windows.Forms.OpenFileDialog()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.gridHydrostatics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuHydrostatics.SuspendLayout()
        CType(Me.ClsHydrostaticBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainViewHydrostatics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridHydrostatics)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(4, 4)
        Me.gboxX.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(851, 618)
        Me.gboxX.TabIndex = 12
        Me.gboxX.Text = "Hydrostatics data"
        '
        'gridHydrostatics
        '
        Me.gridHydrostatics.ContextMenuStrip = Me.popmnuHydrostatics
        Me.gridHydrostatics.DataSource = Me.ClsHydrostaticBindingSource
        Me.gridHydrostatics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridHydrostatics.EmbeddedNavigator.ContextMenuStrip = Me.popmnuHydrostatics
        Me.gridHydrostatics.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridHydrostatics.Location = New System.Drawing.Point(2, 28)
        Me.gridHydrostatics.MainView = Me.gviewMainViewHydrostatics
        Me.gridHydrostatics.Margin = New System.Windows.Forms.Padding(4)
        Me.gridHydrostatics.Name = "gridHydrostatics"
        Me.gridHydrostatics.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon})
        Me.gridHydrostatics.Size = New System.Drawing.Size(847, 588)
        Me.gridHydrostatics.TabIndex = 0
        Me.gridHydrostatics.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewHydrostatics})
        '
        'popmnuHydrostatics
        '
        Me.popmnuHydrostatics.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuHydrostatics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewHydrostatic, Me.EditHydrostatic, Me.DeleteHydrostatic})
        Me.popmnuHydrostatics.Name = "popmnuPositions"
        Me.popmnuHydrostatics.Size = New System.Drawing.Size(127, 82)
        '
        'NewHydrostatic
        '
        Me.NewHydrostatic.Image = My.Resources.Resources.Hydrostatics_16
        Me.NewHydrostatic.Name = "NewHydrostatic"
        Me.NewHydrostatic.Size = New System.Drawing.Size(126, 26)
        Me.NewHydrostatic.Text = "New"
        '
        'EditHydrostatic
        '
        Me.EditHydrostatic.Image = My.Resources.Resources.Wheel_24
        Me.EditHydrostatic.Name = "EditHydrostatic"
        Me.EditHydrostatic.Size = New System.Drawing.Size(126, 26)
        Me.EditHydrostatic.Text = "Edit"
        '
        'DeleteHydrostatic
        '
        Me.DeleteHydrostatic.Image = My.Resources.Resources.Cross_32
        Me.DeleteHydrostatic.Name = "DeleteHydrostatic"
        Me.DeleteHydrostatic.Size = New System.Drawing.Size(126, 26)
        Me.DeleteHydrostatic.Text = "Delete"
        '
        'ClsHydrostaticBindingSource
        '
        Me.ClsHydrostaticBindingSource.DataSource = GetType(IXNOVO.clsHydrostatic)
        '
        'gviewMainViewHydrostatics
        '
        Me.gviewMainViewHydrostatics.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewHydrostatics.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewHydrostatics.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewHydrostatics.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewHydrostatics.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colDraft, Me.colDensity, Me.colV, Me.colD, Me.colConnectionString, Me.colComments})
        Me.gviewMainViewHydrostatics.DetailHeight = 431
        Me.gviewMainViewHydrostatics.GridControl = Me.gridHydrostatics
        Me.gviewMainViewHydrostatics.Name = "gviewMainViewHydrostatics"
        Me.gviewMainViewHydrostatics.OptionsBehavior.Editable = False
        Me.gviewMainViewHydrostatics.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewHydrostatics.OptionsFind.AlwaysVisible = True
        Me.gviewMainViewHydrostatics.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewHydrostatics.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewHydrostatics.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewHydrostatics.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewHydrostatics.OptionsView.ShowIndicator = False
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.Width = 87
        '
        'colDraft
        '
        Me.colDraft.AppearanceCell.Options.UseTextOptions = True
        Me.colDraft.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colDraft.AppearanceHeader.Options.UseTextOptions = True
        Me.colDraft.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colDraft.Caption = "Tm [m]"
        Me.colDraft.DisplayFormat.FormatString = "F2"
        Me.colDraft.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDraft.FieldName = "Draft"
        Me.colDraft.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colDraft.MaxWidth = 87
        Me.colDraft.MinWidth = 87
        Me.colDraft.Name = "colDraft"
        Me.colDraft.OptionsColumn.AllowEdit = False
        Me.colDraft.OptionsColumn.AllowFocus = False
        Me.colDraft.OptionsColumn.AllowMove = False
        Me.colDraft.OptionsColumn.AllowShowHide = False
        Me.colDraft.OptionsColumn.AllowSize = False
        Me.colDraft.OptionsColumn.FixedWidth = True
        Me.colDraft.OptionsColumn.ReadOnly = True
        Me.colDraft.OptionsColumn.TabStop = False
        Me.colDraft.Visible = True
        Me.colDraft.VisibleIndex = 0
        Me.colDraft.Width = 87
        '
        'colDensity
        '
        Me.colDensity.AppearanceCell.Options.UseTextOptions = True
        Me.colDensity.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colDensity.AppearanceHeader.Options.UseTextOptions = True
        Me.colDensity.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colDensity.Caption = "Density [t/m3]"
        Me.colDensity.DisplayFormat.FormatString = "F3"
        Me.colDensity.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDensity.FieldName = "Density"
        Me.colDensity.MaxWidth = 94
        Me.colDensity.MinWidth = 94
        Me.colDensity.Name = "colDensity"
        Me.colDensity.OptionsColumn.AllowEdit = False
        Me.colDensity.OptionsColumn.AllowFocus = False
        Me.colDensity.OptionsColumn.AllowMove = False
        Me.colDensity.OptionsColumn.AllowShowHide = False
        Me.colDensity.OptionsColumn.AllowSize = False
        Me.colDensity.OptionsColumn.FixedWidth = True
        Me.colDensity.OptionsColumn.ReadOnly = True
        Me.colDensity.OptionsColumn.TabStop = False
        Me.colDensity.Visible = True
        Me.colDensity.VisibleIndex = 1
        Me.colDensity.Width = 94
        '
        'colV
        '
        Me.colV.AppearanceCell.Options.UseTextOptions = True
        Me.colV.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colV.AppearanceHeader.Options.UseTextOptions = True
        Me.colV.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colV.Caption = "V [m3]"
        Me.colV.DisplayFormat.FormatString = "F2"
        Me.colV.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colV.FieldName = "V"
        Me.colV.MaxWidth = 87
        Me.colV.MinWidth = 87
        Me.colV.Name = "colV"
        Me.colV.OptionsColumn.AllowEdit = False
        Me.colV.OptionsColumn.AllowFocus = False
        Me.colV.OptionsColumn.AllowMove = False
        Me.colV.OptionsColumn.AllowShowHide = False
        Me.colV.OptionsColumn.AllowSize = False
        Me.colV.OptionsColumn.FixedWidth = True
        Me.colV.OptionsColumn.ReadOnly = True
        Me.colV.OptionsColumn.TabStop = False
        Me.colV.Visible = True
        Me.colV.VisibleIndex = 2
        Me.colV.Width = 87
        '
        'colD
        '
        Me.colD.AppearanceCell.Options.UseTextOptions = True
        Me.colD.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colD.AppearanceHeader.Options.UseTextOptions = True
        Me.colD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colD.Caption = "D [t/m3]"
        Me.colD.DisplayFormat.FormatString = "F2"
        Me.colD.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colD.FieldName = "D"
        Me.colD.MaxWidth = 87
        Me.colD.MinWidth = 87
        Me.colD.Name = "colD"
        Me.colD.OptionsColumn.AllowEdit = False
        Me.colD.OptionsColumn.AllowFocus = False
        Me.colD.OptionsColumn.AllowMove = False
        Me.colD.OptionsColumn.AllowShowHide = False
        Me.colD.OptionsColumn.AllowSize = False
        Me.colD.OptionsColumn.FixedWidth = True
        Me.colD.OptionsColumn.ReadOnly = True
        Me.colD.OptionsColumn.TabStop = False
        Me.colD.Visible = True
        Me.colD.VisibleIndex = 3
        Me.colD.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'colComments
        '
        Me.colComments.Caption = "Comments"
        Me.colComments.FieldName = "Comments"
        Me.colComments.MinWidth = 24
        Me.colComments.Name = "colComments"
        Me.colComments.OptionsColumn.AllowEdit = False
        Me.colComments.OptionsColumn.AllowFocus = False
        Me.colComments.OptionsColumn.AllowMove = False
        Me.colComments.OptionsColumn.AllowShowHide = False
        Me.colComments.OptionsColumn.ReadOnly = True
        Me.colComments.OptionsColumn.TabStop = False
        Me.colComments.Visible = True
        Me.colComments.VisibleIndex = 4
        Me.colComments.Width = 87
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
        '
        'cbtImportFile
        '
        Me.cbtImportFile.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtImportFile.Location = New System.Drawing.Point(355, 3)
        Me.cbtImportFile.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtImportFile.Name = "cbtImportFile"
        Me.cbtImportFile.Size = New System.Drawing.Size(78, 28)
        Me.cbtImportFile.TabIndex = 7
        Me.cbtImportFile.Text = "Import file"
        Me.cbtImportFile.ToolTip = "Import table of hydrostatic data from Excel file"
        '
        'cbtExport
        '
        Me.cbtExport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtExport.Location = New System.Drawing.Point(183, 3)
        Me.cbtExport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtExport.Name = "cbtExport"
        Me.cbtExport.Size = New System.Drawing.Size(78, 28)
        Me.cbtExport.TabIndex = 6
        Me.cbtExport.Text = "Export"
        Me.cbtExport.ToolTip = "Export table of hydrostatic data"
        '
        'cbtImport
        '
        Me.cbtImport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtImport.Location = New System.Drawing.Point(269, 3)
        Me.cbtImport.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtImport.Name = "cbtImport"
        Me.cbtImport.Size = New System.Drawing.Size(78, 28)
        Me.cbtImport.TabIndex = 5
        Me.cbtImport.Text = "Import"
        Me.cbtImport.ToolTip = "Import table of hydrostatic data"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(613, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(527, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(441, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(771, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'dlgSaveConfiguration
        '
        Me.dlgSaveConfiguration.DefaultExt = "hcfg"
        Me.dlgSaveConfiguration.Filter = "Hydrostatic data file (*.hcfg)|*.hcfg"
        Me.dlgSaveConfiguration.Title = "Save hydrostatic data file"
        '
        'dlgLoadConfiguration
        '
        Me.dlgLoadConfiguration.DefaultExt = "hcfg"
        Me.dlgLoadConfiguration.Filter = "Hydrostatic data file (*.hcfg)|*.hcfg"
        Me.dlgLoadConfiguration.Title = "Load  hydrostatic data file"
        '
        'dlgLoadFileHydrostaticsList
        '
        Me.dlgLoadFileHydrostaticsList.Filter = "Ports list file (*.xls)|*.xls"
        Me.dlgLoadFileHydrostaticsList.Title = "Ports list import file"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.StackPanel2)
        Me.tabpanBase.Controls.Add(Me.gboxX)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 40.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(859, 666)
        Me.tabpanBase.TabIndex = 14
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Controls.Add(Me.cbtImportFile)
        Me.StackPanel2.Controls.Add(Me.cbtImport)
        Me.StackPanel2.Controls.Add(Me.cbtExport)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 629)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(853, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(698, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Padding = New System.Windows.Forms.Padding(8, 9, 8, 9)
        Me.SeparatorControl1.Size = New System.Drawing.Size(66, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmHydrostaticsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 666)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmHydrostaticsManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 481)
        Me.Name = "frmHydrostaticsManager"
        Me.Text = "Hydrostatics manager"
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridHydrostatics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuHydrostatics.ResumeLayout(False)
        CType(Me.ClsHydrostaticBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainViewHydrostatics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridHydrostatics As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewHydrostatics As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents ClsHydrostaticBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDraft As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents popmnuHydrostatics As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewHydrostatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditHydrostatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteHydrostatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbtImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgSaveConfiguration As SaveFileDialog
    Friend WithEvents dlgLoadConfiguration As OpenFileDialog
    Friend WithEvents cbtImportFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgLoadFileHydrostaticsList As OpenFileDialog
    Friend WithEvents colDensity As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
