' Partial class holding the designer-managed half of a DevExpress XtraForm dialog: grid columns,
' buttons, layout panels and printing and error-provider components declared as WithEvents fields,
' plus a few state fields. Dispose releases the shared components container before the base form
' disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgRequisitionOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit dispose, not during finalization, and
            ' the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base XtraForm is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the rest of the partial class attach handlers with Handles clauses, and
    ''' Friend makes these fields reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents colSplitFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSplitTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateReceiving As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrderItemStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colConnectionString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolSplit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mycolDateReceive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cbtSendBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtTransactionsHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtChangesHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstComponentsTree As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents cbtPreviewLines As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents printsysOrderLines As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLinkOrderLines As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    ''' <summary>
    ''' A DXErrorProvider shows an error icon beside an editor once an error text is set for it.
    ''' </summary>
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents panApprove As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkApproveOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtApprovedBySignature As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Like panApprove, this panel pairs a check box with a signature text box, and it adds a date
    ''' editor.
    ''' </summary>
    Friend WithEvents panMonit As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpMonitDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtMonitBySignature As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkMonitOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtPrintLabels As DevExpress.XtraEditors.SimpleButton

    '-MAIN AND GLOBAL VARIABLES---------------------------



#Region "Main Declarations"

    ''' <summary>
    ''' A String field defaults to Nothing, so it holds whatever value a caller assigns.
    ''' </summary>
    Public flagOpenMode As String


    'Requisition order 


    'Lists obj
    Private Vessel As clsVessel

    'Requisition order
    Public RequisitionOrderHeaderEdited As clsRORequisitionOrderHeader

    'search for consumbales
#End Region

End Class
