' Declares the controls of a DevExpress form as Friend WithEvents fields, so that handlers using
' Handles clauses can attach to their events from any part of the partial class. The controls
' include banded and plain grid columns, tree list columns, buttons, menu items and layout panels.
' Three further fields hold a color, a report engine reference and a background thread.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.DragDrop
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.ViewInfo
Imports Newtonsoft.Json
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A repository item is an in-place editor definition that grid or tree columns reference, so
    ''' one instance can serve several columns.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ClsSearchItemBindingSource As BindingSource
    ''' <summary>
    ''' Banded grid columns appear only when added to a band's column collection, such as the
    ''' GridBand declared below.
    ''' </summary>
    Friend WithEvents colItemStampSearch As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents mycolItemType As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colType As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colField As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colNumber As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    ''' <summary>
    ''' Holds the banded columns above; moving a column out of every band hides it even while it
    ''' stays in the view.
    ''' </summary>
    Friend WithEvents GridBandHeader As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colCriticalEquipmentNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtReplaceComponent As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' WithEvents on menu items lets a Click handler declare Handles directly; renaming the field
    ''' breaks every such Handles clause at compile time.
    ''' </summary>
    Friend WithEvents ReplaceComponentCOM As ToolStripMenuItem
    Friend WithEvents mnuTransactionsReport As ToolStripMenuItem
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TablePanel3 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel5 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel4 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents splitComponentHolder As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    ''' <summary>
    ''' Tree list columns bind by field name to the data behind each node, separately from the grid
    ''' columns above.
    ''' </summary>
    Friend WithEvents colTreeComponentNumber As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colTreeComponentTitleUni As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tabpanFind As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents mnuTransfersLoans As ToolStripMenuItem
    Friend WithEvents cbtTransfersHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents cbtTransferPart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TransferLoanPart As ToolStripMenuItem
    Friend WithEvents panPartDetails As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtTransfered As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOrdered As DevExpress.XtraEditors.TextEdit
    Friend WithEvents mycolIsMonitRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsMonitRO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolIsMonitWO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIsMonitWO As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A checked combo lets several items be ticked at once, so its value is a combination of the
    ''' checked items rather than a single item.
    ''' </summary>
    Friend WithEvents chkFindCriteria As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents mnuPrintPartsLabels As ToolStripMenuItem
    Friend WithEvents PrintLabels As ToolStripMenuItem
    Friend WithEvents mnuMaintenanceSummaryTechnical As ToolStripMenuItem
    Friend WithEvents mnuMaintenanceSummaryElectrical As ToolStripMenuItem
    Friend WithEvents colIsActive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents CopyComponentCOM As ToolStripMenuItem
    Friend WithEvents PasteComponentCOM As ToolStripMenuItem



    ''' <summary>
    ''' Kept at class level so the value persists between calls instead of being rebuilt each time.
    ''' </summary>
    Private cellProgBarColor As Color

    ''' <summary>
    ''' Public rather than Friend, so code outside this assembly can also read or replace the report
    ''' engine.
    ''' </summary>
    Public EngineReport As clsEREngineReport
    ''' <summary>
    ''' WinForms controls may be touched only on the thread that created them, so work run on this
    ''' thread must marshal UI updates through Invoke or BeginInvoke.
    ''' </summary>
    Private UpadateProcess As System.Threading.Thread



End Class
