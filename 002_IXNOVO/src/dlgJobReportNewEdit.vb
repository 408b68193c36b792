' Designer-generated half of a DevExpress dialog form that declares its layout panels, a document
' viewer, print, export and zoom buttons and a save-file dialog, plus fields for a vessel, a
' component, a job, a work order, two log report items, a report and an advanced report data list.
' Dispose is the only method here; it frees the designer's component container before the base
' form disposes itself.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.Skins
Imports DevExpress.DataAccess.Excel
Imports DevExpress.XtraPrinting
Imports DevExpress.Charts.Native
Imports DevExpress.Data.Utils
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.CodeParser

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call with disposing True, and
            ' is skipped when no designer component created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents gboxAdvancedReportEdit As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabpanAdvancedReportInternal As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel4 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents docviewAdvancedReportEdit As DevExpress.XtraPrinting.Preview.DocumentViewer
    Friend WithEvents cbtPrintAdvancedReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TablePanel4 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TablePanel5 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel7 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel6 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel5 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cbtExportAdvancedReport As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A SaveFileDialog only returns the chosen path and writes no file itself.
    ''' </summary>
    Friend WithEvents dlgExportAdvancedReport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SeparatorControl2 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents cbtZoomReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtZoomOut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtZoomIn As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' This is a public free-form String, so a caller can set it before the form is shown.
    ''' </summary>
    Public flagOpenMode As String

    Private Vessel As clsVessel

    Private JobReportedComponent As clsMAComponent
    Private JobReported As clsMAJob
    Private WorkOrderReported As clsWOWorkOrderHeader
    ''' <summary>
    ''' This field is public while its same-typed companion below is private.
    ''' </summary>
    Public JobReportNewEdit As clsMALogReportItem
    Private JobReportNewEditGhost As clsMALogReportItem

    Private ReportMaster As XtraReport

    Private AdvancedReportDataList As clsMAAdvancedReportsDataList

End Class
