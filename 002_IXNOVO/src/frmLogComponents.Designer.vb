<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogComponents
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
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogComponents))
        Me.gboxLogComponents = New DevExpress.XtraEditors.GroupControl()
        Me.gridLogComponents = New DevExpress.XtraGrid.GridControl()
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mycolOperation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemPictureEditOperation = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.colOperation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogUserPosition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValueType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFromValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEditDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colToValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLogPicture = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDongleNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.imlIML = New DevExpress.Utils.ImageCollection(Me.components)
        Me.printsysLogComponents = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkLogComponents = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.ClsMALogItemItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        CType(Me.gboxLogComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxLogComponents.SuspendLayout()
        CType(Me.gridLogComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEditOperation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysLogComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkLogComponents.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMALogItemItemBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpanBase.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxLogComponents
        '
        Me.gboxLogComponents.CaptionImageOptions.Image = My.Resources.Resources.LogComponents_16
        Me.tabpanBase.SetColumn(Me.gboxLogComponents, 0)
        Me.gboxLogComponents.Controls.Add(Me.gridLogComponents)
        GroupBoxButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        GroupBoxButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxLogComponents.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxLogComponents.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxLogComponents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxLogComponents.Location = New System.Drawing.Point(4, 4)
        Me.gboxLogComponents.Margin = New System.Windows.Forms.Padding(4)
        Me.gboxLogComponents.Name = "gboxLogComponents"
        Me.tabpanBase.SetRow(Me.gboxLogComponents, 0)
        Me.gboxLogComponents.Size = New System.Drawing.Size(1098, 634)
        Me.gboxLogComponents.TabIndex = 0
        Me.gboxLogComponents.Text = "Log components, jobs, layouts, orders"
        '
        'gridLogComponents
        '
        Me.gridLogComponents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLogComponents.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridLogComponents.Location = New System.Drawing.Point(2, 28)
        Me.gridLogComponents.MainView = Me.gviewMainView
        Me.gridLogComponents.Margin = New System.Windows.Forms.Padding(4)
        Me.gridLogComponents.Name = "gridLogComponents"
        Me.gridLogComponents.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEditDescription, Me.RepositoryItemPictureEditOperation})
        Me.gridLogComponents.Size = New System.Drawing.Size(1094, 604)
        Me.gridLogComponents.TabIndex = 0
        Me.gridLogComponents.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItemStamp, Me.colItemItemStamp, Me.colItemType, Me.colItemNumber, Me.colItemTitle, Me.colDateTime, Me.mycolOperation, Me.colOperation, Me.colLogUserName, Me.colLogUserPosition, Me.colValueType, Me.colFromValue, Me.colToValue, Me.colLogPicture, Me.colConnectionString, Me.colDongleNumber})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridLogComponents
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.gviewMainView.OptionsPrint.PrintFilterInfo = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.AllowCellMerge = True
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
        'colItemItemStamp
        '
        Me.colItemItemStamp.FieldName = "ItemItemStamp"
        Me.colItemItemStamp.MinWidth = 24
        Me.colItemItemStamp.Name = "colItemItemStamp"
        Me.colItemItemStamp.Width = 87
        '
        'colItemType
        '
        Me.colItemType.Caption = "Type"
        Me.colItemType.FieldName = "ItemType"
        Me.colItemType.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colItemType.MaxWidth = 105
        Me.colItemType.MinWidth = 105
        Me.colItemType.Name = "colItemType"
        Me.colItemType.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colItemType.OptionsColumn.AllowMove = False
        Me.colItemType.OptionsColumn.AllowSize = False
        Me.colItemType.OptionsColumn.FixedWidth = True
        Me.colItemType.Visible = True
        Me.colItemType.VisibleIndex = 0
        Me.colItemType.Width = 105
        '
        'colItemNumber
        '
        Me.colItemNumber.Caption = "Number"
        Me.colItemNumber.FieldName = "ItemNumber"
        Me.colItemNumber.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colItemNumber.MaxWidth = 105
        Me.colItemNumber.MinWidth = 105
        Me.colItemNumber.Name = "colItemNumber"
        Me.colItemNumber.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.colItemNumber.OptionsColumn.AllowMove = False
        Me.colItemNumber.OptionsColumn.AllowSize = False
        Me.colItemNumber.OptionsColumn.FixedWidth = True
        Me.colItemNumber.Visible = True
        Me.colItemNumber.VisibleIndex = 2
        Me.colItemNumber.Width = 105
        '
        'colItemTitle
        '
        Me.colItemTitle.Caption = "Title"
        Me.colItemTitle.FieldName = "ItemTitle"
        Me.colItemTitle.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colItemTitle.MaxWidth = 350
        Me.colItemTitle.MinWidth = 234
        Me.colItemTitle.Name = "colItemTitle"
        Me.colItemTitle.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[True]
        Me.colItemTitle.OptionsColumn.AllowMove = False
        Me.colItemTitle.Visible = True
        Me.colItemTitle.VisibleIndex = 1
        Me.colItemTitle.Width = 245
        '
        'colDateTime
        '
        Me.colDateTime.Caption = "Date"
        Me.colDateTime.FieldName = "DateTime"
        Me.colDateTime.MaxWidth = 94
        Me.colDateTime.MinWidth = 94
        Me.colDateTime.Name = "colDateTime"
        Me.colDateTime.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDateTime.OptionsColumn.AllowMove = False
        Me.colDateTime.OptionsColumn.AllowSize = False
        Me.colDateTime.OptionsColumn.FixedWidth = True
        Me.colDateTime.Visible = True
        Me.colDateTime.VisibleIndex = 5
        Me.colDateTime.Width = 94
        '
        'mycolOperation
        '
        Me.mycolOperation.Caption = " "
        Me.mycolOperation.ColumnEdit = Me.RepositoryItemPictureEditOperation
        Me.mycolOperation.FieldName = "mycolOperation"
        Me.mycolOperation.MaxWidth = 41
        Me.mycolOperation.MinWidth = 41
        Me.mycolOperation.Name = "mycolOperation"
        Me.mycolOperation.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.mycolOperation.OptionsColumn.AllowMove = False
        Me.mycolOperation.OptionsColumn.AllowSize = False
        Me.mycolOperation.OptionsColumn.FixedWidth = True
        Me.mycolOperation.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.mycolOperation.Visible = True
        Me.mycolOperation.VisibleIndex = 3
        Me.mycolOperation.Width = 41
        '
        'RepositoryItemPictureEditOperation
        '
        Me.RepositoryItemPictureEditOperation.Name = "RepositoryItemPictureEditOperation"
        '
        'colOperation
        '
        Me.colOperation.Caption = "Operation"
        Me.colOperation.FieldName = "Operation"
        Me.colOperation.MaxWidth = 70
        Me.colOperation.MinWidth = 70
        Me.colOperation.Name = "colOperation"
        Me.colOperation.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colOperation.OptionsColumn.AllowMove = False
        Me.colOperation.OptionsColumn.AllowSize = False
        Me.colOperation.OptionsColumn.FixedWidth = True
        Me.colOperation.Visible = True
        Me.colOperation.VisibleIndex = 4
        Me.colOperation.Width = 70
        '
        'colLogUserName
        '
        Me.colLogUserName.Caption = "User"
        Me.colLogUserName.FieldName = "LogUserName"
        Me.colLogUserName.MaxWidth = 210
        Me.colLogUserName.MinWidth = 210
        Me.colLogUserName.Name = "colLogUserName"
        Me.colLogUserName.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserName.OptionsColumn.AllowMove = False
        Me.colLogUserName.OptionsColumn.AllowSize = False
        Me.colLogUserName.OptionsColumn.FixedWidth = True
        Me.colLogUserName.Visible = True
        Me.colLogUserName.VisibleIndex = 6
        Me.colLogUserName.Width = 210
        '
        'colLogUserPosition
        '
        Me.colLogUserPosition.Caption = "Position"
        Me.colLogUserPosition.FieldName = "LogUserPosition"
        Me.colLogUserPosition.MaxWidth = 140
        Me.colLogUserPosition.MinWidth = 140
        Me.colLogUserPosition.Name = "colLogUserPosition"
        Me.colLogUserPosition.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLogUserPosition.OptionsColumn.AllowMove = False
        Me.colLogUserPosition.OptionsColumn.AllowSize = False
        Me.colLogUserPosition.OptionsColumn.FixedWidth = True
        Me.colLogUserPosition.Visible = True
        Me.colLogUserPosition.VisibleIndex = 7
        Me.colLogUserPosition.Width = 140
        '
        'colValueType
        '
        Me.colValueType.Caption = "Value type"
        Me.colValueType.FieldName = "ValueType"
        Me.colValueType.MaxWidth = 234
        Me.colValueType.MinWidth = 175
        Me.colValueType.Name = "colValueType"
        Me.colValueType.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colValueType.OptionsColumn.AllowMove = False
        Me.colValueType.OptionsColumn.ReadOnly = True
        Me.colValueType.Visible = True
        Me.colValueType.VisibleIndex = 8
        Me.colValueType.Width = 175
        '
        'colFromValue
        '
        Me.colFromValue.Caption = "From value"
        Me.colFromValue.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colFromValue.FieldName = "FromValue"
        Me.colFromValue.MinWidth = 210
        Me.colFromValue.Name = "colFromValue"
        Me.colFromValue.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFromValue.OptionsColumn.AllowMove = False
        Me.colFromValue.Visible = True
        Me.colFromValue.VisibleIndex = 9
        Me.colFromValue.Width = 210
        '
        'RepositoryItemMemoEditDescription
        '
        Me.RepositoryItemMemoEditDescription.Name = "RepositoryItemMemoEditDescription"
        '
        'colToValue
        '
        Me.colToValue.Caption = "To value"
        Me.colToValue.ColumnEdit = Me.RepositoryItemMemoEditDescription
        Me.colToValue.FieldName = "ToValue"
        Me.colToValue.MinWidth = 210
        Me.colToValue.Name = "colToValue"
        Me.colToValue.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colToValue.OptionsColumn.AllowMove = False
        Me.colToValue.Visible = True
        Me.colToValue.VisibleIndex = 10
        Me.colToValue.Width = 210
        '
        'colLogPicture
        '
        Me.colLogPicture.FieldName = "LogPicture"
        Me.colLogPicture.MinWidth = 24
        Me.colLogPicture.Name = "colLogPicture"
        Me.colLogPicture.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.Width = 87
        '
        'colDongleNumber
        '
        Me.colDongleNumber.Caption = "Station"
        Me.colDongleNumber.FieldName = "DongleNumber"
        Me.colDongleNumber.MinWidth = 94
        Me.colDongleNumber.Name = "colDongleNumber"
        Me.colDongleNumber.Visible = True
        Me.colDongleNumber.VisibleIndex = 11
        Me.colDongleNumber.Width = 116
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
        Me.imlIML.InsertImage(My.Resources.Resources.Empty_16, "Empty_16", GetType(My.Resources.Resources), 3)
        Me.imlIML.Images.SetKeyName(3, "Empty_16")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChanges_32, "LogChanges_32", GetType(My.Resources.Resources), 4)
        Me.imlIML.Images.SetKeyName(4, "LogChanges_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChangesEdit_32, "LogChangesEdit_32", GetType(My.Resources.Resources), 5)
        Me.imlIML.Images.SetKeyName(5, "LogChangesEdit_32")
        Me.imlIML.InsertImage(My.Resources.Resources.LogChangesDelete_32, "LogChangesDelete_32", GetType(My.Resources.Resources), 6)
        Me.imlIML.Images.SetKeyName(6, "LogChangesDelete_32")
        '
        'printsysLogComponents
        '
        Me.printsysLogComponents.Links.AddRange(New Object() {Me.PrintableComponentLinkLogComponents})
        '
        'PrintableComponentLinkLogComponents
        '
        Me.PrintableComponentLinkLogComponents.Component = Me.gridLogComponents
        Me.PrintableComponentLinkLogComponents.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkLogComponents.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkLogComponents.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkLogComponents.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkLogComponents.Landscape = True
        Me.PrintableComponentLinkLogComponents.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkLogComponents.PrintingSystemBase = Me.printsysLogComponents
        '
        'ClsMALogItemItemBindingSource
        '
        Me.ClsMALogItemItemBindingSource.DataSource = GetType(IXNOVO.clsMALogItemItem)
        '
        'tabpanBase
        '
        Me.tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55.0!)})
        Me.tabpanBase.Controls.Add(Me.gboxLogComponents)
        Me.tabpanBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabpanBase.Location = New System.Drawing.Point(0, 0)
        Me.tabpanBase.Name = "tabpanBase"
        Me.tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26.0!)})
        Me.tabpanBase.Size = New System.Drawing.Size(1106, 642)
        Me.tabpanBase.TabIndex = 5
        '
        'frmLogComponents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1106, 642)
        Me.Controls.Add(Me.tabpanBase)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLogComponents.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(861, 358)
        Me.Name = "frmLogComponents"
        Me.Text = "frmLogComponents"
        CType(Me.gboxLogComponents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxLogComponents.ResumeLayout(False)
        CType(Me.gridLogComponents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEditOperation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEditDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysLogComponents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkLogComponents.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMALogItemItemBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabpanBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpanBase.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxLogComponents As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridLogComponents As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEditDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents printsysLogComponents As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkLogComponents As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ClsMALogItemItemBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOperation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFromValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colToValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogPicture As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolOperation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditOperation As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents colValueType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDongleNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
End Class
