<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmETSPhaseInDataManager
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmETSPhaseInDataManager))
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.gridETSPhaseInData = New DevExpress.XtraGrid.GridControl()
        Me.ClsDRETSPhaseInDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.popmnuETSPhaseInData = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewETSPhaseInData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewETSPhaseInData = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditETSPhaseInData = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteETSPhaseInData = New System.Windows.Forms.ToolStripMenuItem()
        Me.gviewMainViewETSPhaseInData = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colETSPhaseInYear = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colETSPhaseInScope = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolETSPhaseInScope = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIsValidETSPhaseInData = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colETSPhaseInComments = New DevExpress.XtraGrid.Columns.GridColumn()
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
        CType(Me.gridETSPhaseInData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsDRETSPhaseInDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popmnuETSPhaseInData.SuspendLayout()
        CType(Me.gviewMainViewETSPhaseInData, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tabpanBase.Size = New System.Drawing.Size(598, 360)
        Me.tabpanBase.TabIndex = 3
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridETSPhaseInData)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(592, 314)
        Me.gboxX.TabIndex = 0
        Me.gboxX.Text = "ETS - Phase-In scopes - data"
        '
        'gridETSPhaseInData
        '
        Me.gridETSPhaseInData.DataSource = Me.ClsDRETSPhaseInDataBindingSource
        Me.gridETSPhaseInData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridETSPhaseInData.EmbeddedNavigator.ContextMenuStrip = Me.popmnuETSPhaseInData
        Me.gridETSPhaseInData.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridETSPhaseInData.Location = New System.Drawing.Point(2, 28)
        Me.gridETSPhaseInData.MainView = Me.gviewMainViewETSPhaseInData
        Me.gridETSPhaseInData.Margin = New System.Windows.Forms.Padding(4)
        Me.gridETSPhaseInData.Name = "gridETSPhaseInData"
        Me.gridETSPhaseInData.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit})
        Me.gridETSPhaseInData.Size = New System.Drawing.Size(588, 284)
        Me.gridETSPhaseInData.TabIndex = 1
        Me.gridETSPhaseInData.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainViewETSPhaseInData})
        '
        'ClsDRETSPhaseInDataBindingSource
        '
        Me.ClsDRETSPhaseInDataBindingSource.DataSource = GetType(IXNOVO.clsDRETSPhaseInData)
        '
        'popmnuETSPhaseInData
        '
        Me.popmnuETSPhaseInData.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuETSPhaseInData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewETSPhaseInData, Me.ToolStripSeparator1, Me.NewETSPhaseInData, Me.EditETSPhaseInData, Me.DeleteETSPhaseInData})
        Me.popmnuETSPhaseInData.Name = "popmnuPositions"
        Me.popmnuETSPhaseInData.Size = New System.Drawing.Size(249, 114)
        '
        'ViewETSPhaseInData
        '
        Me.ViewETSPhaseInData.Image = My.Resources.Resources.Info_16
        Me.ViewETSPhaseInData.Name = "ViewETSPhaseInData"
        Me.ViewETSPhaseInData.Size = New System.Drawing.Size(248, 26)
        Me.ViewETSPhaseInData.Text = "View ETS Phase-In data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(245, 6)
        '
        'NewETSPhaseInData
        '
        Me.NewETSPhaseInData.Image = My.Resources.Resources.CII_16
        Me.NewETSPhaseInData.Name = "NewETSPhaseInData"
        Me.NewETSPhaseInData.Size = New System.Drawing.Size(248, 26)
        Me.NewETSPhaseInData.Text = "New ETS Phase-In data"
        '
        'EditETSPhaseInData
        '
        Me.EditETSPhaseInData.Image = My.Resources.Resources.Wheel_24
        Me.EditETSPhaseInData.Name = "EditETSPhaseInData"
        Me.EditETSPhaseInData.Size = New System.Drawing.Size(248, 26)
        Me.EditETSPhaseInData.Text = "Edit ETS Phase-In data"
        '
        'DeleteETSPhaseInData
        '
        Me.DeleteETSPhaseInData.Image = My.Resources.Resources.Cross_32
        Me.DeleteETSPhaseInData.Name = "DeleteETSPhaseInData"
        Me.DeleteETSPhaseInData.Size = New System.Drawing.Size(248, 26)
        Me.DeleteETSPhaseInData.Text = "Delete ETS Phase-In data"
        '
        'gviewMainViewETSPhaseInData
        '
        Me.gviewMainViewETSPhaseInData.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainViewETSPhaseInData.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainViewETSPhaseInData.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainViewETSPhaseInData.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainViewETSPhaseInData.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colIsDeleted, Me.colETSPhaseInYear, Me.colETSPhaseInScope, Me.mycolETSPhaseInScope, Me.colIsValidETSPhaseInData, Me.colETSPhaseInComments, Me.colConnectionString})
        Me.gviewMainViewETSPhaseInData.DetailHeight = 431
        Me.gviewMainViewETSPhaseInData.GridControl = Me.gridETSPhaseInData
        Me.gviewMainViewETSPhaseInData.Name = "gviewMainViewETSPhaseInData"
        Me.gviewMainViewETSPhaseInData.OptionsBehavior.Editable = False
        Me.gviewMainViewETSPhaseInData.OptionsBehavior.ReadOnly = True
        Me.gviewMainViewETSPhaseInData.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainViewETSPhaseInData.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainViewETSPhaseInData.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainViewETSPhaseInData.OptionsSelection.UseIndicatorForSelection = False
        Me.gviewMainViewETSPhaseInData.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainViewETSPhaseInData.OptionsView.ShowGroupPanel = False
        Me.gviewMainViewETSPhaseInData.OptionsView.ShowIndicator = False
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
        'colETSPhaseInYear
        '
        Me.colETSPhaseInYear.AppearanceCell.Options.UseTextOptions = True
        Me.colETSPhaseInYear.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colETSPhaseInYear.AppearanceHeader.Options.UseTextOptions = True
        Me.colETSPhaseInYear.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colETSPhaseInYear.Caption = "Year"
        Me.colETSPhaseInYear.FieldName = "ETSPhaseInYear"
        Me.colETSPhaseInYear.MaxWidth = 80
        Me.colETSPhaseInYear.MinWidth = 80
        Me.colETSPhaseInYear.Name = "colETSPhaseInYear"
        Me.colETSPhaseInYear.OptionsColumn.AllowEdit = False
        Me.colETSPhaseInYear.OptionsColumn.AllowMove = False
        Me.colETSPhaseInYear.OptionsColumn.AllowShowHide = False
        Me.colETSPhaseInYear.OptionsColumn.AllowSize = False
        Me.colETSPhaseInYear.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
        Me.colETSPhaseInYear.OptionsColumn.FixedWidth = True
        Me.colETSPhaseInYear.OptionsColumn.ReadOnly = True
        Me.colETSPhaseInYear.OptionsFilter.AllowAutoFilter = False
        Me.colETSPhaseInYear.OptionsFilter.AllowFilter = False
        Me.colETSPhaseInYear.Visible = True
        Me.colETSPhaseInYear.VisibleIndex = 0
        Me.colETSPhaseInYear.Width = 80
        '
        'colETSPhaseInScope
        '
        Me.colETSPhaseInScope.FieldName = "ETSPhaseInScope"
        Me.colETSPhaseInScope.MinWidth = 25
        Me.colETSPhaseInScope.Name = "colETSPhaseInScope"
        Me.colETSPhaseInScope.Width = 94
        '
        'mycolETSPhaseInScope
        '
        Me.mycolETSPhaseInScope.AppearanceCell.Options.UseTextOptions = True
        Me.mycolETSPhaseInScope.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.mycolETSPhaseInScope.AppearanceHeader.Options.UseTextOptions = True
        Me.mycolETSPhaseInScope.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.mycolETSPhaseInScope.Caption = "Scope [%]"
        Me.mycolETSPhaseInScope.FieldName = "mycolETSPhaseInScope"
        Me.mycolETSPhaseInScope.MaxWidth = 80
        Me.mycolETSPhaseInScope.MinWidth = 80
        Me.mycolETSPhaseInScope.Name = "mycolETSPhaseInScope"
        Me.mycolETSPhaseInScope.OptionsColumn.AllowEdit = False
        Me.mycolETSPhaseInScope.OptionsColumn.AllowMove = False
        Me.mycolETSPhaseInScope.OptionsColumn.AllowShowHide = False
        Me.mycolETSPhaseInScope.OptionsColumn.AllowSize = False
        Me.mycolETSPhaseInScope.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
        Me.mycolETSPhaseInScope.OptionsColumn.FixedWidth = True
        Me.mycolETSPhaseInScope.OptionsColumn.ReadOnly = True
        Me.mycolETSPhaseInScope.OptionsFilter.AllowAutoFilter = False
        Me.mycolETSPhaseInScope.OptionsFilter.AllowFilter = False
        Me.mycolETSPhaseInScope.UnboundDataType = GetType(String)
        Me.mycolETSPhaseInScope.Visible = True
        Me.mycolETSPhaseInScope.VisibleIndex = 1
        Me.mycolETSPhaseInScope.Width = 80
        '
        'colIsValidETSPhaseInData
        '
        Me.colIsValidETSPhaseInData.FieldName = "IsValidETSPhaseInData"
        Me.colIsValidETSPhaseInData.MinWidth = 25
        Me.colIsValidETSPhaseInData.Name = "colIsValidETSPhaseInData"
        Me.colIsValidETSPhaseInData.Width = 94
        '
        'colETSPhaseInComments
        '
        Me.colETSPhaseInComments.Caption = "Comments"
        Me.colETSPhaseInComments.FieldName = "ETSPhaseInComments"
        Me.colETSPhaseInComments.MinWidth = 25
        Me.colETSPhaseInComments.Name = "colETSPhaseInComments"
        Me.colETSPhaseInComments.OptionsColumn.AllowEdit = False
        Me.colETSPhaseInComments.OptionsColumn.AllowMove = False
        Me.colETSPhaseInComments.OptionsColumn.AllowShowHide = False
        Me.colETSPhaseInComments.OptionsColumn.AllowSize = False
        Me.colETSPhaseInComments.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
        Me.colETSPhaseInComments.OptionsColumn.FixedWidth = True
        Me.colETSPhaseInComments.OptionsColumn.ReadOnly = True
        Me.colETSPhaseInComments.OptionsFilter.AllowAutoFilter = False
        Me.colETSPhaseInComments.OptionsFilter.AllowFilter = False
        Me.colETSPhaseInComments.Visible = True
        Me.colETSPhaseInComments.VisibleIndex = 2
        Me.colETSPhaseInComments.Width = 578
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
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.LeftToRight
        Me.StackPanel2.Location = New System.Drawing.Point(3, 323)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(592, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'cbtClose
        '
        Me.cbtClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtClose.Location = New System.Drawing.Point(510, 3)
        Me.cbtClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtClose.Name = "cbtClose"
        Me.cbtClose.Size = New System.Drawing.Size(78, 28)
        Me.cbtClose.TabIndex = 6
        Me.cbtClose.Text = "Close"
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(428, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 11
        '
        'cbtDelete
        '
        Me.cbtDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtDelete.Location = New System.Drawing.Point(343, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 5
        Me.cbtDelete.Text = "Delete"
        Me.cbtDelete.ToolTip = "Delete selected CII data"
        '
        'cbtEdit
        '
        Me.cbtEdit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtEdit.Location = New System.Drawing.Point(257, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 4
        Me.cbtEdit.Text = "Edit"
        Me.cbtEdit.ToolTip = "Edit selected CII data"
        '
        'cbtNew
        '
        Me.cbtNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtNew.Location = New System.Drawing.Point(171, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 3
        Me.cbtNew.Text = "New"
        Me.cbtNew.ToolTip = "Create new CII data"
        '
        'cbtView
        '
        Me.cbtView.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cbtView.Location = New System.Drawing.Point(85, 3)
        Me.cbtView.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtView.Name = "cbtView"
        Me.cbtView.Size = New System.Drawing.Size(78, 28)
        Me.cbtView.TabIndex = 2
        Me.cbtView.Text = "View"
        Me.cbtView.ToolTip = "View selected unit"
        Me.cbtView.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'frmETSPhaseInDataManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 360)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmETSPhaseInDataManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "frmETSPhaseInDataManager"
        Me.Text = "ETS Phase-In Data Manager"
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.gridETSPhaseInData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsDRETSPhaseInDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popmnuETSPhaseInData.ResumeLayout(False)
        CType(Me.gviewMainViewETSPhaseInData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridETSPhaseInData As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewETSPhaseInData As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colETSPhaseInYear As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colETSPhaseInScope As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsValidETSPhaseInData As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colETSPhaseInComments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ClsDRETSPhaseInDataBindingSource As BindingSource
    Friend WithEvents mycolETSPhaseInScope As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents popmnuETSPhaseInData As ContextMenuStrip
    Friend WithEvents ViewETSPhaseInData As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewETSPhaseInData As ToolStripMenuItem
    Friend WithEvents EditETSPhaseInData As ToolStripMenuItem
    Friend WithEvents DeleteETSPhaseInData As ToolStripMenuItem
End Class
