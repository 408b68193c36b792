' Declares the controls and working state of a DevExpress dialog for an operating report. Its
' group boxes hold a date range, from/to pairs of owner voyage, charterer voyage and DR numbers, a
' cargo-operation radio group, and checked lists of export and import ports. The constructor
' builds the controls through InitializeComponent, and the private fields start with default
' selections. Dispose releases the designer component container before the base form.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrintingLinks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgDROperatingReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields let handlers in this class attach with Handles clauses, and the
    ''' from/to combo pairs define each numeric range.
    ''' </summary>
    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents dlgSaveOpeRep As System.Windows.Forms.SaveFileDialog
    Friend WithEvents gboxDateTime As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxOwnerVoyageNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxChartererVoyageNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxCargoOperations As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDRNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDRPorts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtResetDateTime As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtShowReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbToDRNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromDRNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbToCVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromCVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbToOVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromOVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents TablePanel2 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents dtpFinalDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpInitialDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInitialDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkACOwnerVoyageNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkACChartererVoyageNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkACDRNumbers As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radgroupCargo As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lstchkExportPorts As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents lstchkImportPorts As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl

    ''' <summary>
    ''' This is the only public field, so other code can set it directly on the form instance.
    ''' </summary>
    Public flgVesselItemStamp As String
    ''' <summary>
    ''' All four dates take today's date at midnight when the form is constructed, not when it is
    ''' shown, so a form kept open past midnight keeps the older day.
    ''' </summary>
    Private datInitialDateTime As DateTime = DateTime.Today
    Private datFinalDateTime As DateTime = DateTime.Today
    Private datDateBegin As DateTime = DateTime.Today
    Private datDateEnd As DateTime = DateTime.Today
    ''' <summary>
    ''' The operation code starts as "L" before any choice is read from the radio group.
    ''' </summary>
    Private strOperation As String = "L"
    ''' <summary>
    ''' The six range bounds start as empty strings rather than Nothing, so string comparisons and
    ''' concatenation work before any combo is read.
    ''' </summary>
    Private strFromDRNumber As String = ""
    Private strToDRNumber As String = ""
    Private strFromOVNumber As String = ""
    Private strToOVNumber As String = ""
    Private strFromCVNumber As String = ""
    Private strToCVNumber As String = ""
    ''' <summary>
    ''' Each dialog instance creates its own vessel object over a fresh path collection, so no
    ''' vessel state is shared between dialogs.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    ''' <summary>
    ''' Both port lists start empty and are separate from the checked list controls that show the
    ''' ports.
    ''' </summary>
    Private colExportPortsCollection As New List(Of String)
    Private colImportPortsCollection As New List(Of String)
    ''' <summary>
    ''' This stays Nothing until code in this class assigns it.
    ''' </summary>
    Private OperatingReport As clsOperatingReport

    ''' <summary>
    ''' Each form gets its own splash screen manager for showing a wait form.
    ''' </summary>
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' InitializeComponent must run first so that every control field is set before any other code
    ''' uses it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is checked for Nothing because it may never have been created, and it is
            ' disposed only on an explicit Dispose call, not on a finalizer call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is still disposed if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
