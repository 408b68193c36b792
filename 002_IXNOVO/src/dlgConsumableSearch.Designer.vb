<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConsumableSearch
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
        Me.cbtOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cbtCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.gridC = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConsumableNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConsumableTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUnitTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDetails = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RepositoryItemPictureEditIcons = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(Me.gridC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbtOK
        '
        Me.cbtOK.Location = New System.Drawing.Point(666, 5)
        Me.cbtOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtOK.Name = "cbtOK"
        Me.cbtOK.Size = New System.Drawing.Size(86, 27)
        Me.cbtOK.TabIndex = 0
        Me.cbtOK.Text = "Select"
        '
        'cbtCancel
        '
        Me.cbtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cbtCancel.Location = New System.Drawing.Point(574, 5)
        Me.cbtCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbtCancel.Name = "cbtCancel"
        Me.cbtCancel.Size = New System.Drawing.Size(86, 27)
        Me.cbtCancel.TabIndex = 1
        Me.cbtCancel.Text = "Cancel"
        '
        'gridC
        '
        Me.tabpanBase.SetColumn(Me.gridC, 0)
        Me.gridC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridC.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridC.Location = New System.Drawing.Point(4, 4)
        Me.gridC.MainView = Me.gviewMainView
        Me.gridC.Margin = New System.Windows.Forms.Padding(4)
        Me.gridC.Name = "gridC"
        Me.gridC.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDetails, Me.RepositoryItemPictureEditIcons})
        Me.tabpanBase.SetRow(Me.gridC, 0)
        Me.gridC.Size = New System.Drawing.Size(759, 372)
        Me.gridC.TabIndex = 3
        Me.gridC.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colConsumableNumber, Me.colConsumableTitle, Me.colUnitTitle, Me.colRemarks})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridC
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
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
        'colConsumableNumber
        '
        Me.colConsumableNumber.AppearanceCell.Options.UseTextOptions = True
        Me.colConsumableNumber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colConsumableNumber.AppearanceHeader.Options.UseTextOptions = True
        Me.colConsumableNumber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colConsumableNumber.Caption = "Number"
        Me.colConsumableNumber.FieldName = "ConsumableNumber"
        Me.colConsumableNumber.MinWidth = 70
        Me.colConsumableNumber.Name = "colConsumableNumber"
        Me.colConsumableNumber.OptionsColumn.AllowEdit = False
        Me.colConsumableNumber.OptionsColumn.AllowFocus = False
        Me.colConsumableNumber.OptionsColumn.AllowMove = False
        Me.colConsumableNumber.OptionsColumn.AllowSize = False
        Me.colConsumableNumber.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colConsumableNumber.OptionsColumn.FixedWidth = True
        Me.colConsumableNumber.OptionsColumn.ReadOnly = True
        Me.colConsumableNumber.OptionsFilter.AllowFilter = False
        Me.colConsumableNumber.Visible = True
        Me.colConsumableNumber.VisibleIndex = 0
        Me.colConsumableNumber.Width = 70
        '
        'colConsumableTitle
        '
        Me.colConsumableTitle.Caption = "Title"
        Me.colConsumableTitle.FieldName = "ConsumableTitle"
        Me.colConsumableTitle.MaxWidth = 525
        Me.colConsumableTitle.MinWidth = 350
        Me.colConsumableTitle.Name = "colConsumableTitle"
        Me.colConsumableTitle.OptionsColumn.AllowEdit = False
        Me.colConsumableTitle.OptionsColumn.AllowFocus = False
        Me.colConsumableTitle.OptionsColumn.AllowMove = False
        Me.colConsumableTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colConsumableTitle.OptionsColumn.FixedWidth = True
        Me.colConsumableTitle.OptionsColumn.ReadOnly = True
        Me.colConsumableTitle.OptionsFilter.AllowFilter = False
        Me.colConsumableTitle.Visible = True
        Me.colConsumableTitle.VisibleIndex = 1
        Me.colConsumableTitle.Width = 350
        '
        'colUnitTitle
        '
        Me.colUnitTitle.AppearanceCell.Options.UseTextOptions = True
        Me.colUnitTitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnitTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.colUnitTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUnitTitle.Caption = "Unit"
        Me.colUnitTitle.FieldName = "UnitTitle"
        Me.colUnitTitle.MinWidth = 59
        Me.colUnitTitle.Name = "colUnitTitle"
        Me.colUnitTitle.OptionsColumn.AllowEdit = False
        Me.colUnitTitle.OptionsColumn.AllowFocus = False
        Me.colUnitTitle.OptionsColumn.AllowMove = False
        Me.colUnitTitle.OptionsColumn.AllowSize = False
        Me.colUnitTitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colUnitTitle.OptionsColumn.FixedWidth = True
        Me.colUnitTitle.OptionsColumn.ReadOnly = True
        Me.colUnitTitle.OptionsFilter.AllowFilter = False
        Me.colUnitTitle.Visible = True
        Me.colUnitTitle.VisibleIndex = 2
        Me.colUnitTitle.Width = 59
        '
        'colRemarks
        '
        Me.colRemarks.Caption = "Remarks"
        Me.colRemarks.ColumnEdit = Me.RepositoryItemMemoEditDetails
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 234
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.AllowSize = False
        Me.colRemarks.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.OptionsFilter.AllowFilter = False
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 3
        Me.colRemarks.Width = 234
        '
        'RepositoryItemMemoEditDetails
        '
        Me.RepositoryItemMemoEditDetails.Name = "RepositoryItemMemoEditDetails"
        '
        'RepositoryItemPictureEditIcons
        '
        Me.RepositoryItemPictureEditIcons.Name = "RepositoryItemPictureEditIcons"
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gridC)
        Me.tabpanBase.Controls.Add(Me.StackPanel1)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.AutoSize, 26.0!), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 50.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(767, 430)
        Me.tabpanBase.TabIndex = 4
        '
        'StackPanel1
        '
        Me.tabpanBase.SetColumn(Me.StackPanel1, 0)
        Me.StackPanel1.Controls.Add(Me.cbtOK)
        Me.StackPanel1.Controls.Add(Me.cbtCancel)
        Me.StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.StackPanel1.Location = New System.Drawing.Point(3, 386)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.tabpanBase.SetRow(Me.StackPanel1, 1)
        Me.StackPanel1.Size = New System.Drawing.Size(761, 37)
        Me.StackPanel1.TabIndex = 5
        '
        'dlgConsumableSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 430)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabpanBase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgConsumableSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search consumable"
        Me.TopMost = True
        CType(Me.gridC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridC As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIcons As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents colConsumableNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConsumableTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEditDetails As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
