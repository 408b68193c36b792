''' <summary>
''' Builds a host report that fills header and footer labels for a vessel's advanced report and
''' embeds a repARChild subreport whose layout comes from a file path or a stream. Four constructors
''' share the same steps. The two that take a job report load the advanced report from its stamp and
''' sign with the job's log user name. The two that take a ready advanced report sign with the
''' current user's signature. The child layout is loaded only when its file exists or its stream is
''' non-empty, and the child's form version is then shown in the footer.
''' </summary>
Public Class repAR

    ''' <summary>
    ''' Starts True and is set False only by the parameterless constructor; the other constructors
    ''' leave it True.
    ''' </summary>
    Dim flagLoadingData As Boolean = True
    ''' <summary>
    ''' Handed to each repARChild; the stream constructor that takes a job report also compares it
    ''' with "New".
    ''' </summary>
    Public OpenMode As String

    Dim User As clsUser
    Dim Vessel As clsVessel
    Dim JobReport As clsMALogReportItem
    Dim AdvancedReport As clsMAAdvancedReport

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        flagLoadingData = False
    End Sub

    Sub New(rOpenMode As String,
        rAdvancedReportItemStamp As String,
        rJobReport As clsMALogReportItem,
        rReportChildPathFile As String,
        rUser As clsUser,
        rVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        OpenMode = rOpenMode

        JobReport = rJobReport
        User = rUser
        Vessel = rVessel
        ' Uses Vessel's connection string, so Vessel must be assigned before this line.
        AdvancedReport = New clsMAAdvancedReport(rAdvancedReportItemStamp, Vessel.DatabaseConnectionString)

        headlblVesselName.Text = Vessel.VesselName

        headlblAdvancedReportTitle.Text = AdvancedReport.AdvancedReportTitle
        headlblAdvancedReportDescription.Text = AdvancedReport.AdvancedReportDescription

        ' Joins number and title with " - ", so number "12" and title "Pump" give "12 - Pump".
        headlblComponent.Text = JobReport.ComponentNumber + " - " + JobReport.ComponentTitle
        headlblJob.Text = JobReport.JobNumber + " - " + JobReport.JobTitle

        ''-> 029
        fotlblLayoutName.Text = AdvancedReport.AdvancedReportFile
        ''<- 029

        fotlblSignedByName.Text = JobReport.LogUserName

        ' If the file is missing, the subreport gets no source and the form-version label keeps
        ' its designed text.
        Dim ChildFile As New IO.FileInfo(rReportChildPathFile)
        If ChildFile.Exists Then
            Dim ReportChild As New repARChild(OpenMode, JobReport)
            ReportChild.LoadLayout(rReportChildPathFile)
            subrepAR.ReportSource = ReportChild
            Try
                ' If reading the child's FormVersion text throws for any reason, the footer falls
                ' back to "Form ver. 0.0".
                fotlblFormVersion.Text = "Form ver. " + ReportChild.FormVersion.Text
            Catch ex As Exception
                fotlblFormVersion.Text = "Form ver. 0.0"
            End Try
        End If
    End Sub

    Sub New(rOpenMode As String,
        rAdvancedReportItemStamp As String,
        rJobReport As clsMALogReportItem,
        rReportChildStream As IO.Stream,
        rUser As clsUser,
        rVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        OpenMode = rOpenMode

        JobReport = rJobReport
        User = rUser
        Vessel = rVessel
        AdvancedReport = New clsMAAdvancedReport(rAdvancedReportItemStamp, Vessel.DatabaseConnectionString)

        headlblVesselName.Text = Vessel.VesselName

        headlblAdvancedReportTitle.Text = AdvancedReport.AdvancedReportTitle
        headlblAdvancedReportDescription.Text = AdvancedReport.AdvancedReportDescription

        headlblComponent.Text = JobReport.ComponentNumber + " - " + JobReport.ComponentTitle
        headlblJob.Text = JobReport.JobNumber + " - " + JobReport.JobTitle

        ''-> 029
        fotlblLayoutName.Text = AdvancedReport.AdvancedReportFile
        ''<- 029

        fotlblSignedByName.Text = JobReport.LogUserName

        ' A zero-length stream skips the child entirely, just like a missing file in the path
        ' constructor.
        If Not rReportChildStream.Length = 0 Then
            Dim ReportChild As New repARChild(OpenMode, JobReport)
            ReportChild.LoadLayout(rReportChildStream)
            ' Only this constructor, and only in "New" mode, preloads the last report data, and it
            ' does so after the layout is loaded.
            If OpenMode = "New" Then ReportChild.LoadLastReportData()
            subrepAR.ReportSource = ReportChild

            Try
                fotlblFormVersion.Text = "Form ver. " + ReportChild.FormVersion.Text
            Catch ex As Exception
                fotlblFormVersion.Text = "Form ver. 0.0"
            End Try
        End If
    End Sub

    Sub New(rOpenMode As String,
        rReportChildPathFile As String,
        rAdvancedReport As clsMAAdvancedReport,
        rUser As clsUser,
        rVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        OpenMode = rOpenMode
        ' The caller supplies the advanced report object, so no database lookup by stamp happens
        ' here.
        AdvancedReport = rAdvancedReport

        User = rUser
        Vessel = rVessel

        headlblVesselName.Text = Vessel.VesselName

        headlblAdvancedReportTitle.Text = AdvancedReport.AdvancedReportTitle
        headlblAdvancedReportDescription.Text = AdvancedReport.AdvancedReportDescription

        ''-> 029
        fotlblLayoutName.Text = AdvancedReport.AdvancedReportFile
        ''<- 029

        fotlblSignedByName.Text = User.UserSignature

        Dim ChildFile As New IO.FileInfo(rReportChildPathFile)
        If ChildFile.Exists Then
            ' JobReport is never assigned in this constructor, so the child receives Nothing as
            ' its job report.
            Dim ReportChild As New repARChild(OpenMode, JobReport)
            ReportChild.LoadLayout(rReportChildPathFile)
            subrepAR.ReportSource = ReportChild
            Try
                fotlblFormVersion.Text = "Form ver. " + ReportChild.FormVersion.Text
            Catch ex As Exception
                fotlblFormVersion.Text = "Form ver. 0.0"
            End Try
        End If
    End Sub

    Sub New(rOpenMode As String,
        rReportChildStream As IO.Stream,
        rAdvancedReport As clsMAAdvancedReport,
        rUser As clsUser,
        rVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        OpenMode = rOpenMode
        AdvancedReport = rAdvancedReport

        User = rUser
        Vessel = rVessel

        headlblVesselName.Text = Vessel.VesselName

        headlblAdvancedReportTitle.Text = AdvancedReport.AdvancedReportTitle
        headlblAdvancedReportDescription.Text = AdvancedReport.AdvancedReportDescription

        ''-> 029
        fotlblLayoutName.Text = AdvancedReport.AdvancedReportFile
        ''<- 029

        fotlblSignedByName.Text = User.UserSignature

        ' Same as the other stream constructor, but no last report data is loaded, whatever
        ' OpenMode is.
        If Not rReportChildStream.Length = 0 Then
            Dim ReportChild As New repARChild(OpenMode, JobReport)
            ReportChild.LoadLayout(rReportChildStream)
            subrepAR.ReportSource = ReportChild
            Try
                fotlblFormVersion.Text = "Form ver. " + ReportChild.FormVersion.Text
            Catch ex As Exception
                fotlblFormVersion.Text = "Form ver. 0.0"
            End Try
        End If
    End Sub

End Class
