' Lets the user shift a maintenance job's next due point by an offset, kept in
' flagReschedulingValue as days for calendar jobs or as run hours for jobs whose PeriodType is
' "H". The constructor stores the job and sets flagLoadingData; Load scales fonts, reads the
' current AdvanceDiffer through procGetData, sets editor ranges in procSetUpView and only then
' clears the flag so the change handlers begin tracking edits. The period radio group, the offset
' spin and the date picker (or the two hour spins) keep each other and flagReschedulingValue in
' step, all measured from the job's due date or due hours minus the current AdvanceDiffer. OK
' passes the value to JobEdited.RescheduleJob, while a close with flagCanClose still False writes
' the initial AdvanceDiffer back and recomputes the job's due values; both paths refresh the
' owning dlgJobNewEdit.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' Must be shown with a dlgJobNewEdit as Owner, because the OK handler and the closing handler both
''' cast Owner to that type and call RefreshDataExcludeReschedule on it.
''' </summary>
Public Class dlgJobReschedule
    ''' <summary>
    ''' True from the constructor until the end of Load; every change handler tests it, so values
    ''' the designer and procSetUpView put into the editors neither overwrite flagReschedulingValue
    ''' nor touch JobEdited before it is assigned.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' While False, closing the form undoes the reschedule; the OK handler sets it True before
    ''' calling Close so the closing handler takes the confirmation branch instead.
    ''' </summary>
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' AdvanceDiffer as read at load, written back to the job when the dialog closes without OK.
    ''' </summary>
    Private flagReschedulingValueInitial As Integer = 0
    ''' <summary>
    ''' Starts as "H" or "D" from procGetData; the radio handler then sets "D", "W", "M" or "Y" to
    ''' match the chosen unit.
    ''' </summary>
    Private flagReschedulingPeriodType As String = ""
    ''' <summary>
    ''' Working offset handed to RescheduleJob: whole days for calendar jobs, run hours for "H"
    ''' jobs. For example, choosing weeks and spinning to 2 gives 2 * 7 = 14.
    ''' </summary>
    Private flagReschedulingValue As Integer = 0
    ''' <summary>
    ''' Number of days per unit of spinReschedulingValueDate: 1, 7, 30 or 365 depending on the radio
    ''' choice, so spin value times factor is always a day count.
    ''' </summary>
    Private flagPeriodFactor As Integer = 1

    Private Vessel As clsVessel
    ''' <summary>
    ''' Job being rescheduled; its DueDate, DueRunHours, Period, PeriodType and AdvanceDiffer define
    ''' every range and base value used below.
    ''' </summary>
    Private JobEdited As clsMAJob

    ''' <summary>
    ''' The loading flag is raised before InitializeComponent because the designer may raise editor
    ''' change events while JobEdited is still Nothing.
    ''' </summary>
    Public Sub New(ByRef relJobEdited As clsMAJob, ByRef relVessel As clsVessel)

        ' Wywołanie konstruktora projektanta
        flagLoadingData = True
        Call InitializeComponent()

        ' An empty message clears any error indicator on the date picker, so the dialog opens with
        ' no error shown.
        provErrEntry.SetError(dtpRescheduledDate, "")

        flagCanClose = False

        Vessel = relVessel

        JobEdited = relJobEdited
    End Sub

    Private Sub dlgJobReschedule_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Save form size
        SaveFormSize(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Two ways out: without OK the job is returned to its starting offset and its due values
    ''' recomputed, and with OK the update splash is shown modally. In both cases the close is
    ''' allowed.
    ''' </summary>
    Private Sub dlgJobReschedule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            ' Restores the offset read at load; SetDueDatesHours(False) then recomputes the due
            ' date and hours from it before the owner reloads its view.
            JobEdited.AdvanceDiffer = flagReschedulingValueInitial
            JobEdited.SetDueDatesHours(False)
            TryCast(Me.Owner, dlgJobNewEdit).RefreshDataExcludeReschedule()
            ' Setting the flag here means a second closing event takes the splash branch and does
            ' not restore the offset again.
            flagCanClose = True
            e.Cancel = False
        Else
            ' Reached after cbtOK_Click, which has already rescheduled the job and refreshed the
            ' owner.
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the job's values must be read before procSetUpView can size the editors,
    ''' and flagLoadingData is cleared only after that, so the setup assignments do not count as
    ''' user edits.
    ''' </summary>
    Private Sub dlgJobReschedule_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set font size
        Dim g As Graphics = Me.CreateGraphics()
        ' At the standard 96 DPI the designer fonts are kept and only the border is fixed.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' On any other DPI each font is scaled by 100 / DpiX; at 120 DPI a 10 pt font becomes
            ' 10 * 100 / 120, about 8.3 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cbtReset.Font = New Font(Me.cbtReset.Font.FontFamily, Me.cbtReset.Font.Size * 100 / g.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / g.DpiX)
            Me.radgroupPeriod.Font = New Font(Me.radgroupPeriod.Font.FontFamily, Me.radgroupPeriod.Font.Size * 100 / g.DpiX)
            Me.spinReschedulingValueDate.Font = New Font(Me.spinReschedulingValueDate.Font.FontFamily, Me.spinReschedulingValueDate.Font.Size * 100 / g.DpiX)
            Me.dtpRescheduledDate.Font = New Font(Me.dtpRescheduledDate.Font.FontFamily, Me.dtpRescheduledDate.Font.Size * 100 / g.DpiX)
            Me.spinReschedulingValueHours.Font = New Font(Me.spinReschedulingValueHours.Font.FontFamily, Me.spinReschedulingValueHours.Font.Size * 100 / g.DpiX)
            Me.spinDueHoursRescheduled.Font = New Font(Me.spinDueHoursRescheduled.Font.FontFamily, Me.spinDueHoursRescheduled.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was only needed to read DpiX.
        g.Dispose()

        ' Get form size
        Call GetFormSize(Me, True)

        ' Get data
        Call procGetData()

        ' Set up view
        Call procSetUpView()

        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Copies the job's period kind and current offset into the form fields; the initial copy is
    ''' kept separately for the cancel path.
    ''' </summary>
    Private Sub procGetData()
        ' Only "H" jobs use the run-hours editors; every other period letter is edited as a day
        ' offset.
        Select Case JobEdited.PeriodType
            Case "H"
                flagReschedulingPeriodType = JobEdited.PeriodType
            Case Else
                flagReschedulingPeriodType = "D"
        End Select
        flagReschedulingValue = JobEdited.AdvanceDiffer
        flagReschedulingValueInitial = JobEdited.AdvanceDiffer
        ' Spin units start as days, matching radio index 0 chosen in procSetUpView.
        flagPeriodFactor = 1
    End Sub

    ''' <summary>
    ''' Enables the editor group for the job's kind, sets spin and date-picker ranges to one job
    ''' period either way, enables only radio units that fit inside that period, and loads the
    ''' current offset into the editors.
    ''' </summary>
    Private Sub procSetUpView()
        Select Case flagReschedulingPeriodType
            Case "H"
                Me.gboxRunHoursDependent.Enabled = True
                Me.gboxDateDependent.Enabled = False
                ' The hours offset may move the due point by at most one full period either way;
                ' for Period 500 the spin accepts -500 to +500.
                Me.spinReschedulingValueHours.Properties.MinValue = -JobEdited.Period
                Me.spinReschedulingValueHours.Properties.MaxValue = +JobEdited.Period
                Me.spinReschedulingValueHours.Value = flagReschedulingValue
                ' Shows the job's current due run hours; editing either hour spin afterwards keeps
                ' this and the offset spin consistent.
                Me.spinDueHoursRescheduled.Value = JobEdited.DueRunHours
            Case Else
                Me.gboxRunHoursDependent.Enabled = False
                Me.gboxDateDependent.Enabled = True
                ' Set while flagLoadingData is True, so the radio handler does nothing and the
                ' ranges below apply to the first view.
                Me.radgroupPeriod.SelectedIndex = 0

                ' Spin limits are one period converted to days (1, 7, 30 or 365 per unit). The
                ' date picker may range one period either side of the base date, which is DueDate
                ' minus the current AdvanceDiffer. For PeriodType "M" with Period 3 the spin runs
                ' -90 to +90 days and the picker spans the base date plus or minus 90 days.
                Select Case JobEdited.PeriodType
                    Case "D"
                        Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 1
                        Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 1
                        Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 1)
                        Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 1)

                    Case "W"
                        Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 7
                        Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 7
                        Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 7)
                        Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 7)

                    Case "M"
                        Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 30
                        Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 30
                        Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 30)
                        Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 30)

                    Case "Y"
                        Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 365
                        Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 365
                        Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 365)
                        Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 365)
                End Select

                ' A coarser radio unit is enabled only when at least one whole unit fits inside
                ' the job period. For "D" with Period 45, weeks (index 1) and months (index 2) are
                ' enabled and years (index 3) is disabled.
                Select Case JobEdited.PeriodType
                    Case "D"
                        If JobEdited.Period < 365 Then
                            Me.radgroupPeriod.Properties.Items(3).Enabled = False
                        Else
                            Me.radgroupPeriod.Properties.Items(3).Enabled = True
                        End If
                        If JobEdited.Period < 30 Then
                            Me.radgroupPeriod.Properties.Items(2).Enabled = False
                        Else
                            Me.radgroupPeriod.Properties.Items(2).Enabled = True
                        End If
                        If JobEdited.Period < 7 Then
                            Me.radgroupPeriod.Properties.Items(1).Enabled = False
                        Else
                            Me.radgroupPeriod.Properties.Items(1).Enabled = True
                        End If

                    ' For week-based periods 53 weeks count as a year and 4 weeks as a month; the
                    ' weeks item keeps its designer state.
                    Case "W"
                        If JobEdited.Period < 53 Then
                            Me.radgroupPeriod.Properties.Items(3).Enabled = False
                        Else
                            Me.radgroupPeriod.Properties.Items(3).Enabled = True
                        End If
                        If JobEdited.Period < 4 Then
                            Me.radgroupPeriod.Properties.Items(2).Enabled = False
                        Else
                            Me.radgroupPeriod.Properties.Items(2).Enabled = True
                        End If

                    ' Month-based periods enable years only from 12 months; the other items are
                    ' left as designed.
                    Case "M"
                        If JobEdited.Period < 12 Then
                            Me.radgroupPeriod.Properties.Items(3).Enabled = False
                        Else
                            Me.radgroupPeriod.Properties.Items(3).Enabled = True
                        End If

                    ' A year-based period always allows the years unit.
                    Case "Y"
                        Me.radgroupPeriod.Properties.Items(3).Enabled = True
                End Select
                ' The current offset is in days and index 0 has factor 1, so it is loaded into the
                ' spin unchanged.
                Me.spinReschedulingValueDate.Value = flagReschedulingValue
                Me.dtpRescheduledDate.DateTime = JobEdited.DueDate
                ' In the unit modes the date is derived from the spin; only radio index 4 makes
                ' the picker editable.
                Me.dtpRescheduledDate.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Zeroing the offset editor fires its change handler, which sets flagReschedulingValue to 0
    ''' and puts the due date or due hours back at the base value with the current offset removed.
    ''' </summary>
    Private Sub cbtReset_Click(sender As Object, e As EventArgs) Handles cbtReset.Click
        Select Case JobEdited.PeriodType
            Case "H"
                Me.spinReschedulingValueHours.Value = 0
            Case Else
                ' Switching to days first means the zero below is interpreted with factor 1.
                Me.radgroupPeriod.SelectedIndex = 0
                Me.spinReschedulingValueDate.Value = 0
        End Select
    End Sub

    ''' <summary>
    ''' Opens this dialog's help page either in the program's own help window or in the system
    ''' browser, according to the main form's viewer, location and language settings.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim HelpHtmlFrm As frmHelp

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' Open windows only if not yet opened
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    HelpHtmlFrm = New frmHelp
                    HelpHtmlFrm.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    HelpHtmlFrm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' check on-line conextion
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                HelpHtmlFrm.HelpFilesLocation = "Local server"
                            Else
                                HelpHtmlFrm.HelpFilesLocation = "On-line"
                            End If
                            ' A language other than English or Polish leaves HelpFile unassigned
                            ' before the window is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpHtmlFrm.HelpFile = "9050_JobRescheduling.html"
                                Case "Polish"
                                    HelpHtmlFrm.HelpFile = "9050_JobReschedulingPOL.html"
                            End Select

                        Case "Local server"
                            HelpHtmlFrm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpHtmlFrm.HelpFile = "9050_JobRescheduling.html"
                                Case "Polish"
                                    HelpHtmlFrm.HelpFile = "9050_JobReschedulingPOL.html"
                            End Select
                    End Select
                    HelpHtmlFrm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode the page path is built from the same settings and handed to the
            ' shell; no connection test is done here.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line" ' open on-line
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/" + "9050_JobRescheduling.html")
                            Case "Polish"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/" + "9050_JobReschedulingPOL.html")
                        End Select

                    Case "Local server" ' open local
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9050_JobRescheduling.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9050_JobReschedulingPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Closes with flagCanClose still False, so the closing handler restores the starting offset.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the working offset to the job and refreshes the owner before setting flagCanClose,
    ''' so the close that follows shows the splash instead of undoing the change.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Call JobEdited.RescheduleJob(flagReschedulingValue)
        TryCast(Me.Owner, dlgJobNewEdit).RefreshDataExcludeReschedule()
        flagCanClose = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each index sets the spin unit and factor, rescales the spin limits to one job period in the
    ''' new unit, keeps the picker limits at one period in days around the base date, and recomputes
    ''' the offset from the spin's current value. Indices 0 to 3 drive the date from the spin; index
    ''' 4 switches to typing the date directly.
    ''' </summary>
    Private Sub radgroupPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupPeriod.SelectedIndexChanged
        Select Case radgroupPeriod.SelectedIndex
            Case 0
                If flagLoadingData = False Then
                    flagReschedulingPeriodType = "D"
                    flagPeriodFactor = 1
                    Me.dtpRescheduledDate.Enabled = False
                    Select Case JobEdited.PeriodType
                        Case "D"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 1
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 1
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 1)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 1)
                        Case "W"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 7
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 7
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 7)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 7)
                        Case "M"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 30
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 30
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 30)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 30)
                        Case "Y"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 365
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 365
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 365)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 365)
                    End Select

                    ' The offset is always stored in days. With spin value 2 in weeks mode this
                    ' gives 2 * 7 = 14, and the picker shows the base date plus 14 days.
                    flagReschedulingValue = flagPeriodFactor * Me.spinReschedulingValueDate.Value
                    Me.dtpRescheduledDate.DateTime = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(flagReschedulingValue)
                    Me.spinReschedulingValueDate.Enabled = True
                End If

            Case 1
                If flagLoadingData = False Then
                    flagReschedulingPeriodType = "W"
                    flagPeriodFactor = 7
                    Me.dtpRescheduledDate.Enabled = False

                    Select Case JobEdited.PeriodType
                        Case "D"
                            ' Day-based periods give only whole weeks; for Period 20 the spin runs
                            ' -2 to +2, because Truncate(20 / 7) is 2.
                            Me.spinReschedulingValueDate.Properties.MinValue = -CInt(Math.Truncate(JobEdited.Period / 7))
                            Me.spinReschedulingValueDate.Properties.MaxValue = +CInt(Math.Truncate(JobEdited.Period / 7))
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 1)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 1)

                        Case "W"
                            ' For week periods the spin limit equals Period itself, since the spin
                            ' now counts weeks.
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 1
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 1
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 7)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 7)

                        Case "M"
                            ' For month periods each month is counted as 4 weeks, so Period 3
                            ' gives a limit of 12 weeks.
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 4
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 4
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 30)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 30)

                        Case "Y"
                            ' For year periods each year is counted as 53 weeks.
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 53
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 53
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 365)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 365)
                    End Select

                    flagReschedulingValue = flagPeriodFactor * Me.spinReschedulingValueDate.Value
                    Me.dtpRescheduledDate.DateTime = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(flagReschedulingValue)
                    Me.spinReschedulingValueDate.Enabled = True
                End If

            Case 2
                If flagLoadingData = False Then
                    flagReschedulingPeriodType = "M"
                    flagPeriodFactor = 30
                    Me.dtpRescheduledDate.Enabled = False

                    Select Case JobEdited.PeriodType
                        Case "D"
                            ' Day periods shorter than 30 give a limit of 0, though procSetUpView
                            ' has already disabled this item for them.
                            Me.spinReschedulingValueDate.Properties.MinValue = -CInt(Math.Truncate(JobEdited.Period / 30))
                            Me.spinReschedulingValueDate.Properties.MaxValue = +CInt(Math.Truncate(JobEdited.Period / 30))
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 1)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 1)
                        Case "W"
                            ' Week periods are converted at 4 weeks per month, truncated; Period
                            ' 10 gives a limit of 2 months.
                            Me.spinReschedulingValueDate.Properties.MinValue = -CInt(Math.Truncate(JobEdited.Period / 4))
                            Me.spinReschedulingValueDate.Properties.MaxValue = +CInt(Math.Truncate(JobEdited.Period / 4))
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 7)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 7)
                        Case "M"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 1
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 1
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 30)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 30)
                        Case "Y"
                            ' For year periods each year is counted as 12 months.
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 12
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 12
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 365)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 365)
                    End Select

                    flagReschedulingValue = flagPeriodFactor * Me.spinReschedulingValueDate.Value
                    Me.dtpRescheduledDate.DateTime = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(flagReschedulingValue)
                    Me.spinReschedulingValueDate.Enabled = True
                End If

            Case 3
                If flagLoadingData = False Then
                    flagReschedulingPeriodType = "Y"
                    flagPeriodFactor = 365
                    Me.dtpRescheduledDate.Enabled = False

                    Select Case JobEdited.PeriodType
                        Case "D"
                            ' Whole years only: Truncate(Period / 365) for days, / 53 for weeks
                            ' and / 12 for months.
                            Me.spinReschedulingValueDate.Properties.MinValue = -CInt(Math.Truncate(JobEdited.Period / 365))
                            Me.spinReschedulingValueDate.Properties.MaxValue = +CInt(Math.Truncate(JobEdited.Period / 365))
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 1)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 1)
                        Case "W"
                            Me.spinReschedulingValueDate.Properties.MinValue = -CInt(Math.Truncate(JobEdited.Period / 53))
                            Me.spinReschedulingValueDate.Properties.MaxValue = +CInt(Math.Truncate(JobEdited.Period / 53))
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 7)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 7)
                        Case "M"
                            Me.spinReschedulingValueDate.Properties.MinValue = -CInt(Math.Truncate(JobEdited.Period / 12))
                            Me.spinReschedulingValueDate.Properties.MaxValue = +CInt(Math.Truncate(JobEdited.Period / 12))
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 30)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 30)
                        Case "Y"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 1
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 1
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 365)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 365)
                    End Select

                    flagReschedulingValue = flagPeriodFactor * Me.spinReschedulingValueDate.Value
                    Me.dtpRescheduledDate.DateTime = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(flagReschedulingValue)
                    Me.spinReschedulingValueDate.Enabled = True
                End If

            ' Direct date entry: the factor is 1 and the picker becomes the input, so
            ' flagReschedulingValue is then kept by the date picker handlers.
            Case 4
                If flagLoadingData = False Then
                    flagReschedulingPeriodType = "D"
                    flagPeriodFactor = 1
                    Me.dtpRescheduledDate.Enabled = True
                    Select Case JobEdited.PeriodType
                        Case "D"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 1
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 1
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 1)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 1)
                        Case "W"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 7
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 7
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 7)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 7)
                        Case "M"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 30
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 30
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 30)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 30)
                        Case "Y"
                            Me.spinReschedulingValueDate.Properties.MinValue = -JobEdited.Period * 365
                            Me.spinReschedulingValueDate.Properties.MaxValue = JobEdited.Period * 365
                            Me.dtpRescheduledDate.Properties.MinValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(-JobEdited.Period * 365)
                            Me.dtpRescheduledDate.Properties.MaxValue = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(+JobEdited.Period * 365)
                    End Select
                    ' Recomputes the offset once from the spin as it stands when switching modes,
                    ' so the picker starts on a date matching the last unit choice.
                    flagReschedulingValue = flagPeriodFactor * Me.spinReschedulingValueDate.Value
                    Me.dtpRescheduledDate.DateTime = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(flagReschedulingValue)
                    ' The spin is locked so only the picker can change the offset in this mode.
                    Me.spinReschedulingValueDate.Enabled = False
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Converts the spin value to days with the current factor and moves the picker to base date
    ''' plus that many days; the picker's own change handlers then recompute the same day count.
    ''' </summary>
    Private Sub spinReschedulingValueDate_EditValueChanged(sender As Object, e As EventArgs) Handles spinReschedulingValueDate.EditValueChanged
        If flagLoadingData = False Then
            flagReschedulingValue = flagPeriodFactor * Me.spinReschedulingValueDate.Value
            Me.dtpRescheduledDate.DateTime = JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer).AddDays(flagReschedulingValue)
        End If
    End Sub

    ''' <summary>
    ''' Counts whole days from the base date to the picked date, so picking 5 days before the base
    ''' date stores -5.
    ''' </summary>
    Private Sub dtpRescheduledDate_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpRescheduledDate.DateTimeChanged
        If flagLoadingData = False Then
            flagReschedulingValue = DateDiff(DateInterval.Day, JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer), Me.dtpRescheduledDate.DateTime.Date)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the day-count calculation for edit-value changes, so the offset follows the picker
    ''' whichever event it raises.
    ''' </summary>
    Private Sub dtpRescheduledDate_EditValueChanged(sender As Object, e As EventArgs) Handles dtpRescheduledDate.EditValueChanged
        If flagLoadingData = False Then
            flagReschedulingValue = DateDiff(DateInterval.Day, JobEdited.DueDate.AddDays(-JobEdited.AdvanceDiffer), Me.dtpRescheduledDate.DateTime.Date)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the due-hours spin at base hours plus offset; with DueRunHours 1000, AdvanceDiffer 50
    ''' and offset 100, due hours become 1000 - 50 + 100 = 1050.
    ''' </summary>
    Private Sub spinReschedulingValueHours_EditValueChanged(sender As Object, e As EventArgs) Handles spinReschedulingValueHours.EditValueChanged
        If flagLoadingData = False Then
            flagReschedulingValue = Me.spinReschedulingValueHours.Value
            Me.spinDueHoursRescheduled.Value = JobEdited.DueRunHours - JobEdited.AdvanceDiffer + flagReschedulingValue
        End If
    End Sub

    ''' <summary>
    ''' Inverse of the hours offset handler: typing 1050 due hours with DueRunHours 1000 and
    ''' AdvanceDiffer 50 gives offset 1050 - 1000 + 50 = 100, which is written back to the offset
    ''' spin.
    ''' </summary>
    Private Sub spinDueHoursRescheduled_EditValueChanged(sender As Object, e As EventArgs) Handles spinDueHoursRescheduled.EditValueChanged
        If flagLoadingData = False Then
            flagReschedulingValue = Me.spinDueHoursRescheduled.Value - JobEdited.DueRunHours + JobEdited.AdvanceDiffer
            Me.spinReschedulingValueHours.Value = flagReschedulingValue
        End If
    End Sub

End Class
