<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintoutComponents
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintoutComponents))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions
        Me.gridComponentsList = New DevExpress.XtraGrid.GridControl
        Me.ClsMAComponentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gviewMainView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colComponentNumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCodeNumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOwnerCodeNumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComponentTitleEng = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComponentTitleUni = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRunHours = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRemarks = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit
        Me.colNotes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItemStamp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsDeleted = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsLocked = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsPart = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsRunHours = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsExpiryDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsCriticalEquipment = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsUsed = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsReportRequired = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsSpareComponent = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHaveParts = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsFound = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colIsSearched = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComponentTreeNumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComponentNumberOwner = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComponentNumberDefault = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDeviceTitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUnitItemStamp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLocationItemStamp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMinInStock = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMaxInStock = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colInStock = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colExpiryDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCatalogNumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCatalogPrice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCatalogPartDetails = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRequiredToStock = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOrderedToStock = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colManufacturerItemStamp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDrawingItemStamp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colReplaced = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colComponentType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colConnectionString = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVesselsConnectionString = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.printsysPrintoutComponents = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLinkPrintoutComponents = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant
        Me.gboxX = New DevExpress.XtraEditors.GroupControl
        CType(Me.gridComponentsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsMAComponentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.printsysPrintoutComponents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintableComponentLinkPrintoutComponents.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxX.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridComponentsList
        '
        Me.gridComponentsList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gridComponentsList.DataSource = Me.ClsMAComponentBindingSource
        Me.gridComponentsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridComponentsList.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gridComponentsList.Location = New System.Drawing.Point(2, 28)
        Me.gridComponentsList.MainView = Me.gviewMainView
        Me.gridComponentsList.Margin = New System.Windows.Forms.Padding(4)
        Me.gridComponentsList.Name = "gridComponentsList"
        Me.gridComponentsList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1, Me.RepositoryItemRichTextEdit1})
        Me.gridComponentsList.Size = New System.Drawing.Size(1241, 719)
        Me.gridComponentsList.TabIndex = 0
        Me.gridComponentsList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gviewMainView})
        '
        'ClsMAComponentBindingSource
        '
        Me.ClsMAComponentBindingSource.DataSource = GetType(clsMAComponent)
        '
        'gviewMainView
        '
        Me.gviewMainView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gviewMainView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gviewMainView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gviewMainView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gviewMainView.AppearancePrint.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gviewMainView.AppearancePrint.FooterPanel.Options.UseBackColor = True
        Me.gviewMainView.AppearancePrint.GroupFooter.BackColor = System.Drawing.Color.White
        Me.gviewMainView.AppearancePrint.GroupFooter.Options.UseBackColor = True
        Me.gviewMainView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colComponentNumber, Me.colCodeNumber, Me.colOwnerCodeNumber, Me.colComponentTitleEng, Me.colComponentTitleUni, Me.colRunHours, Me.colRemarks, Me.colNotes, Me.colItemStamp, Me.colIsDeleted, Me.colIsLocked, Me.colIsPart, Me.colIsRunHours, Me.colIsExpiryDate, Me.colIsCriticalEquipment, Me.colIsUsed, Me.colIsReportRequired, Me.colIsSpareComponent, Me.colHaveParts, Me.colIsFound, Me.colIsSearched, Me.colComponentTreeNumber, Me.colComponentNumberOwner, Me.colComponentNumberDefault, Me.colDeviceTitle, Me.colUnitItemStamp, Me.colLocationItemStamp, Me.colMinInStock, Me.colMaxInStock, Me.colInStock, Me.colExpiryDate, Me.colCatalogNumber, Me.colCatalogPrice, Me.colCatalogPartDetails, Me.colRequiredToStock, Me.colOrderedToStock, Me.colManufacturerItemStamp, Me.colDrawingItemStamp, Me.colReplaced, Me.colComponentType, Me.colConnectionString, Me.colVesselsConnectionString})
        Me.gviewMainView.DetailHeight = 431
        Me.gviewMainView.GridControl = Me.gridComponentsList
        Me.gviewMainView.Name = "gviewMainView"
        Me.gviewMainView.OptionsBehavior.Editable = False
        Me.gviewMainView.OptionsBehavior.ReadOnly = True
        Me.gviewMainView.OptionsFind.AlwaysVisible = True
        Me.gviewMainView.OptionsPrint.ExpandAllDetails = True
        Me.gviewMainView.OptionsPrint.PrintDetails = True
        Me.gviewMainView.OptionsPrint.PrintPreview = True
        Me.gviewMainView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gviewMainView.OptionsView.AnimationType = DevExpress.XtraGrid.Views.Base.GridAnimationType.AnimateAllContent
        Me.gviewMainView.OptionsView.EnableAppearanceOddRow = True
        Me.gviewMainView.OptionsView.RowAutoHeight = True
        Me.gviewMainView.OptionsView.ShowGroupPanel = False
        Me.gviewMainView.OptionsView.ShowIndicator = False
        '
        'colComponentNumber
        '
        Me.colComponentNumber.Caption = "Component number"
        Me.colComponentNumber.FieldName = "ComponentNumber"
        Me.colComponentNumber.MaxWidth = 140
        Me.colComponentNumber.MinWidth = 140
        Me.colComponentNumber.Name = "colComponentNumber"
        Me.colComponentNumber.OptionsColumn.AllowEdit = False
        Me.colComponentNumber.OptionsColumn.AllowFocus = False
        Me.colComponentNumber.OptionsColumn.AllowMove = False
        Me.colComponentNumber.OptionsColumn.AllowShowHide = False
        Me.colComponentNumber.OptionsColumn.AllowSize = False
        Me.colComponentNumber.OptionsColumn.FixedWidth = True
        Me.colComponentNumber.OptionsColumn.ReadOnly = True
        Me.colComponentNumber.OptionsColumn.TabStop = False
        Me.colComponentNumber.Visible = True
        Me.colComponentNumber.VisibleIndex = 0
        Me.colComponentNumber.Width = 140
        '
        'colCodeNumber
        '
        Me.colCodeNumber.Caption = "Reference number"
        Me.colCodeNumber.FieldName = "CodeNumber"
        Me.colCodeNumber.MaxWidth = 140
        Me.colCodeNumber.MinWidth = 116
        Me.colCodeNumber.Name = "colCodeNumber"
        Me.colCodeNumber.OptionsColumn.AllowEdit = False
        Me.colCodeNumber.OptionsColumn.AllowFocus = False
        Me.colCodeNumber.OptionsColumn.AllowMove = False
        Me.colCodeNumber.OptionsColumn.AllowShowHide = False
        Me.colCodeNumber.OptionsColumn.ReadOnly = True
        Me.colCodeNumber.OptionsColumn.TabStop = False
        Me.colCodeNumber.Visible = True
        Me.colCodeNumber.VisibleIndex = 1
        Me.colCodeNumber.Width = 116
        '
        'colOwnerCodeNumber
        '
        Me.colOwnerCodeNumber.Caption = "Owner number"
        Me.colOwnerCodeNumber.FieldName = "OwnerCodeNumber"
        Me.colOwnerCodeNumber.MaxWidth = 94
        Me.colOwnerCodeNumber.MinWidth = 94
        Me.colOwnerCodeNumber.Name = "colOwnerCodeNumber"
        Me.colOwnerCodeNumber.OptionsColumn.AllowEdit = False
        Me.colOwnerCodeNumber.OptionsColumn.AllowFocus = False
        Me.colOwnerCodeNumber.OptionsColumn.AllowMove = False
        Me.colOwnerCodeNumber.OptionsColumn.AllowShowHide = False
        Me.colOwnerCodeNumber.OptionsColumn.AllowSize = False
        Me.colOwnerCodeNumber.OptionsColumn.FixedWidth = True
        Me.colOwnerCodeNumber.OptionsColumn.ReadOnly = True
        Me.colOwnerCodeNumber.OptionsColumn.TabStop = False
        Me.colOwnerCodeNumber.Visible = True
        Me.colOwnerCodeNumber.VisibleIndex = 2
        Me.colOwnerCodeNumber.Width = 94
        '
        'colComponentTitleEng
        '
        Me.colComponentTitleEng.Caption = "Component title ENG"
        Me.colComponentTitleEng.FieldName = "ComponentTitleEng"
        Me.colComponentTitleEng.MinWidth = 350
        Me.colComponentTitleEng.Name = "colComponentTitleEng"
        Me.colComponentTitleEng.OptionsColumn.AllowEdit = False
        Me.colComponentTitleEng.OptionsColumn.AllowFocus = False
        Me.colComponentTitleEng.OptionsColumn.AllowMove = False
        Me.colComponentTitleEng.OptionsColumn.AllowShowHide = False
        Me.colComponentTitleEng.OptionsColumn.ReadOnly = True
        Me.colComponentTitleEng.OptionsColumn.TabStop = False
        Me.colComponentTitleEng.Visible = True
        Me.colComponentTitleEng.VisibleIndex = 3
        Me.colComponentTitleEng.Width = 350
        '
        'colComponentTitleUni
        '
        Me.colComponentTitleUni.Caption = "Component title POL"
        Me.colComponentTitleUni.FieldName = "ComponentTitleUni"
        Me.colComponentTitleUni.MinWidth = 350
        Me.colComponentTitleUni.Name = "colComponentTitleUni"
        Me.colComponentTitleUni.OptionsColumn.AllowEdit = False
        Me.colComponentTitleUni.OptionsColumn.AllowFocus = False
        Me.colComponentTitleUni.OptionsColumn.AllowShowHide = False
        Me.colComponentTitleUni.OptionsColumn.ReadOnly = True
        Me.colComponentTitleUni.OptionsColumn.TabStop = False
        Me.colComponentTitleUni.Visible = True
        Me.colComponentTitleUni.VisibleIndex = 4
        Me.colComponentTitleUni.Width = 350
        '
        'colRunHours
        '
        Me.colRunHours.AppearanceCell.Options.UseTextOptions = True
        Me.colRunHours.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHours.AppearanceHeader.Options.UseTextOptions = True
        Me.colRunHours.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRunHours.FieldName = "RunHours"
        Me.colRunHours.MaxWidth = 94
        Me.colRunHours.MinWidth = 94
        Me.colRunHours.Name = "colRunHours"
        Me.colRunHours.OptionsColumn.AllowEdit = False
        Me.colRunHours.OptionsColumn.AllowFocus = False
        Me.colRunHours.OptionsColumn.AllowMove = False
        Me.colRunHours.OptionsColumn.AllowShowHide = False
        Me.colRunHours.OptionsColumn.AllowSize = False
        Me.colRunHours.OptionsColumn.FixedWidth = True
        Me.colRunHours.OptionsColumn.ReadOnly = True
        Me.colRunHours.OptionsColumn.TabStop = False
        Me.colRunHours.Visible = True
        Me.colRunHours.VisibleIndex = 5
        Me.colRunHours.Width = 94
        '
        'colRemarks
        '
        Me.colRemarks.Caption = "Technical description"
        Me.colRemarks.ColumnEdit = Me.RepositoryItemRichTextEdit1
        Me.colRemarks.FieldName = "Remarks"
        Me.colRemarks.MinWidth = 350
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.OptionsColumn.AllowEdit = False
        Me.colRemarks.OptionsColumn.AllowFocus = False
        Me.colRemarks.OptionsColumn.AllowMove = False
        Me.colRemarks.OptionsColumn.ReadOnly = True
        Me.colRemarks.Visible = True
        Me.colRemarks.VisibleIndex = 6
        Me.colRemarks.Width = 350
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'colNotes
        '
        Me.colNotes.Caption = "Notes"
        Me.colNotes.ColumnEdit = Me.RepositoryItemRichTextEdit1
        Me.colNotes.FieldName = "Notes"
        Me.colNotes.MinWidth = 350
        Me.colNotes.Name = "colNotes"
        Me.colNotes.OptionsColumn.AllowEdit = False
        Me.colNotes.OptionsColumn.AllowFocus = False
        Me.colNotes.OptionsColumn.AllowMove = False
        Me.colNotes.OptionsColumn.ReadOnly = True
        Me.colNotes.Width = 350
        '
        'colItemStamp
        '
        Me.colItemStamp.FieldName = "ItemStamp"
        Me.colItemStamp.MinWidth = 24
        Me.colItemStamp.Name = "colItemStamp"
        Me.colItemStamp.OptionsColumn.AllowShowHide = False
        Me.colItemStamp.Width = 87
        '
        'colIsDeleted
        '
        Me.colIsDeleted.FieldName = "IsDeleted"
        Me.colIsDeleted.MinWidth = 24
        Me.colIsDeleted.Name = "colIsDeleted"
        Me.colIsDeleted.OptionsColumn.AllowShowHide = False
        Me.colIsDeleted.Width = 87
        '
        'colIsLocked
        '
        Me.colIsLocked.FieldName = "IsLocked"
        Me.colIsLocked.MinWidth = 24
        Me.colIsLocked.Name = "colIsLocked"
        Me.colIsLocked.OptionsColumn.AllowShowHide = False
        Me.colIsLocked.Width = 87
        '
        'colIsPart
        '
        Me.colIsPart.FieldName = "IsPart"
        Me.colIsPart.MinWidth = 24
        Me.colIsPart.Name = "colIsPart"
        Me.colIsPart.OptionsColumn.AllowShowHide = False
        Me.colIsPart.Width = 87
        '
        'colIsRunHours
        '
        Me.colIsRunHours.FieldName = "IsRunHours"
        Me.colIsRunHours.MinWidth = 24
        Me.colIsRunHours.Name = "colIsRunHours"
        Me.colIsRunHours.OptionsColumn.AllowShowHide = False
        Me.colIsRunHours.Width = 87
        '
        'colIsExpiryDate
        '
        Me.colIsExpiryDate.FieldName = "IsExpiryDate"
        Me.colIsExpiryDate.MinWidth = 24
        Me.colIsExpiryDate.Name = "colIsExpiryDate"
        Me.colIsExpiryDate.OptionsColumn.AllowShowHide = False
        Me.colIsExpiryDate.Width = 87
        '
        'colIsCriticalEquipment
        '
        Me.colIsCriticalEquipment.FieldName = "IsCriticalEquipment"
        Me.colIsCriticalEquipment.MinWidth = 24
        Me.colIsCriticalEquipment.Name = "colIsCriticalEquipment"
        Me.colIsCriticalEquipment.OptionsColumn.AllowShowHide = False
        Me.colIsCriticalEquipment.Width = 87
        '
        'colIsUsed
        '
        Me.colIsUsed.FieldName = "IsUsed"
        Me.colIsUsed.MinWidth = 24
        Me.colIsUsed.Name = "colIsUsed"
        Me.colIsUsed.OptionsColumn.AllowShowHide = False
        Me.colIsUsed.Width = 87
        '
        'colIsReportRequired
        '
        Me.colIsReportRequired.FieldName = "IsReportRequired"
        Me.colIsReportRequired.MinWidth = 24
        Me.colIsReportRequired.Name = "colIsReportRequired"
        Me.colIsReportRequired.OptionsColumn.AllowShowHide = False
        Me.colIsReportRequired.Width = 87
        '
        'colIsSpareComponent
        '
        Me.colIsSpareComponent.FieldName = "IsSpareComponent"
        Me.colIsSpareComponent.MinWidth = 24
        Me.colIsSpareComponent.Name = "colIsSpareComponent"
        Me.colIsSpareComponent.OptionsColumn.AllowShowHide = False
        Me.colIsSpareComponent.Width = 87
        '
        'colHaveParts
        '
        Me.colHaveParts.FieldName = "HaveParts"
        Me.colHaveParts.MinWidth = 24
        Me.colHaveParts.Name = "colHaveParts"
        Me.colHaveParts.OptionsColumn.AllowShowHide = False
        Me.colHaveParts.Width = 87
        '
        'colIsFound
        '
        Me.colIsFound.FieldName = "IsFound"
        Me.colIsFound.MinWidth = 24
        Me.colIsFound.Name = "colIsFound"
        Me.colIsFound.OptionsColumn.AllowShowHide = False
        Me.colIsFound.Width = 87
        '
        'colIsSearched
        '
        Me.colIsSearched.FieldName = "IsSearched"
        Me.colIsSearched.MinWidth = 24
        Me.colIsSearched.Name = "colIsSearched"
        Me.colIsSearched.OptionsColumn.AllowShowHide = False
        Me.colIsSearched.Width = 87
        '
        'colComponentTreeNumber
        '
        Me.colComponentTreeNumber.FieldName = "ComponentTreeNumber"
        Me.colComponentTreeNumber.MinWidth = 24
        Me.colComponentTreeNumber.Name = "colComponentTreeNumber"
        Me.colComponentTreeNumber.OptionsColumn.AllowShowHide = False
        Me.colComponentTreeNumber.Width = 87
        '
        'colComponentNumberOwner
        '
        Me.colComponentNumberOwner.FieldName = "ComponentNumberOwner"
        Me.colComponentNumberOwner.MinWidth = 24
        Me.colComponentNumberOwner.Name = "colComponentNumberOwner"
        Me.colComponentNumberOwner.OptionsColumn.AllowShowHide = False
        Me.colComponentNumberOwner.Width = 87
        '
        'colComponentNumberDefault
        '
        Me.colComponentNumberDefault.FieldName = "ComponentNumberDefault"
        Me.colComponentNumberDefault.MinWidth = 24
        Me.colComponentNumberDefault.Name = "colComponentNumberDefault"
        Me.colComponentNumberDefault.OptionsColumn.AllowShowHide = False
        Me.colComponentNumberDefault.Width = 87
        '
        'colDeviceTitle
        '
        Me.colDeviceTitle.FieldName = "DeviceTitle"
        Me.colDeviceTitle.MinWidth = 24
        Me.colDeviceTitle.Name = "colDeviceTitle"
        Me.colDeviceTitle.OptionsColumn.AllowShowHide = False
        Me.colDeviceTitle.Width = 87
        '
        'colUnitItemStamp
        '
        Me.colUnitItemStamp.FieldName = "UnitItemStamp"
        Me.colUnitItemStamp.MinWidth = 24
        Me.colUnitItemStamp.Name = "colUnitItemStamp"
        Me.colUnitItemStamp.OptionsColumn.AllowShowHide = False
        Me.colUnitItemStamp.Width = 87
        '
        'colLocationItemStamp
        '
        Me.colLocationItemStamp.FieldName = "LocationItemStamp"
        Me.colLocationItemStamp.MinWidth = 24
        Me.colLocationItemStamp.Name = "colLocationItemStamp"
        Me.colLocationItemStamp.OptionsColumn.AllowShowHide = False
        Me.colLocationItemStamp.Width = 87
        '
        'colMinInStock
        '
        Me.colMinInStock.FieldName = "MinInStock"
        Me.colMinInStock.MinWidth = 24
        Me.colMinInStock.Name = "colMinInStock"
        Me.colMinInStock.OptionsColumn.AllowShowHide = False
        Me.colMinInStock.Width = 87
        '
        'colMaxInStock
        '
        Me.colMaxInStock.FieldName = "MaxInStock"
        Me.colMaxInStock.MinWidth = 24
        Me.colMaxInStock.Name = "colMaxInStock"
        Me.colMaxInStock.OptionsColumn.AllowShowHide = False
        Me.colMaxInStock.Width = 87
        '
        'colInStock
        '
        Me.colInStock.FieldName = "InStock"
        Me.colInStock.MinWidth = 24
        Me.colInStock.Name = "colInStock"
        Me.colInStock.OptionsColumn.AllowShowHide = False
        Me.colInStock.Width = 87
        '
        'colExpiryDate
        '
        Me.colExpiryDate.FieldName = "ExpiryDate"
        Me.colExpiryDate.MinWidth = 24
        Me.colExpiryDate.Name = "colExpiryDate"
        Me.colExpiryDate.OptionsColumn.AllowShowHide = False
        Me.colExpiryDate.Width = 87
        '
        'colCatalogNumber
        '
        Me.colCatalogNumber.FieldName = "CatalogNumber"
        Me.colCatalogNumber.MinWidth = 24
        Me.colCatalogNumber.Name = "colCatalogNumber"
        Me.colCatalogNumber.OptionsColumn.AllowShowHide = False
        Me.colCatalogNumber.Width = 87
        '
        'colCatalogPrice
        '
        Me.colCatalogPrice.FieldName = "CatalogPrice"
        Me.colCatalogPrice.MinWidth = 24
        Me.colCatalogPrice.Name = "colCatalogPrice"
        Me.colCatalogPrice.OptionsColumn.AllowShowHide = False
        Me.colCatalogPrice.Width = 87
        '
        'colCatalogPartDetails
        '
        Me.colCatalogPartDetails.FieldName = "CatalogPartDetails"
        Me.colCatalogPartDetails.MinWidth = 24
        Me.colCatalogPartDetails.Name = "colCatalogPartDetails"
        Me.colCatalogPartDetails.OptionsColumn.AllowShowHide = False
        Me.colCatalogPartDetails.Width = 87
        '
        'colRequiredToStock
        '
        Me.colRequiredToStock.FieldName = "RequiredToStock"
        Me.colRequiredToStock.MinWidth = 24
        Me.colRequiredToStock.Name = "colRequiredToStock"
        Me.colRequiredToStock.OptionsColumn.AllowShowHide = False
        Me.colRequiredToStock.Width = 87
        '
        'colOrderedToStock
        '
        Me.colOrderedToStock.FieldName = "OrderedToStock"
        Me.colOrderedToStock.MinWidth = 24
        Me.colOrderedToStock.Name = "colOrderedToStock"
        Me.colOrderedToStock.OptionsColumn.AllowShowHide = False
        Me.colOrderedToStock.Width = 87
        '
        'colManufacturerItemStamp
        '
        Me.colManufacturerItemStamp.FieldName = "ManufacturerItemStamp"
        Me.colManufacturerItemStamp.MinWidth = 24
        Me.colManufacturerItemStamp.Name = "colManufacturerItemStamp"
        Me.colManufacturerItemStamp.OptionsColumn.AllowShowHide = False
        Me.colManufacturerItemStamp.Width = 87
        '
        'colDrawingItemStamp
        '
        Me.colDrawingItemStamp.FieldName = "DrawingItemStamp"
        Me.colDrawingItemStamp.MinWidth = 24
        Me.colDrawingItemStamp.Name = "colDrawingItemStamp"
        Me.colDrawingItemStamp.OptionsColumn.AllowShowHide = False
        Me.colDrawingItemStamp.Width = 87
        '
        'colReplaced
        '
        Me.colReplaced.FieldName = "Replaced"
        Me.colReplaced.MinWidth = 24
        Me.colReplaced.Name = "colReplaced"
        Me.colReplaced.OptionsColumn.AllowShowHide = False
        Me.colReplaced.Width = 87
        '
        'colComponentType
        '
        Me.colComponentType.FieldName = "ComponentType"
        Me.colComponentType.MinWidth = 24
        Me.colComponentType.Name = "colComponentType"
        Me.colComponentType.OptionsColumn.AllowShowHide = False
        Me.colComponentType.Width = 87
        '
        'colConnectionString
        '
        Me.colConnectionString.FieldName = "ConnectionString"
        Me.colConnectionString.MinWidth = 24
        Me.colConnectionString.Name = "colConnectionString"
        Me.colConnectionString.OptionsColumn.AllowShowHide = False
        Me.colConnectionString.Width = 87
        '
        'colVesselsConnectionString
        '
        Me.colVesselsConnectionString.FieldName = "VesselsConnectionString"
        Me.colVesselsConnectionString.MinWidth = 24
        Me.colVesselsConnectionString.Name = "colVesselsConnectionString"
        Me.colVesselsConnectionString.OptionsColumn.AllowShowHide = False
        Me.colVesselsConnectionString.Width = 87
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'printsysPrintoutComponents
        '
        Me.printsysPrintoutComponents.Links.AddRange(New Object() {Me.PrintableComponentLinkPrintoutComponents})
        '
        'PrintableComponentLinkPrintoutComponents
        '
        Me.PrintableComponentLinkPrintoutComponents.Component = Me.gridComponentsList
        '
        '
        '
        Me.PrintableComponentLinkPrintoutComponents.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLinkPrintoutComponents.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLinkPrintoutComponents.ImageCollection.InsertImage(My.Resources.Resources.VOYAGER_90x18, "VOYAGER_90x18", GetType(My.Resources.Resources), 0)
        Me.PrintableComponentLinkPrintoutComponents.ImageCollection.Images.SetKeyName(0, "VOYAGER_90x18")
        Me.PrintableComponentLinkPrintoutComponents.Landscape = True
        Me.PrintableComponentLinkPrintoutComponents.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
        Me.PrintableComponentLinkPrintoutComponents.PrintingSystemBase = Me.printsysPrintoutComponents
        '
        'gboxX
        '
        Me.gboxX.Controls.Add(Me.gridComponentsList)
        ButtonImageOptions1.Image = My.Resources.Resources.Help_16_1
        ButtonImageOptions2.Image = My.Resources.Resources.Printer_16_1
        Me.gboxX.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "Display context help", 0, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.gboxX.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.gboxX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gboxX.Location = New System.Drawing.Point(0, 0)
        Me.gboxX.Name = "gboxX"
        Me.gboxX.Size = New System.Drawing.Size(1245, 749)
        Me.gboxX.TabIndex = 4
        Me.gboxX.Text = "Components list"
        '
        'frmPrintoutComponents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 749)
        Me.Controls.Add(Me.gboxX)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPrintoutComponents.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1247, 789)
        Me.Name = "frmPrintoutComponents"
        Me.Text = " - components list printout"
        CType(Me.gridComponentsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsMAComponentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gviewMainView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.printsysPrintoutComponents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintableComponentLinkPrintoutComponents.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gboxX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxX.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridComponentsList As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemRichTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit
    Friend WithEvents ClsMAComponentBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsLocked As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsPart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsExpiryDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsCriticalEquipment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsUsed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReportRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsSpareComponent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHaveParts As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsFound As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsSearched As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTreeNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumberOwner As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumberDefault As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTitleUni As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTitleEng As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeviceTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOwnerCodeNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodeNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNotes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocationItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMinInStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaxInStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colExpiryDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCatalogNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCatalogPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCatalogPartDetails As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequiredToStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrderedToStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colManufacturerItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDrawingItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReplaced As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVesselsConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents printsysPrintoutComponents As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkPrintoutComponents As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents gboxX As DevExpress.XtraEditors.GroupControl
End Class
