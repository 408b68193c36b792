Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Partial Class frmDocumentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents popmnuDocuments As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents imlIML As System.Windows.Forms.ImageList
    Friend WithEvents dbgDocuments As DevExpress.XtraGrid.GridControl
    Friend WithEvents advgridvMainView As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colGenerationDateTime As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colVersionNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colVersionDate As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colVersionMatrix As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDocumentName As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDocumentGroup As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDocumentGroupPrefix As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colLocation As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colIncharged As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colKeyWords As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colModifiedBy As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colModifiedDateTime As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colIsExpiryDate As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colExpiryDate As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colIsUrgent As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colReferenceNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDocumentDescription As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMYExpiryDate As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMyUrgent As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gboxCommands As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtSearchByDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByExpiry As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClearAllDocuments As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNewDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtDeleteDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbDocGroups As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbUrgencyStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDocIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents printsysDocuments As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentDocuments As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents cbtSearchByActive As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpActiveOnlyDate As Windows.Forms.DateTimePicker
End Class
