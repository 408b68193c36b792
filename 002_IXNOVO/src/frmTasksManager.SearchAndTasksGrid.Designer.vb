Partial Class frmTasksManager
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents gboxSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbTaskPriority As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbTaskStatus As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents cbtShowMyTasks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchAllTasksCriteria As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAllTasks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtClearAllTasks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskPriority As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskDueDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskTo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskDescription As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskTitle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByTaskNumber As DevExpress.XtraEditors.SimpleButton

    Friend WithEvents gboxTaskCommands As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtDeleteTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEditTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtNewTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dbgTasks As DevExpress.XtraGrid.GridControl

    Friend WithEvents advgridvMainView As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents popmnuTasks As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imlIML As System.Windows.Forms.ImageList
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents ClsTAListItemBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colLocation As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colClipping As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colVesselName As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colIsUrgent As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTANumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colStatus As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDateCreated As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDateDue As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMyUrgent As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents printsysTasks As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkTasks As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit

    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
End Class
