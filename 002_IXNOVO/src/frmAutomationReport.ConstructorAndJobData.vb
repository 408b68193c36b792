' Builds the automation report window for one vessel. The constructor binds a job list to the
' banded grid, fills the device filter and then sets the button states. GetDataJobs must run
' before procRefreshCmbDevices, because the device list is built from the job numbers in JobsList.
' It must also run before procSetUpButtons, which reads the SelectedJobItemStamp it captures. The
' focused job is shared outward through the ZALVINIA frame registry and through an open components
' manager of the same vessel, and closing is refused while this form still owns other forms.
Imports System.Windows.Forms.ListViewItem
Imports System.Drawing.Image
Imports System.Drawing.Brush
Imports System.Drawing.Graphics
Imports System.Drawing.SolidBrush
Imports Microsoft.VisualBasic.ApplicationServices
Imports DevExpress.XtraSplashScreen
Imports Newtonsoft.Json
Imports DevExpress.Utils
Imports DevExpress.Utils.Serializing
Imports DevExpress.XtraBars

Partial Public Class frmAutomationReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents cbtReportsForSelectedJob As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtPrintTestMetods As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtReportsForFilteredJobs As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtLastReportForFilteredJobs As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtShowInReminder As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtPrintChecklist As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cbtLastReportNotPassed As DevExpress.XtraEditors.SimpleButton

    Public flagCanClose As Boolean = False
    Public flagLoadingData As Boolean = True
    Public SelectedJobItemStamp As String = ""
    Public SelectedComponentItemStamp As String = ""
    Public SelectedJobComponentNumber As String = ""
    Private JobTypes As New ArrayList
    Private Devices As New ArrayList
    Private tempWaitFormManager As DevExpress.XtraSplashScreen.SplashScreenManager = New SplashScreenManager
    Sub New(ByVal relVessel As clsVessel)
        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - automation report"

        ' Only one component title column stays visible, matching the database language; any other
        ' language value leaves both columns shown.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Me.BandedGridViewJobs.Columns.ColumnByName("colComponentTitleEng").Visible = False
            Case "English"
                Me.BandedGridViewJobs.Columns.ColumnByName("colComponentTitle").Visible = False
        End Select

        ' The wait form stays up across both data loads and is closed before the buttons are set
        ' up.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' JobTypes is handed to the job list constructor in GetDataJobs, so it has to be filled
        ' before that call.
        JobTypes.Add("Automation")

        Call GetDataJobs()
        Call procRefreshCmbDevices()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        ' Runs last so that SelectedJobItemStamp already reflects the row focused after loading.
        Call procSetUpButtons()
    End Sub

    Private Sub procRefreshCmbDevices()
        Dim DevicesList As clsMADeviceList
        Dim j_nrs As New ArrayList

        ' Relies on JobsList being loaded already; the collected job numbers decide which devices
        ' the device list holds.
        For i = 0 To JobsList.Count - 1
            j_nrs.Add(JobsList.Item(i).JobNumber)
        Next

        DevicesList = New clsMADeviceList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, j_nrs)

        Me.cmbchkDevices.Properties.Items.Clear()
        ' Value 0 is reserved for "Other devices", so each device gets value i + 1; for example
        ' the third device (i = 2) gets value 3. Every item starts checked.
        Me.cmbchkDevices.Properties.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(0, "Other devices", CheckState.Checked))
        For i = 0 To DevicesList.Count - 1
            Me.cmbchkDevices.Properties.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(i + 1, DevicesList.Item(i).DeviceTitle, CheckState.Checked))
        Next

    End Sub

    Sub GetDataJobs()
        Dim cmpnts_to_include As New ArrayList
        Dim devices_to_include As New ArrayList

        ' Both include lists are passed empty, alongside the JobTypes and Devices fields.
        JobsList = New clsMAJobList(True, True, True, False, "Years", 10, Today, devices_to_include, JobTypes, cmpnts_to_include, Devices, "", "", Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()
        ' When the grid has no focused row the handle is invalid, so both stamps keep their
        ' previous values, which are empty on first load.
        If Me.BandedGridViewJobs.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            Try
                SelectedJobItemStamp = BandedGridViewJobs.GetFocusedRowCellValue("ItemStamp").ToString
                SelectedJobComponentNumber = BandedGridViewJobs.GetFocusedRowCellValue("ComponentNumber").ToString
                ' Any failure here, such as a null cell or a missing frame key, is swallowed;
                ' assignments made earlier in the Try keep their values.
                frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
            Catch ex As Exception

            End Try
            ' The components manager is found by its window title, so only one opened for a vessel
            ' with the same name is told to select the component; Me.Focus then takes focus back.
            Dim n_open_forms = Application.OpenForms.Count - 1
            For i As Integer = 0 To n_open_forms
                If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                    CType(Application.OpenForms(i), frmComponentsManager).RemoteSelectComponent(SelectedJobComponentNumber)
                    Me.Focus()
                End If
            Next
        End If
    End Sub
    Private Sub procSetUpButtons()

        'Enable/disable buttons for editing and viewing jobs
        If SelectedJobItemStamp = "" Then
            cbtViewJob.Enabled = False
            cbtEditJob.Enabled = False
            popmnuJobs.Items("EditJob").Enabled = False
            popmnuJobs.Items("ViewJob").Enabled = False
        Else
            cbtViewJob.Enabled = True
            cbtEditJob.Enabled = True
            popmnuJobs.Items("EditJob").Enabled = True
            popmnuJobs.Items("ViewJob").Enabled = True

        End If

        ' The access check can only turn the button off, since it runs just when the stamp check
        ' enabled it.
        If cbtEditJob.Enabled = True Then cbtEditJob.Enabled = GetAccessGranted("AutomationReport", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        If popmnuJobs.Items("EditJob").Enabled = True Then popmnuJobs.Items("EditJob").Enabled = GetAccessGranted("AutomationReport", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

    Private Sub frmAutomationReport_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmAutomationReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Uses the same "AUTOMA" plus vessel ItemStamp key that GetDataJobs writes the selected
        ' job into.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "AUTOMA" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmAutomationReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The size is saved even when the close is cancelled below.
        SaveFormSize(Me, Nothing)

        ' Closing is blocked while any form owned by this window is still open.
        If Me.OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If


    End Sub

End Class
