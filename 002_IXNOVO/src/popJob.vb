' Designer-side half of the popJob form: its Dispose override, the component container that
' override releases, the editor and label controls declared WithEvents, and a few form-level
' fields. The fields hold a vessel, two job objects of the same type, an open-mode string and new
' work order header and item objects, the last three public so code outside the form can set or
' read them.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class popJob
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base disposal run even if releasing the container throws.
        Try
            ' The container can stay Nothing when no container-owned components exist, and
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents cbtViewJobLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbConfirmedBy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbAdvancedReportTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkCriticalEquipment As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbIncharged As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDepartment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbJobType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSurveyNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbtChangeComponent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtlblComponent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtlblJobNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtJobTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMultireportMasterJob As DevExpress.XtraEditors.ComboBoxEdit

#Region "DECLARATIONS"

    ''' <summary>
    ''' Being Public, this can be assigned before the form is shown.
    ''' </summary>
    Public flagOpenMode As String

    Private X, Y As Integer

    Dim Vessel As clsVessel

    Dim JobEdited As clsMAJob

    Dim JobEditedGhost As clsMAJob

    Public WorkOrderHeaderNew As clsWOWorkOrderHeader

    Public WorkOrderItemNew As clsWOWorkOrderItem

#End Region

End Class
