Partial Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents mnuEngineeringReport As ToolStripMenuItem
    Friend WithEvents mnuOperatingReport As ToolStripMenuItem
    Friend WithEvents mnuGraphReports As ToolStripMenuItem
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents mnuExportDailyReport As ToolStripMenuItem
    Friend WithEvents mnuOptimizer As ToolStripMenuItem
    Friend WithEvents gridMonitoring As DevExpress.XtraGrid.GridControl
    Friend WithEvents ClsDRMonitoringBindingSource As BindingSource
    Friend WithEvents BandedGridViewMonitoring As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents mycolMonitoringPicture As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMonitoringNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMonitoringDetails As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMonitoringSolved As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colItemStamp As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colIsDeleted As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDRNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colDRElementNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMonitoringType As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMonitoringIncharged As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents sbaritemMonitoring As ToolStripStatusLabel
    Friend WithEvents mycolElementNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents mycolMonitoringSort As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBandHeader As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents mnuConvertDailyReport As ToolStripMenuItem
    Friend WithEvents mnuPorts As ToolStripMenuItem
    Friend WithEvents mnuMRVReport As ToolStripMenuItem
    Friend WithEvents mnuHydrostatics As ToolStripMenuItem
    Friend WithEvents mnuCalendarNew As ToolStripMenuItem
    Friend WithEvents tabBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents tabMenu As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents splitDailyReport As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents scrolDailyReport As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDRNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtChartererVoyNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOwnerVoyNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpFromDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpToDate As DevExpress.XtraEditors.DateEdit

    Friend WithEvents mnuCIIData As ToolStripMenuItem
    Friend WithEvents gboxCIIData As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanCIIData As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gaugeCIIBase As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents gaugeCII As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
End Class
