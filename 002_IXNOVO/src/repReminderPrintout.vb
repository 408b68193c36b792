''' <summary>
''' Builds a printable reminder report for one vessel. The constructor copies the chosen filter
''' options into the header labels and attaches subreports for jobs, log reports, tasks and
''' documents. The job list is spread over up to eight job subreport slots, with one more slot used
''' for each further 500 jobs. All the work happens in the constructor, so the report is fully set
''' up once it is created.
''' </summary>
Public Class repReminderPrintout

    Dim Vessel As clsVessel
    Dim JobsList As clsMAJobList
    Dim ReportsList As clsMALogReportItemList
    Dim TasksList As clsTAHeaderList
    Dim DocumentsList As clsDocumentList


    Sub New(ByVal nJobsList As clsMAJobList, ByVal nReportsList As clsMALogReportItemList, ByVal nTasksList As clsTAHeaderList, ByVal nDocumentsList As clsDocumentList,
            ByVal IsOverdue As Boolean, ByVal IsToday As Boolean, ByVal IsPlanned As Boolean, ByVal IsCriticalEquipment As Boolean, ByVal ValueAhead As Integer, ByVal DateAhead As Date,
            ByVal User As String, ByVal JobsListString As String, ByVal DevicesListString As String, ByVal IsCheckList As Boolean, ByVal nVessel As clsVessel, Optional ByVal nReportType As String = "")
        InitializeComponent()

        ' Vessel must not be Nothing, because its name is read straight away for the header.
        Vessel = nVessel

        JobsList = nJobsList
        ReportsList = nReportsList
        TasksList = nTasksList
        DocumentsList = nDocumentsList

        headlblVesselName.Text = Vessel.VesselName
        ' The footer signature comes from the application's logged-in user, not from the User
        ' argument, which only describes the filter.
        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        rheadchkOverdue.Checked = IsOverdue
        rheadchkToday.Checked = IsToday
        rheadchkPlannedAhead.Checked = IsPlanned

        ' The planned-to date is shown only when planned-ahead jobs were requested, and a dash is
        ' shown otherwise.
        If IsPlanned Then
            rheadlblPlannedTo.Text = DateAhead.ToShortDateString
        Else
            rheadlblPlannedTo.Text = "-"
        End If

        rheadchkCriticalEquipment.Checked = IsCriticalEquipment

        ' An empty filter string means no restriction, so the header reads "All users". Job types
        ' and devices follow the same rule.
        If User <> "" Then
            rheadlblUsers.Text = User
        Else
            rheadlblUsers.Text = "All users"
        End If

        If JobsListString <> "" Then
            rheadlblJobTypes.Text = JobsListString
        Else
            rheadlblJobTypes.Text = "All job types"
        End If

        If DevicesListString <> "" Then
            rheadlblDevices.Text = DevicesListString
        Else
            rheadlblDevices.Text = "All devices"
        End If

        ' Up to 500 jobs go to slot 1 with index 0, and exactly 500 still uses index 0. Above 500,
        ' slots 1 and 2 get indexes 1 and 2, and each further 500 adds the next slot and index, up
        ' to 8. For example, 1200 jobs passes the 500 and 1000 checks, so slots 1 to 3 get indexes
        ' 1, 2 and 3. Slots that are not reached are left unassigned here.
        If JobsList.Count <= 500 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 0, IsCheckList, nReportType)
            subSubreportJobs1.ReportSource = xSubreport
        End If
        If JobsList.Count > 500 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 1, IsCheckList, nReportType)
            subSubreportJobs1.ReportSource = xSubreport
            Dim xSubreport2 As New repReminderPrintoutJobSub(JobsList, 2, IsCheckList, nReportType)
            subSubreportJobs2.ReportSource = xSubreport2
        End If
        If JobsList.Count > 1000 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 3, IsCheckList, nReportType)
            subSubreportJobs3.ReportSource = xSubreport
        End If
        If JobsList.Count > 1500 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 4, IsCheckList, nReportType)
            subSubreportJobs4.ReportSource = xSubreport
        End If
        If JobsList.Count > 2000 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 5, IsCheckList, nReportType)
            subSubreportJobs5.ReportSource = xSubreport
        End If
        If JobsList.Count > 2500 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 6, IsCheckList, nReportType)
            subSubreportJobs6.ReportSource = xSubreport
        End If
        If JobsList.Count > 3000 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 7, IsCheckList, nReportType)
            subSubreportJobs7.ReportSource = xSubreport
        End If
        If JobsList.Count > 3500 Then
            Dim xSubreport As New repReminderPrintoutJobSub(JobsList, 8, IsCheckList, nReportType)
            subSubreportJobs8.ReportSource = xSubreport
        End If

        ' The reports, tasks and documents lists each feed a single subreport, whatever their
        ' size.
        Dim xSubreportReports As New repReminderPrintoutReportSub(ReportsList)
        subSubreportReports.ReportSource = xSubreportReports

        Dim xSubreportTasks As New repReminderPrintoutTaskSub(TasksList)
        subSubreportTasks.ReportSource = xSubreportTasks

        Dim xSubreportDocuments As New repReminderPrintoutDocumentSub(DocumentsList)
        subSubreportDocuments.ReportSource = xSubreportDocuments


    End Sub

End Class
