<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gboxJobReports As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridJobReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents gviewMainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMemoEditDetails As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents cbtView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imlIML As DevExpress.Utils.ImageCollection
    Friend WithEvents popmnuJobReports As ContextMenuStrip
    Friend WithEvents ViewJobReport As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents NewJobReport As ToolStripMenuItem
    Friend WithEvents EditJobReport As ToolStripMenuItem
    Friend WithEvents DeleteJobReport As ToolStripMenuItem
    Friend WithEvents ClsMALogReportItemBindingSource As BindingSource
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsReportCompleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComponentTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJobTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogUserPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsConfirmRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogConfirmName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLogConfirmPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDetails As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAdvancedReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRunHours As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReportSource As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkOrderPercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsReportCompleted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsConfirmRequired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolAdvancedReport As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemPictureEditIcon As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents printsysLogReports As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkReports As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents cbtDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colAPNCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAPNValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAPNResult As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gboxSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtSearchByAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowAllReports As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControlPositions As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbSelectedPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControlUsers As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtSearchByUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByPosition As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByJob As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByComponent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxCommands As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtSearchByAutomation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControlResults As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbchkUsers As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cmbchkTestResults As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cbtResetDates As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSearchByCriticalEquipment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents mycolIsCriticalEquipment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtSearchByDevice As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbSelectedDevice As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControlDates As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cbtClearAllReports As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbPredefindDateRange As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RepositoryItemHyperLinkEdit As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents colIsArchive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsArchive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControlJobsComponents As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpToDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFromDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents txtComponentNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtJobNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkCriticalEquipment As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbtgroupAutomation As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rbtgroupPositions As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rbtgroupUsers As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkSaveAsDefault As DevExpress.XtraEditors.CheckEdit

    Private Vessel As clsVessel
    Private JobReportsList As clsMALogReportItemList

End Class
