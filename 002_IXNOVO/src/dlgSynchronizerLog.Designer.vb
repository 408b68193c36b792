<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgSynchronizerLog
    Inherits DevExpress.XtraEditors.XtraForm

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(dlgSynchronizerLog))
        cbtPrint = New DevExpress.XtraEditors.SimpleButton()
        gridExportLoggersList = New DevExpress.XtraGrid.GridControl()
        ClsExportLoggerBindingSource = New BindingSource(components)
        gviewMainViewExportLoggersList = New DevExpress.XtraGrid.Views.Grid.GridView()
        colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        colTimeStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        colTableName = New DevExpress.XtraGrid.Columns.GridColumn()
        colTableItemStamp = New DevExpress.XtraGrid.Columns.GridColumn()
        colSupportData = New DevExpress.XtraGrid.Columns.GridColumn()
        colOperation = New DevExpress.XtraGrid.Columns.GridColumn()
        colDBSystem = New DevExpress.XtraGrid.Columns.GridColumn()
        colSynchronized = New DevExpress.XtraGrid.Columns.GridColumn()
        colSyncError = New DevExpress.XtraGrid.Columns.GridColumn()
        colSyncFileName = New DevExpress.XtraGrid.Columns.GridColumn()
        colSyncFilePath = New DevExpress.XtraGrid.Columns.GridColumn()
        colSyncFilePathName = New DevExpress.XtraGrid.Columns.GridColumn()
        colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn()
        RepositoryItemPictureEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        printsysSynchronizationFileLog = New DevExpress.XtraPrinting.PrintingSystem(components)
        PrintableComponentLinkExport = New DevExpress.XtraPrinting.PrintableComponentLink(components)
        tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        CType(gridExportLoggersList, ComponentModel.ISupportInitialize).BeginInit()
        CType(ClsExportLoggerBindingSource, ComponentModel.ISupportInitialize).BeginInit()
        CType(gviewMainViewExportLoggersList, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemPictureEdit2, ComponentModel.ISupportInitialize).BeginInit()
        CType(printsysSynchronizationFileLog, ComponentModel.ISupportInitialize).BeginInit()
        CType(PrintableComponentLinkExport.ImageCollection, ComponentModel.ISupportInitialize).BeginInit()
        CType(tabpanBase, ComponentModel.ISupportInitialize).BeginInit()
        tabpanBase.SuspendLayout()
        CType(StackPanel1, ComponentModel.ISupportInitialize).BeginInit()
        StackPanel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' cbtPrint
        ' 
        cbtPrint.ImageOptions.Image = My.Resources.Resources.Printer_16_1
        cbtPrint.Location = New Point(646, 11)
        cbtPrint.Margin = New Padding(4)
        cbtPrint.Name = "cbtPrint"
        cbtPrint.Size = New Size(86, 27)
        cbtPrint.TabIndex = 6
        cbtPrint.Text = "Print"
        ' 
        ' gridExportLoggersList
        ' 
        gridExportLoggersList.BackgroundImageLayout = ImageLayout.None
        tabpanBase.SetColumn(gridExportLoggersList, 0)
        gridExportLoggersList.DataSource = ClsExportLoggerBindingSource
        gridExportLoggersList.Dock = DockStyle.Fill
        gridExportLoggersList.EmbeddedNavigator.Margin = New Padding(4)
        gridExportLoggersList.Location = New Point(4, 4)
        gridExportLoggersList.MainView = gviewMainViewExportLoggersList
        gridExportLoggersList.Margin = New Padding(4)
        gridExportLoggersList.Name = "gridExportLoggersList"
        gridExportLoggersList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {RepositoryItemPictureEdit2})
        tabpanBase.SetRow(gridExportLoggersList, 0)
        gridExportLoggersList.Size = New Size(734, 507)
        gridExportLoggersList.TabIndex = 5
        gridExportLoggersList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {gviewMainViewExportLoggersList})
        ' 
        ' ClsExportLoggerBindingSource
        ' 
        ClsExportLoggerBindingSource.DataSource = GetType(clsExportLogger)
        ' 
        ' gviewMainViewExportLoggersList
        ' 
        gviewMainViewExportLoggersList.Appearance.HeaderPanel.Options.UseTextOptions = True
        gviewMainViewExportLoggersList.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        gviewMainViewExportLoggersList.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {colItemStamp, colTimeStamp, colTableName, colTableItemStamp, colSupportData, colOperation, colDBSystem, colSynchronized, colSyncError, colSyncFileName, colSyncFilePath, colSyncFilePathName, colConnectionString})
        gviewMainViewExportLoggersList.DetailHeight = 431
        StyleFormatCondition1.Appearance.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = True
        StyleFormatCondition2.Appearance.ForeColor = Color.Red
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "Canceled"
        gviewMainViewExportLoggersList.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        gviewMainViewExportLoggersList.GridControl = gridExportLoggersList
        gviewMainViewExportLoggersList.Name = "gviewMainViewExportLoggersList"
        gviewMainViewExportLoggersList.OptionsBehavior.Editable = False
        gviewMainViewExportLoggersList.OptionsBehavior.ReadOnly = True
        gviewMainViewExportLoggersList.OptionsFilter.AllowColumnMRUFilterList = False
        gviewMainViewExportLoggersList.OptionsFilter.AllowFilterEditor = False
        gviewMainViewExportLoggersList.OptionsFilter.AllowFilterIncrementalSearch = False
        gviewMainViewExportLoggersList.OptionsFilter.AllowMRUFilterList = False
        gviewMainViewExportLoggersList.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        gviewMainViewExportLoggersList.OptionsFind.AllowFindPanel = False
        gviewMainViewExportLoggersList.OptionsPrint.ExpandAllDetails = True
        gviewMainViewExportLoggersList.OptionsPrint.PrintDetails = True
        gviewMainViewExportLoggersList.OptionsPrint.PrintPreview = True
        gviewMainViewExportLoggersList.OptionsSelection.EnableAppearanceFocusedCell = False
        gviewMainViewExportLoggersList.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        gviewMainViewExportLoggersList.OptionsView.EnableAppearanceOddRow = True
        gviewMainViewExportLoggersList.OptionsView.RowAutoHeight = True
        gviewMainViewExportLoggersList.OptionsView.ShowGroupPanel = False
        gviewMainViewExportLoggersList.OptionsView.ShowIndicator = False
        ' 
        ' colItemStamp
        ' 
        colItemStamp.FieldName = "ItemStamp"
        colItemStamp.MinWidth = 24
        colItemStamp.Name = "colItemStamp"
        colItemStamp.Width = 87
        ' 
        ' colTimeStamp
        ' 
        colTimeStamp.FieldName = "TimeStamp"
        colTimeStamp.MaxWidth = 116
        colTimeStamp.MinWidth = 116
        colTimeStamp.Name = "colTimeStamp"
        colTimeStamp.OptionsColumn.AllowEdit = False
        colTimeStamp.OptionsColumn.AllowMove = False
        colTimeStamp.OptionsColumn.AllowShowHide = False
        colTimeStamp.OptionsColumn.AllowSize = False
        colTimeStamp.OptionsColumn.ReadOnly = True
        colTimeStamp.Visible = True
        colTimeStamp.VisibleIndex = 1
        colTimeStamp.Width = 116
        ' 
        ' colTableName
        ' 
        colTableName.FieldName = "TableName"
        colTableName.MaxWidth = 234
        colTableName.MinWidth = 234
        colTableName.Name = "colTableName"
        colTableName.OptionsColumn.AllowEdit = False
        colTableName.OptionsColumn.AllowMove = False
        colTableName.OptionsColumn.AllowShowHide = False
        colTableName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colTableName.OptionsColumn.ReadOnly = True
        colTableName.Width = 234
        ' 
        ' colTableItemStamp
        ' 
        colTableItemStamp.FieldName = "TableItemStamp"
        colTableItemStamp.MinWidth = 24
        colTableItemStamp.Name = "colTableItemStamp"
        colTableItemStamp.Width = 87
        ' 
        ' colSupportData
        ' 
        colSupportData.FieldName = "SupportData"
        colSupportData.MaxWidth = 81
        colSupportData.MinWidth = 81
        colSupportData.Name = "colSupportData"
        colSupportData.OptionsColumn.AllowEdit = False
        colSupportData.OptionsColumn.AllowMove = False
        colSupportData.OptionsColumn.AllowShowHide = False
        colSupportData.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colSupportData.OptionsColumn.ReadOnly = True
        colSupportData.Width = 81
        ' 
        ' colOperation
        ' 
        colOperation.FieldName = "Operation"
        colOperation.MaxWidth = 81
        colOperation.MinWidth = 81
        colOperation.Name = "colOperation"
        colOperation.OptionsColumn.AllowEdit = False
        colOperation.OptionsColumn.AllowMove = False
        colOperation.OptionsColumn.AllowShowHide = False
        colOperation.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colOperation.OptionsColumn.ReadOnly = True
        colOperation.Width = 81
        ' 
        ' colDBSystem
        ' 
        colDBSystem.Caption = "System"
        colDBSystem.FieldName = "DBSystem"
        colDBSystem.MaxWidth = 94
        colDBSystem.MinWidth = 94
        colDBSystem.Name = "colDBSystem"
        colDBSystem.OptionsColumn.AllowEdit = False
        colDBSystem.OptionsColumn.AllowMove = False
        colDBSystem.OptionsColumn.AllowShowHide = False
        colDBSystem.OptionsColumn.AllowSize = False
        colDBSystem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colDBSystem.OptionsColumn.ReadOnly = True
        colDBSystem.Visible = True
        colDBSystem.VisibleIndex = 2
        colDBSystem.Width = 94
        ' 
        ' colSynchronized
        ' 
        colSynchronized.FieldName = "Synchronized"
        colSynchronized.MaxWidth = 94
        colSynchronized.MinWidth = 94
        colSynchronized.Name = "colSynchronized"
        colSynchronized.OptionsColumn.AllowEdit = False
        colSynchronized.OptionsColumn.AllowMove = False
        colSynchronized.OptionsColumn.AllowShowHide = False
        colSynchronized.OptionsColumn.AllowSize = False
        colSynchronized.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colSynchronized.OptionsColumn.ReadOnly = True
        colSynchronized.Visible = True
        colSynchronized.VisibleIndex = 3
        colSynchronized.Width = 94
        ' 
        ' colSyncError
        ' 
        colSyncError.FieldName = "SyncError"
        colSyncError.MaxWidth = 81
        colSyncError.MinWidth = 81
        colSyncError.Name = "colSyncError"
        colSyncError.OptionsColumn.AllowEdit = False
        colSyncError.OptionsColumn.AllowMove = False
        colSyncError.OptionsColumn.AllowShowHide = False
        colSyncError.OptionsColumn.AllowSize = False
        colSyncError.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colSyncError.OptionsColumn.ReadOnly = True
        colSyncError.Visible = True
        colSyncError.VisibleIndex = 4
        colSyncError.Width = 81
        ' 
        ' colSyncFileName
        ' 
        colSyncFileName.Caption = "Synchronization file"
        colSyncFileName.FieldName = "SyncFileName"
        colSyncFileName.MinWidth = 291
        colSyncFileName.Name = "colSyncFileName"
        colSyncFileName.OptionsColumn.AllowEdit = False
        colSyncFileName.OptionsColumn.AllowMove = False
        colSyncFileName.OptionsColumn.AllowShowHide = False
        colSyncFileName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        colSyncFileName.Visible = True
        colSyncFileName.VisibleIndex = 0
        colSyncFileName.Width = 407
        ' 
        ' colSyncFilePath
        ' 
        colSyncFilePath.FieldName = "SyncFilePath"
        colSyncFilePath.MinWidth = 24
        colSyncFilePath.Name = "colSyncFilePath"
        colSyncFilePath.Width = 87
        ' 
        ' colSyncFilePathName
        ' 
        colSyncFilePathName.FieldName = "SyncFilePathName"
        colSyncFilePathName.MinWidth = 24
        colSyncFilePathName.Name = "colSyncFilePathName"
        colSyncFilePathName.Width = 87
        ' 
        ' colConnectionString
        ' 
        colConnectionString.FieldName = "ConnectionString"
        colConnectionString.MinWidth = 24
        colConnectionString.Name = "colConnectionString"
        colConnectionString.Width = 87
        ' 
        ' RepositoryItemPictureEdit2
        ' 
        RepositoryItemPictureEdit2.Name = "RepositoryItemPictureEdit2"
        ' 
        ' printsysSynchronizationFileLog
        ' 
        printsysSynchronizationFileLog.Links.AddRange(New Object() {PrintableComponentLinkExport})
        ' 
        ' PrintableComponentLinkExport
        ' 
        PrintableComponentLinkExport.Component = gridExportLoggersList
        PrintableComponentLinkExport.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkExport.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        PrintableComponentLinkExport.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        PrintableComponentLinkExport.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        PrintableComponentLinkExport.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        PrintableComponentLinkExport.PrintingSystemBase = printsysSynchronizationFileLog
        ' 
        ' tabpanBase
        ' 
        tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55F)})
        tabpanBase.Controls.Add(StackPanel1)
        tabpanBase.Controls.Add(gridExportLoggersList)
        tabpanBase.Dock = DockStyle.Fill
        tabpanBase.Location = New Point(0, 0)
        tabpanBase.Name = "tabpanBase"
        tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 26F), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 50F)})
        tabpanBase.Size = New Size(742, 565)
        tabpanBase.TabIndex = 7
        ' 
        ' StackPanel1
        ' 
        tabpanBase.SetColumn(StackPanel1, 0)
        StackPanel1.Controls.Add(cbtPrint)
        StackPanel1.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        StackPanel1.Location = New Point(0, 515)
        StackPanel1.Margin = New Padding(0)
        StackPanel1.Name = "StackPanel1"
        StackPanel1.Padding = New Padding(0, 0, 6, 0)
        tabpanBase.SetRow(StackPanel1, 1)
        StackPanel1.Size = New Size(742, 50)
        StackPanel1.TabIndex = 0
        ' 
        ' dlgSynchronizerLog
        ' 
        AutoScaleDimensions = New SizeF(7F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(742, 565)
        Controls.Add(tabpanBase)
        Margin = New Padding(4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "dlgSynchronizerLog"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Synchronization files log"
        CType(gridExportLoggersList, ComponentModel.ISupportInitialize).EndInit()
        CType(ClsExportLoggerBindingSource, ComponentModel.ISupportInitialize).EndInit()
        CType(gviewMainViewExportLoggersList, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemPictureEdit2, ComponentModel.ISupportInitialize).EndInit()
        CType(printsysSynchronizationFileLog, ComponentModel.ISupportInitialize).EndInit()
        CType(PrintableComponentLinkExport.ImageCollection, ComponentModel.ISupportInitialize).EndInit()
        CType(tabpanBase, ComponentModel.ISupportInitialize).EndInit()
        tabpanBase.ResumeLayout(False)
        CType(StackPanel1, ComponentModel.ISupportInitialize).EndInit()
        StackPanel1.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents cbtPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridExportLoggersList As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewExportLoggersList As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPictureEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents ClsExportLoggerBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTimeStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSupportData As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOperation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDBSystem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSynchronized As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSyncError As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSyncFileName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSyncFilePath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSyncFilePathName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysSynchronizationFileLog As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkExport As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
End Class
