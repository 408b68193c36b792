' Declares the control fields and disposal logic of a DevExpress XtraForm dialog, as a partial
' class marked DesignerGenerated. Each control sits in a Friend WithEvents field, so code in the
' same assembly can reach it, and any method with a Handles clause on that field is wired when the
' field is assigned. The fields cover DataGridView grids with their text and check-box column
' objects, DevExpress spin, combo, check, date, lookup and text editors, buttons, an
' OpenFileDialog, a BindingSource, and layout panels under tab pages. Dispose releases the
' components container before handing off to the base form.
Imports DevExpress.Utils.Svg
Imports DevExpress.Utils.VisualEffects
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A WinForms DataGridView among DevExpress editors; its cells are reached through Rows and
    ''' Columns, not through EditValue as with the DevExpress controls.
    ''' </summary>
    Friend WithEvents dbgOilsMatrix As DataGridView
    ''' <summary>
    ''' Holds components that need disposing with the form; it may be Nothing, which is why Dispose
    ''' tests it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Column fields are objects separate from the grid fields. A column belongs to whichever
    ''' grid's Columns collection it is added to, so the order of these declarations decides
    ''' nothing.
    ''' </summary>
    Friend WithEvents Stamp As DataGridViewTextBoxColumn
    Friend WithEvents OilName As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check-box columns hold Boolean cell values that the user toggles in place, unlike the text
    ''' columns next to them.
    ''' </summary>
    Friend WithEvents Refers As DataGridViewCheckBoxColumn
    Friend WithEvents OilDescription As DataGridViewTextBoxColumn
    Friend WithEvents dbgCargoesMatrix As DataGridView
    Friend WithEvents CargoStamp As DataGridViewTextBoxColumn
    Friend WithEvents CargoName As DataGridViewTextBoxColumn
    Friend WithEvents CargoUnit As DataGridViewTextBoxColumn
    Friend WithEvents CargoRefers As DataGridViewCheckBoxColumn
    Friend WithEvents CargoComments As DataGridViewTextBoxColumn
    ''' <summary>
    ''' As with every WithEvents field here, a Handles cbtOK.Click clause can bind a handler to this
    ''' button without AddHandler.
    ''' </summary>
    Friend WithEvents cbtOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gboxEnginesDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbAENumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMENumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gboxOils As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gboxCargoes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dbgFuelMatrix As DataGridView
    Friend WithEvents gboxMiscellaneous As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' SpinEdit exposes its number through Value as a Decimal, so code that stores it in another
    ''' numeric type must convert.
    ''' </summary>
    Friend WithEvents spinStandardTime As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinStandardDistance As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinTimeDeviation As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinDistanceDeviation As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinAEFOHConsumption As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinBFOHConsumption As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinSGPowerGeneration As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinAEPowerGeneration As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinRevolutions As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbtConvertTo40 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtSolve40Problems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtImportAutomationFromFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtImportSparePartsFromFile As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ShowDialog on this picker returns DialogResult.OK only when a file is chosen, and FileName
    ''' is meaningful only after that.
    ''' </summary>
    Friend WithEvents dlgLoadFileAutomation As OpenFileDialog
    Friend WithEvents cbtConvertTo52 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtResetJobs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbtResetJobsDueWindows As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' TablePanel and StackPanel set where the controls sit and how they resize; they carry no data
    ''' of their own.
    ''' </summary>
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents TabPane1 As DevExpress.XtraBars.Navigation.TabPane
    Friend WithEvents TabNavigationPage1 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents TabNavigationPage2 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents TabNavigationPage3 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents TabNavigationPage4 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents TabNavigationPage5 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents chkShaftGenerator As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIncinerator As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBoiler As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TablePanel1 As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsTimetableVessel As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsRevolutionsRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsFreeVolumeRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsSlipRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIsFuelIndexRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ItemStamp As DataGridViewTextBoxColumn
    Friend WithEvents FuelName As DataGridViewTextBoxColumn
    Friend WithEvents MERefers As DataGridViewCheckBoxColumn
    Friend WithEvents AERefers As DataGridViewCheckBoxColumn
    Friend WithEvents BoilerRefers As DataGridViewCheckBoxColumn
    Friend WithEvents IncineratorRefers As DataGridViewCheckBoxColumn
    Friend WithEvents OtherRefers As DataGridViewCheckBoxColumn
    Friend WithEvents CoalCoeficient As DataGridViewTextBoxColumn
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents cbtResetJobsReportsArchive As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabNavigationPage6 As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents gboxSummary As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkIsSummary As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents spinSummaryValue As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSummaryWeekDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpSummaryLastDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' LookUpEdit lists rows from a data source and keeps the chosen row's value in EditValue,
    ''' which is Nothing until a row is picked.
    ''' </summary>
    Friend WithEvents cmbgridSuperintendent As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtSuperintendentEMail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gboxSuperintendents As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Controls bound to a BindingSource follow its Current item and see edits made through it.
    ''' </summary>
    Friend WithEvents ClsMAAddressBindingSource As BindingSource
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbgridElectricSuperintendent As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtElectricSuperintendentEMail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkNoticeVesselSummary As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEncloseROSummary As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEncloseWOSummary As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEncloseJobsReportsSummary As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Plain WinForms controls, mixed in with the DevExpress ones, so their styling is not driven
    ''' by the DevExpress skin.
    ''' </summary>
    Friend WithEvents panHeader As TableLayoutPanel
    Friend WithEvents panCaptions As TableLayoutPanel
    Friend WithEvents lblSubheader As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents picHeader As PictureBox
    Friend WithEvents btnHelp As Button
    ''' <summary>
    ''' DateEdit keeps its date in EditValue, which is Nothing when the editor is cleared, so reads
    ''' must allow for that.
    ''' </summary>
    Friend WithEvents dtpSummaryNextDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Public, so a caller can set it before showing the dialog and read it after the dialog
    ''' closes. As a String field it is Nothing until assigned.
    ''' </summary>
    Public flagVesselItemStamp As String
    ''' <summary>
    ''' At class level Dim declares a Private field. This integer is therefore shared by every
    ''' method of the form rather than local to one, and it starts at 0.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Makes the debugger step over this method when Just My Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is still disposed even if disposing the container throws.
        Try
            ' disposing is True only on an explicit Dispose call. On the finalizer path managed
            ' objects such as the container must not be touched, so this step is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on lets XtraForm make the same explicit-versus-finalizer split for
            ' its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
