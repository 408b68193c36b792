Partial Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents OutOfStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventarisationOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popmnuStockSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbtTransactionsHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintListOfParts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colIsReadedTM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReadedTMWO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mnuWorkOrderGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkExpandColapse As DevExpress.XtraEditors.CheckButton
    Friend WithEvents mnuPrintComponentsTree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printsysComponentsTree As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentComponentsTree As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents colComponentTreeItemStamp As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colDataIndex As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colIsCriticalEquipmentComp As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tabItemSP As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gridParts As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainViewParts As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mycolIsPartSpareComponent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPartNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPartTitleUni As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents colPartTitleEng As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents colIsPartSpareComponent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPartItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsFoundPart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IMLTABS As DevExpress.Utils.ImageCollection
    Friend WithEvents chkLanguageColumnVisible As DevExpress.XtraEditors.CheckButton
    Friend WithEvents mnuAutomationReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMegatestReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbtReportsHistoryTree As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSmallBig As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents mnuPrintListOfPartsForComponent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExchangeComponentCOM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colInStock As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolPartUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReferenceNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CopyJobCOM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteJobCOM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintRunHoursCounters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbDrawing As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsMADrawingListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents picDrawing As DevExpress.XtraEditors.PictureEdit

    Friend WithEvents mnuDrawings As ToolStripMenuItem

    Friend WithEvents mnuPrintListOfComponents As ToolStripMenuItem
    Friend WithEvents gridJobs As DevExpress.XtraGrid.GridControl
End Class
