' Builds the vessel reminder form in one of two ways: a plain open that applies default filters
' and then saved registry settings, or a preset open that ticks overdue, today and planned jobs
' and the electrician user, keeps the caller's job numbers, and pre-ticks the Automation or
' Megatest type. Both constructors fill the combo lists before setting filters and show a wait
' form while reports and jobs load. After loading, they set up the buttons. On closing, the form
' saves its size, refuses to close while it owns other forms, optionally saves settings, and
' closes its REMIND frame entry.
Imports DevExpress.XtraSplashScreen

Partial Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    Public flagCanClose As Boolean = False

    Public flagLoadingData As Boolean = True
    Public SplittersPostionsInitial As New modCls.clsFrameInternalSettings
    Public SplittersPostionsFinal As New modCls.clsFrameInternalSettings

    Public flagOpenFrom As String = "Voyager"

    Public SelectedJobItemStamp As String = ""
    Public SelectedJobComponentNumber As String = ""
    Public SelectedTaskItemStamp As String = ""
    Public SelectedDocumentItemStamp As String = ""
    Public SelectedReportItemStamp As String = ""

    Private ReportType As String = ""
    Private PlannedType As String = ""

    Private JobsNumbersArrayList As New ArrayList
    Private tempWaitFormManager As New SplashScreenManager

    Public Sub New(relVessel As clsVessel)
        ' This call is required by the designer.
        InitializeComponent()
        flagCanClose = True
        ' Add any initialization after the InitializeComponent() call.
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - reminder"

        ReportType = ""

        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        procRefreshCmbPositions()
        procRefreshCmbJobTypes()
        procRefreshCmbDevices()

        ' Setting -1 first makes the following assignment a real index change, so the change event
        ' fires even if the group already sat at the target index.
        rbtgroupFilter.SelectedIndex = -1
        rbtgroupFilter.SelectedIndex = 0
        rbtgroupUsers.SelectedIndex = -1
        rbtgroupUsers.SelectedIndex = 0
        rbtgroupJobs.SelectedIndex = -1
        rbtgroupJobs.SelectedIndex = 1
        rbtgroupDevices.SelectedIndex = -1
        rbtgroupDevices.SelectedIndex = 0

        ' Runs after the default selections so saved values override them, and before the data
        ' load so the first query uses them.
        procRegistryLoad()

        GetDataReports()
        ' Passes False here, where the preset constructor passes True.
        GetDataJobsTasksDocuments(False)

        SplashScreenManager.CloseForm()

        procSetUpButtons()

    End Sub

    Public Sub New(relVessel As clsVessel, relDevicesList As ArrayList, relJobsNumbersArrayList As ArrayList, nReportType As String)

        ' This call is required by the designer.
        InitializeComponent()
        flagCanClose = True
        ' Add any initialization after the InitializeComponent() call.
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - reminder"

        ReportType = nReportType

        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        procRefreshCmbPositions()
        procRefreshCmbJobTypes()
        procRefreshCmbDevices()

        GetDataReports()

        chkOverdueJobs.Checked = True
        chkTodayJobs.Checked = True
        chkPlannedJobs.Checked = True

        rbtgroupFilter.SelectedIndex = 3
        spinValueAhead.Value = 1
        rbtgroupUsers.SelectedIndex = -1
        rbtgroupUsers.SelectedIndex = 1
        For i As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
            ' Matches the user entry by either of its two display texts, so the preset works with
            ' both language variants of the list.
            If cmbchkUsers.Properties.Items.Item(i).ToString = "1 Elektryk" Or cmbchkUsers.Properties.Items.Item(i).ToString = "1st Electrician" Then
                cmbchkUsers.Properties.Items.Item(i).CheckState = CheckState.Checked
            End If
        Next
        rbtgroupJobs.SelectedIndex = -1
        rbtgroupJobs.SelectedIndex = 1
        ' Stores the caller's list reference rather than a copy.
        JobsNumbersArrayList = relJobsNumbersArrayList

        rbtgroupDevices.SelectedIndex = -1
        rbtgroupDevices.SelectedIndex = 0

        Select Case ReportType
            Case ("Automation")
                cmbchkJobTypes.Properties.Items.Item("Automation").CheckState = CheckState.Checked
                rbtgroupDevices.SelectedIndex = 1
                For i As Integer = 0 To relDevicesList.Count - 1
                    ' A device name missing from cmbchkDevices raises an exception that is
                    ' swallowed, so the loop carries on with the remaining devices.
                    Try
                        cmbchkDevices.Properties.Items.Item(relDevicesList(i).ToString).CheckState = CheckState.Checked
                    Catch ex As Exception
                    End Try
                Next
            Case ("Megatest")
                cmbchkJobTypes.Properties.Items.Item("Megatest").CheckState = CheckState.Checked
        End Select

        ' Loads jobs only after every preset above is applied, so the first query reflects them.
        GetDataJobsTasksDocuments(True)

        SplashScreenManager.CloseForm()

        procSetUpButtons()

    End Sub

    Private Sub frmReminder_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmReminder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If chkSaveAsDefault.Checked Then
            procRegistrySave()
        End If
        ' The frame entry key is "REMIND" plus the vessel's ItemStamp, which identifies this
        ' vessel's reminder window.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "REMIND" & Vessel.ItemStamp, 1, "View")

    End Sub

    Private Sub frmReminder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The size is saved on every close attempt, even one cancelled just below.
        SaveFormSize(Me, SplittersPostionsFinal)
        ' Closing is blocked while any owned form is still open.
        If OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub
End Class
