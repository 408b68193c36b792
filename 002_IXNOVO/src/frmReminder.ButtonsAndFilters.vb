' Event handlers of the reminder form tie its filter controls, toolbar and context-menu buttons,
' print buttons, splitter and help header button to procedures defined elsewhere in frmReminder.
' Each pair of view/edit buttons calls the same proc routine, so both entry points behave the
' same. The two print handlers read the current filter controls, work out a look-ahead date and
' pass it with the shared JobsList, ReportsList, TasksList and DocumentsList to a
' repReminderPrintout shown in a ribbon preview. The flagLoadingData guard keeps handlers from
' saving splitter positions or reloading reports while data is being loaded.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraTab.ViewInfo


Partial Public Class frmReminder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Index 0 means no job-type filter: every item is unchecked and the checklist disabled. Index
    ''' 1 only re-enables it and keeps whatever checks remain.
    ''' </summary>
    Private Sub rbtgroupJobs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupJobs.SelectedIndexChanged
        With Me
            Select Case .rbtgroupJobs.SelectedIndex
                Case 0
                    For i As Integer = 0 To .cmbchkJobTypes.Properties.Items.Count - 1
                        .cmbchkJobTypes.Properties.Items(i).CheckState = CheckState.Unchecked
                    Next
                    ' Refreshing makes the editor's value and Text match the cleared checks, so
                    ' the print handlers later read an empty job-type filter.
                    .cmbchkJobTypes.RefreshEditValue()
                    .cmbchkJobTypes.Enabled = False
                Case 1
                    .cmbchkJobTypes.Enabled = True
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Any toggle of the critical-equipment box forces the job group to index 0. If the index
    ''' actually changes, that fires rbtgroupJobs_SelectedIndexChanged, which clears and disables
    ''' the job-type checklist.
    ''' </summary>
    Private Sub chkCriticalEquipment_CheckedChanged(sender As Object, e As EventArgs) Handles chkCriticalEquipment.CheckedChanged
        Me.rbtgroupJobs.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same rule as for job types: index 0 clears and disables the device checklist, index 1
    ''' enables it without restoring any checks.
    ''' </summary>
    Private Sub rbtgroupDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupDevices.SelectedIndexChanged
        With Me
            Select Case .rbtgroupDevices.SelectedIndex
                Case 0
                    For i As Integer = 0 To .cmbchkDevices.Properties.Items.Count - 1
                        .cmbchkDevices.Properties.Items(i).CheckState = CheckState.Unchecked
                    Next
                    .cmbchkDevices.RefreshEditValue()
                    .cmbchkDevices.Enabled = False
                Case 1
                    .cmbchkDevices.Enabled = True
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Every button below has a twin (menu item and toolbar button) that calls the same proc
    ''' routine, so a change to the behaviour belongs in the proc routine, not here.
    ''' </summary>
    Private Sub ViewJob_Click(sender As Object, e As EventArgs) Handles ViewJob.Click
        procViewJob()
    End Sub

    Private Sub cbtViewJob_Click(sender As Object, e As EventArgs) Handles cbtViewJob.Click
        procViewJob()
    End Sub

    Private Sub EditJob_Click(sender As Object, e As EventArgs) Handles EditJob.Click
        procEditJob()
    End Sub

    Private Sub cbtEditJob_Click(sender As Object, e As EventArgs) Handles cbtEditJob.Click
        procEditJob()
    End Sub

    Private Sub cbtEditTask_Click(sender As Object, e As EventArgs) Handles cbtEditTask.Click
        procEditTask()
    End Sub

    Private Sub EditTask_Click(sender As Object, e As EventArgs) Handles EditTask.Click
        procEditTask()
    End Sub

    Private Sub cbtViewTask_Click(sender As Object, e As EventArgs) Handles cbtViewTask.Click
        procViewTask()
    End Sub

    Private Sub ViewTask_Click(sender As Object, e As EventArgs) Handles ViewTask.Click
        procViewTask()
    End Sub

    Private Sub cbtEditDocument_Click(sender As Object, e As EventArgs) Handles cbtEditDocument.Click
        procEditDocument()
    End Sub

    Private Sub EditDocument_Click(sender As Object, e As EventArgs) Handles EditDocument.Click
        procEditDocument()
    End Sub

    Private Sub cbtViewDocument_Click(sender As Object, e As EventArgs) Handles cbtViewDocument.Click
        procViewDocument()
    End Sub

    Private Sub ViewDocument_Click(sender As Object, e As EventArgs) Handles ViewDocument.Click
        procViewDocument()
    End Sub

    Private Sub ViewJobReport_Click(sender As Object, e As EventArgs) Handles ViewJobReport.Click
        procViewReport()
    End Sub

    Private Sub cbtViewReport_Click(sender As Object, e As EventArgs) Handles cbtViewReport.Click
        procViewReport()
    End Sub

    Private Sub EditJobReport_Click(sender As Object, e As EventArgs) Handles EditJobReport.Click
        procEditReport()
    End Sub

    Private Sub cbtEditReport_Click(sender As Object, e As EventArgs) Handles cbtEditReport.Click
        procEditReport()
    End Sub

    ''' <summary>
    ''' Builds the plain reminder printout: the checklist flag passed to the report is False and the
    ''' report type argument is an empty string.
    ''' </summary>
    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click
        Dim UserName As String = ""
        Dim TypeName As String = ""
        Dim DeviceName As String = ""
        Dim DateAhead As Date = Date.Today

        ' The Text of each checked combo is passed as the user, job-type and device filter; after
        ' a group is set to index 0 these hold the cleared value.
        UserName = cmbchkUsers.Text
        TypeName = cmbchkJobTypes.Text
        DeviceName = cmbchkDevices.Text

        ' The look-ahead date only moves when planned jobs are shown; otherwise, or for any filter
        ' index outside 0 to 4, it stays today's date.
        If Me.chkPlannedJobs.Checked = True Then
            If Me.rbtgroupFilter.SelectedIndex = 0 Then
                ' Units are approximated in whole days: weeks are 7, months 30 and years 365 days.
                ' For example, a spin value of 3 with index 2 gives today plus 90 days.
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value))
            End If
            If Me.rbtgroupFilter.SelectedIndex = 1 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value) * 7)
            End If
            If Me.rbtgroupFilter.SelectedIndex = 2 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value) * 30)
            End If
            If Me.rbtgroupFilter.SelectedIndex = 3 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value) * 365)
            End If
            If Me.rbtgroupFilter.SelectedIndex = 4 Then
                ' Index 4 takes the date picker's date with the time part dropped. That picker is
                ' only enabled while index 4 is selected.
                DateAhead = Me.dtpDateAhead.DateTime.Date
            End If
        End If

        ' The raw spin value is passed as well as the computed date, so the report gets both the
        ' count and the resulting limit.
        Dim report As repReminderPrintout = New repReminderPrintout(JobsList, ReportsList, TasksList, DocumentsList, Me.chkOverdueJobs.Checked,
                                                                    Me.chkTodayJobs.Checked, Me.chkPlannedJobs.Checked, Me.chkCriticalEquipment.Checked, CInt(Me.spinValueAhead.Value),
                                                                    DateAhead, UserName, TypeName, DeviceName, False, Vessel, "")
        ' The report is shown in a ribbon preview window, where printing or exporting is left to
        ' the user.
        Dim tool As New ReportPrintTool(report, False)
        tool.ShowRibbonPreview()

    End Sub

    ''' <summary>
    ''' Builds the checklist variant with the same filters and date logic as cbtPrint_Click. The
    ''' only differences are the True checklist flag and passing ReportType instead of an empty
    ''' string.
    ''' </summary>
    Private Sub cbtPrintCheckList_Click(sender As Object, e As EventArgs) Handles cbtPrintCheckList.Click
        Dim UserName As String = ""
        Dim TypeName As String = ""
        Dim DeviceName As String = ""
        Dim DateAhead As Date = Date.Today

        UserName = cmbchkUsers.Text
        TypeName = cmbchkJobTypes.Text
        DeviceName = cmbchkDevices.Text

        If Me.chkPlannedJobs.Checked = True Then
            If Me.rbtgroupFilter.SelectedIndex = 0 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value))
            End If
            If Me.rbtgroupFilter.SelectedIndex = 1 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value) * 7)
            End If
            If Me.rbtgroupFilter.SelectedIndex = 2 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value) * 30)
            End If
            If Me.rbtgroupFilter.SelectedIndex = 3 Then
                DateAhead = Date.Today.AddDays(CDbl(Me.spinValueAhead.Value) * 365)
            End If
            If Me.rbtgroupFilter.SelectedIndex = 4 Then
                DateAhead = Me.dtpDateAhead.DateTime.Date
            End If
        End If

        Dim report As repReminderPrintout = New repReminderPrintout(JobsList, ReportsList, TasksList, DocumentsList, Me.chkOverdueJobs.Checked,
                                                                    Me.chkTodayJobs.Checked, Me.chkPlannedJobs.Checked, Me.chkCriticalEquipment.Checked, CInt(Me.spinValueAhead.Value),
                                                                    DateAhead, UserName, TypeName, DeviceName, True, Vessel, ReportType)

        Dim tool As New ReportPrintTool(report, False)
        tool.ShowRibbonPreview()
    End Sub

    ''' <summary>
    ''' Only user-driven splitter moves are stored. Positions set while flagLoadingData is true do
    ''' not overwrite the saved Position1.
    ''' </summary>
    Private Sub splitTables_SplitterPositionChanged(sender As Object, e As EventArgs) Handles splitTables.SplitterPositionChanged
        If Not flagLoadingData Then
            Me.SplittersPostionsFinal.Position1 = Me.splitTables.SplitterPosition
        End If
    End Sub

    ''' <summary>
    ''' Keeps the date picker usable only for the "custom date" choice (index 4), which is the only
    ''' case the print handlers read it.
    ''' </summary>
    Private Sub rbtgroupFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupFilter.SelectedIndexChanged
        If Me.rbtgroupFilter.SelectedIndex = 4 Then
            Me.dtpDateAhead.Enabled = True
        Else
            Me.dtpDateAhead.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the first custom header button (index 0) is handled; it opens the Reminder help page.
    ''' </summary>
    Private Sub tabJobsTasksDocuments_CustomHeaderButtonClick(sender As Object, e As CustomHeaderButtonEventArgs) Handles tabJobsTasksDocuments.CustomHeaderButtonClick
        If e.Button.Index = 0 Then
            ' The help viewer mode opens an internal frmHelp window, while the web browser mode
            ' hands the page to the system via Process.Start.
            Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

                Case "Help viewer"
                    ' ManageFrame decides whether another help window may be opened; when it
                    ' returns False, only an info message is shown.
                    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                        Dim FormHelp As New frmHelp
                        FormHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                        FormHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' Even when the on-line location is configured, the form falls
                                ' back to the local server if the internet connection test fails.
                                If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                    FormHelp.HelpFilesLocation = "On-line"
                                Else
                                    FormHelp.HelpFilesLocation = "Local server"
                                End If
                                ' Only English and Polish choose a help file; any other language
                                ' leaves HelpFile as this code found it before Show.
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        FormHelp.HelpFile = "9020_Reminder.html"
                                    Case "Polish"
                                        FormHelp.HelpFile = "9020_ReminderPOL.html"
                                End Select
                            Case "Local server"
                                FormHelp.HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        FormHelp.HelpFile = "9020_Reminder.html"
                                    Case "Polish"
                                        FormHelp.HelpFile = "9020_ReminderPOL.html"
                                End Select
                        End Select
                        FormHelp.Show()
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If
                ' In browser mode there is no connection test or fallback: the on-line or local
                ' path is opened directly. A location or language other than those listed opens
                ' nothing.
                Case "Web browser"
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9020_Reminder.html")
                                Case "Polish"
                                    Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9020_ReminderPOL.html")
                            End Select
                        Case "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9020_Reminder.html")
                                Case "Polish"
                                    Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9020_ReminderPOL.html")
                            End Select
                    End Select
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Switching the combo reloads the report list: the "My" option calls GetDataReports and the
    ''' "All" option calls GetDataReportsAll. Changes made during loading and any other text are
    ''' ignored.
    ''' </summary>
    Private Sub cmbReportsToConfirm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReportsToConfirm.SelectedIndexChanged
        If Not flagLoadingData Then
            Select Case Me.cmbReportsToConfirm.Text
                Case "My reports to confirm"
                    GetDataReports()

                Case "All reports to confirm"
                    GetDataReportsAll()
            End Select
        End If
    End Sub
End Class
