' Declares the designer half of a DevExpress dialog form: its lookup, checked-combo, list, date
' and text editors, buttons, check boxes, labels, layout panels, binding sources and error
' provider, plus three objects the form edits. The control fields are only declared here and are
' created and wired elsewhere in the partial class. Dispose releases the designer's component
' container before handing over to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgWorkOrderNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses anywhere in the partial class bind to these controls,
    ''' and reassigning a field moves those handlers to the new instance automatically.
    ''' </summary>
    Friend WithEvents cmbgridComponentManufacturer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cbtDrawings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtRemarks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSendOrder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtReportOrder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtPrintWorkOrder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ClsMAAddressBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ClsMAAddressBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents cbtNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbgridComponentTechnicalDesription As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsMAComponentBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmbgridLocation As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ClsMALocationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents chkCancelOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCompleteOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbchkRequisitionOrders As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cbtReportsHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtJobHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstComponentsTree As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    ''' <summary>
    ''' The DXErrorProvider shows an error icon beside an editor that has an error text set, so
    ''' entry validation can flag fields without a message box.
    ''' </summary>
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents chkApproveOrder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtApprovedBySignature As DevExpress.XtraEditors.TextEdit
    Friend WithEvents panMonit As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtpMonitDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtMonitBySignature As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkMonitOrder As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Public and unchecked here, so any string can be assigned by the code that opens the dialog;
    ''' no set of allowed values is enforced in this declaration.
    ''' </summary>
    Public flagOpenMode As String

    ''' <summary>
    ''' Dim at class level makes this field Private to the form.
    ''' </summary>
    Dim Vessel As clsVessel
    ''' <summary>
    ''' Public, so callers can set this header object before the dialog is shown or read it
    ''' afterwards.
    ''' </summary>
    Public WorkOrderHeaderEdited As clsWOWorkOrderHeader        'Oggetti che seguono la Maschera
    ''' <summary>
    ''' Private to the form, unlike the header object above.
    ''' </summary>
    Dim WorkOrderItemEdited As clsWOWorkOrderItem               'Oggetti che seguono la Maschera

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched; components stays Nothing if no container was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base XtraForm releases its window handle and child controls here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
