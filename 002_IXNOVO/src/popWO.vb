' Declares the designer half of the popWO form: DevExpress combo boxes, text edits, labels and a
' panel, plus fields holding an open-mode string, a clsVessel, and a clsWOWorkOrderHeader and
' clsWOWorkOrderItem. Dispose frees the designer's component container, then hands off to the base
' Form.
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports DevExpress.XtraPrinting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class popWO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit dispose with a container present; a
            ' finalizer call or a Nothing container skips straight to the base call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Friend WithEvents cmbContractorType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbTechnicalManager As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtlblIssuedBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbGeneralDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCompanyDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbWorkOrderGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtWorkOrderTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtlblWorkOrderNumber As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Unlike the other combo boxes, this CheckedComboBoxEdit lets several items be checked at
    ''' once.
    ''' </summary>
    Friend WithEvents cmbWorkOrderSource As DevExpress.XtraEditors.CheckedComboBoxEdit

    ''' <summary>
    ''' Public, so code outside the form can set it; nothing here checks its value.
    ''' </summary>
    Public flagOpenMode As String
    Private X, Y As Integer
    Private Vessel As clsVessel
    Public WorkOrderHeaderEdited As clsWOWorkOrderHeader
    Private WorkOrderItemEdited As clsWOWorkOrderItem

End Class
