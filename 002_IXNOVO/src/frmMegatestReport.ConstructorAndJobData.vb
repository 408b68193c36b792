' Shows one vessel's megatest jobs in a banded grid and tracks which job is focused. The
' constructor hides the title column for the other database language, loads the jobs behind a wait
' form, and then sets up the buttons. The buttons must come after the load, because
' procSetUpButtons reads the job stamp that GetDataJobs records. The frame key "MEGATE" plus the
' vessel stamp links GetDataJobs with the close handler.
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Partial Public Class frmMegatestReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents cbtLastReportNotPassed As DevExpress.XtraEditors.SimpleButton

    Public flagCanClose As Boolean = False
    Public flagLoadingData As Boolean = True
    ''' <summary>
    ''' An empty string means no job is selected, and procSetUpButtons then disables view and edit.
    ''' </summary>
    Public SelectedJobItemStamp As String = ""
    Public SelectedJobComponentNumber As String = ""
    ''' <summary>
    ''' Job-type filter for clsMAJobList; only the constructor adds "Megatest", so reloads reuse one
    ''' entry.
    ''' </summary>
    Private JobTypes As New ArrayList
    Private Devices As New ArrayList

    Private tempWaitFormManager As New SplashScreenManager

    Public Sub New(ByVal relVessel As clsVessel)

        ' Wywołanie wymagane przez projektanta.
        InitializeComponent()

        GetFormSize(Me, False)

        ' Dodaj wszelkie inicjowanie po wywołaniu procedury InitializeComponent().
        flagCanClose = True
        ' Vessel must be set before the title and GetDataJobs, which read its name, language and
        ' connection strings.
        Vessel = relVessel

        Me.Text = Vessel.VesselName & " - megatest report"

        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' Finally closes the wait form even if loading throws.
        Try

            'Obsługa wielu języków
            Select Case Vessel.VesselStatus.DBLanguage
                ' Shows one title column per language; any other language value leaves both
                ' visible.
                Case "Polish"
                    BandedGridViewJobs.Columns.ColumnByName("colComponentTitleEng").Visible = False
                Case "English"
                    BandedGridViewJobs.Columns.ColumnByName("colComponentTitle").Visible = False
            End Select

            JobTypes.Add("Megatest")
            GetDataJobs()
        Finally
            SplashScreenManager.CloseForm()
        End Try

        procSetUpButtons()

    End Sub

    Sub GetDataJobs()

        Dim Aliases As New ArrayList
        Dim Statuses As New ArrayList

        ' Each call builds a new list and replaces the grid's data source.
        JobsList = New clsMAJobList(True, True, True, False, "Years", 10, Date.Today, Statuses, JobTypes, Aliases, Devices, "", "", Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        Me.gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()

        ' Integer.MinValue is the grid's invalid row handle, so with no focused row the selected
        ' values stay as they were.
        If Me.BandedGridViewJobs.FocusedRowHandle <> Integer.MinValue Then
            ' Errors here are ignored, so loading still goes on to the components manager.
            Try
                SelectedJobItemStamp = JobsList(Me.BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
                SelectedJobComponentNumber = JobsList(Me.BandedGridViewJobs.GetFocusedDataSourceRowIndex).ComponentNumber
                frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = SelectedJobItemStamp

            Catch ex As Exception
            End Try
            'Sprawdzenie i zaznaczenie bieżącej podzespołu w managerze podzespołów
            For i As Integer = 0 To Application.OpenForms.Count - 1 Step 1
                ' Finds the manager by its window title, so both forms must format it the same
                ' way.
                If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                    CType(Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectComponent(SelectedJobComponentNumber)
                    ' Takes focus back after the remote selection.
                    Me.Focus()
                End If
            Next
        End If

    End Sub

    Private Sub procSetUpButtons()

        If SelectedJobItemStamp = "" Then
            cbtViewJob.Enabled = False
            cbtEditJob.Enabled = False
            popmnuJobs.Items.Item("EditJob").Enabled = False
            popmnuJobs.Items.Item("ViewJob").Enabled = False
        Else
            cbtViewJob.Enabled = True
            cbtEditJob.Enabled = True
            popmnuJobs.Items.Item("EditJob").Enabled = True
            popmnuJobs.Items.Item("ViewJob").Enabled = True
        End If

        ' Permission can only disable: with a stamp and no access, Edit ends disabled; with no
        ' stamp it stays disabled whatever the access.
        If cbtEditJob.Enabled = True Then
            cbtEditJob.Enabled = GetAccessGranted("MegatestReport", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

        If popmnuJobs.Items.Item("EditJob").Enabled = True Then
            popmnuJobs.Items.Item("EditJob").Enabled = GetAccessGranted("MegatestReport", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If

    End Sub

    Private Sub frmMegatestReport_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmMegatestReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "MEGATE" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmMegatestReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSize(Me, Nothing)
        ' Size is saved first, but closing is cancelled while this form owns other forms.
        If Me.OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub

End Class
