' Holds the control fields and private state for a DevExpress dialog that collects a date range
' and from/to ranges of DR numbers, owner voyage numbers and charterer voyage numbers. It also
' declares OK, cancel, reset and last-month buttons, a progress bar and label for Excel
' generation, a save-file dialog and an error provider. The constructor builds the controls
' through InitializeComponent. The private fields keep the chosen bounds, a vessel object, two
' engineering report objects and a wait-form manager. Dispose releases the component container
' before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgDREngineeringReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, not during finalization.
            ' It can also be Nothing if the form created no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents panHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panCaptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSubheader As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents dlgSaveEngRep As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pbarGenerateExcel As System.Windows.Forms.ProgressBar
    Friend WithEvents gboxDateTime As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxDRNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxOwnerVoyageNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxChartererVoyageNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbtResetDateTime As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbToCVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromCVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbToOVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromOVNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbToDRNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbFromDRNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents cbtLastMonth As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents lblGenerateExcel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpFinalDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpInitialDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkACChartererVoyageNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkACOwnerVoyageNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkACDRNumbers As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents provErrEntry As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider

    ''' <summary>
    ''' This field is public and has no initializer, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public flgVesselItemStamp As String

    ''' <summary>
    ''' Date.Today has no time part, so both pairs of date fields start at midnight of the day the
    ''' form is created.
    ''' </summary>
    Private datInitialDateTime As Date = Date.Today()
    Private datFinalDateTime As Date = Date.Today()
    Private datDateBegin As Date = Date.Today()
    Private datDateEnd As Date = Date.Today()
    ''' <summary>
    ''' The number bounds start as empty strings rather than Nothing, so an unselected range still
    ''' holds a usable string value.
    ''' </summary>
    Private strFromDRNumber As String = ""
    Private strToDRNumber As String = ""
    Private strFromOVNumber As String = ""
    Private strToOVNumber As String = ""
    Private strFromCVNumber As String = ""
    Private strToCVNumber As String = ""
    ''' <summary>
    ''' Each dialog instance builds its own vessel object over a new, separate path collection.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)
    ''' <summary>
    ''' Neither report field is assigned here, so both stay Nothing until other code sets them.
    ''' </summary>
    Private EngineeringReport As clsEngineeringReport
    Private EngineeringReportNew As cls_EngineeringReport
    ''' <summary>
    ''' Each form instance creates its own splash-screen manager.
    ''' </summary>
    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
