<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoyagesManager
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
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVoyagesManager))
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtNew = New DevExpress.XtraEditors.SimpleButton()
        Me.popmnuVoyages = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewVoyage = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditVoyage = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteVoyage = New System.Windows.Forms.ToolStripMenuItem()
        Me.gridVoyages = New DevExpress.XtraGrid.GridControl()
        Me.ClsVoyageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVoyageNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemHyperLinkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colVoyageOwner = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateBegin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateEnd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHourBegin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHourEnd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlaceBegin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlaceEnd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditIcon = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.gboxX = New DevExpress.XtraEditors.GroupControl()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.popmnuVoyages.SuspendLayout()
        CType(Me.gridVoyages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsVoyageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtOK.Location = New System.Drawing.Point(687, 3)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(78, 28)
        Me.cbtOK.TabIndex = 3
        Me.cbtOK.Text = "Close"
        '
        'cbtDelete
        '
        Me.cbtDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtDelete.Location = New System.Drawing.Point(520, 3)
        Me.cbtDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtDelete.Name = "cbtDelete"
        Me.cbtDelete.Size = New System.Drawing.Size(78, 28)
        Me.cbtDelete.TabIndex = 2
        Me.cbtDelete.Text = "Delete"
        '
        'cbtEdit
        '
        Me.cbtEdit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtEdit.Location = New System.Drawing.Point(434, 3)
        Me.cbtEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtEdit.Name = "cbtEdit"
        Me.cbtEdit.Size = New System.Drawing.Size(78, 28)
        Me.cbtEdit.TabIndex = 1
        Me.cbtEdit.Text = "Edit"
        '
        'cbtNew
        '
        Me.cbtNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cbtNew.Location = New System.Drawing.Point(348, 3)
        Me.cbtNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cbtNew.Name = "cbtNew"
        Me.cbtNew.Size = New System.Drawing.Size(78, 28)
        Me.cbtNew.TabIndex = 0
        Me.cbtNew.Text = "New"
        '
        'popmnuVoyages
        '
        Me.popmnuVoyages.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popmnuVoyages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewVoyage, Me.EditVoyage, Me.DeleteVoyage})
        Me.popmnuVoyages.Name = "popmnuPositions"
        Me.popmnuVoyages.Size = New System.Drawing.Size(127, 82)
        '
        'NewVoyage
        '
        Me.NewVoyage.Image = My.Resources.Resources.Compass_32
        Me.NewVoyage.Name = "NewVoyage"
        Me.NewVoyage.Size = New System.Drawing.Size(126, 26)
        Me.NewVoyage.Text = "New"
        '
        'EditVoyage
        '
        Me.EditVoyage.Image = My.Resources.Resources.Wheel_24
        Me.EditVoyage.Name = "EditVoyage"
        Me.EditVoyage.Size = New System.Drawing.Size(126, 26)
        Me.EditVoyage.Text = "Edit"
        '
        'DeleteVoyage
        '
        Me.DeleteVoyage.Image = My.Resources.Resources.Cross_32
        Me.DeleteVoyage.Name = "DeleteVoyage"
        Me.DeleteVoyage.Size = New System.Drawing.Size(126, 26)
        Me.DeleteVoyage.Text = "Delete"
        '
        'gridVoyages
        '
        Me.gridVoyages.ContextMenuStrip = Me.popmnuVoyages
        Me.gridVoyages.DataSource = Me.ClsVoyageBindingSource
        Me.gridVoyages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVoyages.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridVoyages.Location = New System.Drawing.Point(2, 28)
        Me.gridVoyages.MainView = Me.gviewMainView
        Me.gridVoyages.Margin = New System.Windows.Forms.Padding(4)
        Me.gridVoyages.Name = "gridVoyages"
        Me.gridVoyages.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEditIcon, Me.RepositoryItemHyperLinkEdit, Me.RepositoryItemMemoEdit})
        Me.gridVoyages.Size = New System.Drawing.Size(765, 470)
        Me.gridVoyages.TabIndex = 5
        Me.gridVoyages.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'ClsVoyageBindingSource
        '
        Me.ClsVoyageBindingSource.DataSource = GetType(IXNOVO.clsVoyage)
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colVoyageNo, Me.colVoyageOwner, Me.colDateBegin, Me.colDateEnd, Me.colHourBegin, Me.colHourEnd, Me.colPlaceBegin, Me.colPlaceEnd, Me.colRemarks, Me.colIsDeleted, Me.colConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridVoyages
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsMenu.EnableColumnMenu = False
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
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
        'colVoyageNo
        '
        Me.colVoyageNo.Caption = "Number"
        Me.colVoyageNo.ColumnEdit = Me.RepositoryItemHyperLinkEdit
        Me.colVoyageNo.FieldName = "VoyageNo"
        Me.colVoyageNo.MaxWidth = 87
        Me.colVoyageNo.MinWidth = 87
        Me.colVoyageNo.Name = "colVoyageNo"
        Me.colVoyageNo.OptionsColumn.AllowEdit = False
        Me.colVoyageNo.OptionsColumn.AllowFocus = False
        Me.colVoyageNo.OptionsColumn.AllowMove = False
        Me.colVoyageNo.OptionsColumn.AllowShowHide = False
        Me.colVoyageNo.OptionsColumn.AllowSize = False
        Me.colVoyageNo.OptionsColumn.FixedWidth = True
        Me.colVoyageNo.OptionsColumn.ReadOnly = True
        Me.colVoyageNo.OptionsColumn.TabStop = False
        Me.colVoyageNo.Visible = True
        Me.colVoyageNo.VisibleIndex = 0
        Me.colVoyageNo.Width = 87
        '
        'RepositoryItemHyperLinkEdit
        '
        Me.RepositoryItemHyperLinkEdit.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit.Name = "RepositoryItemHyperLinkEdit"
        '
        'colVoyageOwner
        '
        Me.colVoyageOwner.Caption = "Owner/charterer"
        Me.colVoyageOwner.FieldName = "VoyageOwner"
        Me.colVoyageOwner.MaxWidth = 105
        Me.colVoyageOwner.MinWidth = 105
        Me.colVoyageOwner.Name = "colVoyageOwner"
        Me.colVoyageOwner.OptionsColumn.AllowEdit = False
        Me.colVoyageOwner.OptionsColumn.AllowFocus = False
        Me.colVoyageOwner.OptionsColumn.AllowMove = False
        Me.colVoyageOwner.OptionsColumn.AllowShowHide = False
        Me.colVoyageOwner.OptionsColumn.AllowSize = False
        Me.colVoyageOwner.OptionsColumn.FixedWidth = True
        Me.colVoyageOwner.OptionsColumn.ReadOnly = True
        Me.colVoyageOwner.OptionsColumn.TabStop = False
        Me.colVoyageOwner.Visible = True
        Me.colVoyageOwner.VisibleIndex = 1
        Me.colVoyageOwner.Width = 105
        '
        'colDateBegin
        '
        Me.colDateBegin.Caption = "Date begin"
        Me.colDateBegin.FieldName = "DateBegin"
        Me.colDateBegin.MaxWidth = 94
        Me.colDateBegin.MinWidth = 94
        Me.colDateBegin.Name = "colDateBegin"
        Me.colDateBegin.OptionsColumn.AllowEdit = False
        Me.colDateBegin.OptionsColumn.AllowFocus = False
        Me.colDateBegin.OptionsColumn.AllowMove = False
        Me.colDateBegin.OptionsColumn.AllowShowHide = False
        Me.colDateBegin.OptionsColumn.AllowSize = False
        Me.colDateBegin.OptionsColumn.FixedWidth = True
        Me.colDateBegin.OptionsColumn.ReadOnly = True
        Me.colDateBegin.OptionsColumn.TabStop = False
        Me.colDateBegin.Visible = True
        Me.colDateBegin.VisibleIndex = 2
        Me.colDateBegin.Width = 94
        '
        'colDateEnd
        '
        Me.colDateEnd.Caption = "Date end"
        Me.colDateEnd.FieldName = "DateEnd"
        Me.colDateEnd.MaxWidth = 94
        Me.colDateEnd.MinWidth = 94
        Me.colDateEnd.Name = "colDateEnd"
        Me.colDateEnd.OptionsColumn.AllowEdit = False
        Me.colDateEnd.OptionsColumn.AllowFocus = False
        Me.colDateEnd.OptionsColumn.AllowMove = False
        Me.colDateEnd.OptionsColumn.AllowShowHide = False
        Me.colDateEnd.OptionsColumn.AllowSize = False
        Me.colDateEnd.OptionsColumn.FixedWidth = True
        Me.colDateEnd.OptionsColumn.ReadOnly = True
        Me.colDateEnd.OptionsColumn.TabStop = False
        Me.colDateEnd.Visible = True
        Me.colDateEnd.VisibleIndex = 3
        Me.colDateEnd.Width = 94
        '
        'colHourBegin
        '
        Me.colHourBegin.FieldName = "HourBegin"
        Me.colHourBegin.MinWidth = 24
        Me.colHourBegin.Name = "colHourBegin"
        Me.colHourBegin.Width = 87
        '
        'colHourEnd
        '
        Me.colHourEnd.FieldName = "HourEnd"
        Me.colHourEnd.MaxWidth = 94
        Me.colHourEnd.MinWidth = 94
        Me.colHourEnd.Name = "colHourEnd"
        Me.colHourEnd.Width = 94
        '
        'colPlaceBegin
        '
        Me.colPlaceBegin.FieldName = "PlaceBegin"
        Me.colPlaceBegin.MinWidth = 24
        Me.colPlaceBegin.Name = "colPlaceBegin"
        Me.colPlaceBegin.Width = 87
        '
        'colPlaceEnd
        '
        Me.colPlaceEnd.FieldName = "PlaceEnd"
        Me.colPlaceEnd.MinWidth = 24
        Me.colPlaceEnd.Name = "colPlaceEnd"
        Me.colPlaceEnd.Width = 87
        '
        'colRemarks
        '
        Me.colRemarks.Caption = "Remarks"
        Me.colRemarks.ColumnEdit = Me.RepositoryItemMemoEdit
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 24
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowShowHide = False
        Me.colRemarks.OptionsColumn.AllowSize = False
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.OptionsColumn.TabStop = False
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 4
        Me.colRemarks.Width = 263
        '
        'RepositoryItemMemoEdit
        '
        Me.RepositoryItemMemoEdit.Name = "RepositoryItemMemoEdit"
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'RepositoryItemPictureEditIcon
        '
        Me.RepositoryItemPictureEditIcon.Name = "RepositoryItemPictureEditIcon"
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
        Me.tabpanBase.Size = New System.Drawing.Size(775, 546)
        Me.tabpanBase.TabIndex = 6
        '
        'gboxX
        '
        Me.tabpanBase.SetColumn(Me.gboxX, 0)
        Me.gboxX.Controls.Add(Me.gridVoyages)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(3, 3)
        Me.gboxX.Name = "gboxX"
        Me.tabpanBase.SetRow(Me.gboxX, 0)
        Me.gboxX.Size = New System.Drawing.Size(769, 500)
        Me.gboxX.TabIndex = 7
        Me.gboxX.Text = "Voyages"
        '
        'StackPanel2
        '
        Me.tabpanBase.SetColumn(Me.StackPanel2, 0)
        Me.StackPanel2.Controls.Add(Me.cbtOK)
        Me.StackPanel2.Controls.Add(Me.SeparatorControl1)
        Me.StackPanel2.Controls.Add(Me.cbtDelete)
        Me.StackPanel2.Controls.Add(Me.cbtEdit)
        Me.StackPanel2.Controls.Add(Me.cbtNew)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel2.Location = New System.Drawing.Point(3, 509)
        Me.StackPanel2.Name = "StackPanel2"
        Me.tabpanBase.SetRow(Me.StackPanel2, 1)
        Me.StackPanel2.Size = New System.Drawing.Size(769, 34)
        Me.StackPanel2.TabIndex = 0
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Location = New System.Drawing.Point(605, 5)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(75, 23)
        Me.SeparatorControl1.TabIndex = 4
        '
        'frmVoyagesManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 546)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmVoyagesManager.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(741, 272)
        Me.Name = "frmVoyagesManager"
        Me.Text = "Voyages manager"
        Me.popmnuVoyages.ResumeLayout(False)
        CType(Me.gridVoyages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsVoyageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents popmnuVoyages As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewVoyage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditVoyage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteVoyage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridVoyages As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents ClsVoyageBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVoyageNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVoyageOwner As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateBegin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateEnd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHourBegin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHourEnd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlaceBegin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPlaceEnd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
