' Designer half of a partial XtraForm that releases its component container on disposal and holds
' an open-mode string plus references to a vessel, job layout, advanced report and trends list.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public flagOpenMode As String

    Private Vessel As clsVessel
    Private JobLayoutEdited As clsMAJobLayout
    Private AdvancedReportEdited As clsMAAdvancedReport
    Private TrendsEdited As clsMATrendsList
End Class
