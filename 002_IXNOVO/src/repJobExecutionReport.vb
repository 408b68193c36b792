''' <summary>
''' Builds a jobs execution report for one vessel. The constructor fills the header and footer
''' labels, keeps the job list, and attaches up to eight subreports. Each subreport is built from
''' the same list with a different index. A list of 500 or fewer jobs uses one subreport with index
''' 0. Larger lists use indices 1 and 2, then one more index for each further 500-job band, up to
''' index 8 above 3500.
''' </summary>
Public Class repJobExecutionReport

    Dim JobsList As clsMAJobList

    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As clsMAJobList, relUserName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        headlblVesselName.Text = relVessel.VesselName
        detlblHeader.Text = "JOBS EXECUTION report"
        fotlblCreatedBy.Text = relUserName

        JobsList = relJobsList

        ' An empty list hides the table, but the next block still attaches a subreport with index
        ' 0.
        If JobsList.Count = 0 Then
            tabJobs.Visible = False
        End If

        If JobsList.Count <= 500 Then
            'Build the subreport
            Dim repJobsSub As New repJobExecutionReportSub(JobsList, 0)
            subrepJobs1.ReportSource = repJobsSub

        End If

        ' Example: 1200 jobs passes this test and the one at 1000 but not the one at 1500, so
        ' indices 1, 2 and 3 fill subreports 1 to 3.
        If JobsList.Count > 500 Then
            'Build the subreports

            Dim repJobsSub As New repJobExecutionReportSub(JobsList, 1)
            subrepJobs1.ReportSource = repJobsSub

            Dim repJobsSub1 As New repJobExecutionReportSub(JobsList, 2)
            subrepJobs2.ReportSource = repJobsSub1

        End If

        If JobsList.Count > 1000 Then
            'Build the subreports

            Dim repJobsSub As New repJobExecutionReportSub(JobsList, 3)
            subrepJobs3.ReportSource = repJobsSub

        End If

        If JobsList.Count > 1500 Then
            'Build the subreports

            Dim repJobsSub1 As New repJobExecutionReportSub(JobsList, 4)
            subrepJobs4.ReportSource = repJobsSub1

        End If

        If JobsList.Count > 2000 Then
            'Build the subreports

            Dim repJobsSub2 As New repJobExecutionReportSub(JobsList, 5)
            subrepJobs5.ReportSource = repJobsSub2

        End If

        If JobsList.Count > 2500 Then
            'Build the subreports

            Dim repJobsSub3 As New repJobExecutionReportSub(JobsList, 6)
            subrepJobs6.ReportSource = repJobsSub3

        End If

        If JobsList.Count > 3000 Then
            'Build the subreports

            Dim repJobsSub3 As New repJobExecutionReportSub(JobsList, 7)
            subrepJobs7.ReportSource = repJobsSub3

        End If

        ' Index 8 is the highest assigned, so every count above 3500 ends with eight subreports.
        If JobsList.Count > 3500 Then
            'Build the subreports

            Dim repJobsSub3 As New repJobExecutionReportSub(JobsList, 8)
            subrepJobs8.ReportSource = repJobsSub3

        End If

    End Sub

End Class
