' Declares the controls and report-object fields of a report dialog, a DevExpress form, and
' releases its component container when the form is disposed. The controls are declared
' WithEvents, so event handlers written with Handles clauses in any part of this partial class
' attach to whichever control instance each field currently holds. The three report fields start
' as Nothing, because nothing in this part of the class assigns them. Disposal frees the
' designer's component container first and then always passes control to the base form's Dispose.
Option Strict Off
Option Explicit On

Imports ZALVINIA.Utils
Imports ZALVINIA
Imports ZALVINIA.Documents.Spreadsheets
Imports ZALVINIA.Documents
Imports ZALVINIA.Documents.Smart

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraReports.UI


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Fields - XtraForm"
    '--------------------------------------------------------------------------------------------------------------------
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new control to it moves any Handles-bound
    ''' event handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxDateSelector As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtThisYear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLastYear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtResetDateTime As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxAdditionalSelector As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkEncloseWeatherFactor As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtmemHeader As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtmemRemarks As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents cmbVesselType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbEmission As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbtExportEventsList As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The SaveFileDialog is not a control on the form, so it is reached only through this field.
    ''' </summary>
    Friend WithEvents dlgSaveConfiguration As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkEncloseMonitoringData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbtPreviewLogExtract As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExportLogExtract As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtExportMRVLogTable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtLastMonth As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbCargoType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    ''' <summary>
    ''' The two DateEdit fields are the only date inputs declared here, so the chosen date range is
    ''' read through them.
    ''' </summary>
    Friend WithEvents dtpInitialDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFinalDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel

#End Region

#Region "Fields - Objects"
    '--------------------------------------------------------------------------------------------------------------------
    ' -- Declaration of variables --

    ' TIME VARIABLES
    ' ==============================================================================================

    ' PURPOSE OF MRV REPORT VARIABLES
    Private MRVReport As clsMRVReport

    ' PURPOSE OF THE MRV REPORT VARIABLES
    Private MRVEventsLogReport As clsLogMRVEventsReport
    ''' <summary>
    ''' The three report fields are Private and are not initialised here, so code that reads them
    ''' must check for Nothing or assign them first.
    ''' </summary>
    Private MRVBunkerLogReport As clsMRVBunkerEventList

#End Region

    ''' <summary>
    ''' This attribute makes the debugger step over this method and treat it as non-user code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only if it was created, which avoids a NullReferenceException when it was never
            ' set.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose releases the form's window handle and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
