' Builds the vessel automation test report, either as a test list or as a checklist, by giving up
' to four subreport slots a repAutomationReportSub over one shared job list. Each constructor sets
' the header and footer labels and obtains a clsMAJobList, either taken as given or built from an
' ArrayList with the vessel's connection strings. It then hands each subreport a block number; the
' thresholds and the indices 499, 999 and 1499 mark blocks of 500 jobs. Block 0 means the whole
' list fits one subreport. Before each block after the first, LastDevice is set to the device
' title of the previous block's final job and passed to the next subreport, so the order of these
' steps matters.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export.Pdf
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Public Class repAutomationReport
    ''' <summary>
    ''' Set by each constructor: False for the test-list overloads, True for the checklist
    ''' overloads.
    ''' </summary>
    Dim IsChecklist As Boolean = False
    ''' <summary>
    ''' Job list shared by every subreport; its Count decides how many subreport slots receive a
    ''' source.
    ''' </summary>
    Private JobsList As clsMAJobList
    ''' <summary>
    ''' Device title of the last job in the previous block; it starts as "-" because the first
    ''' subreport has no preceding block.
    ''' </summary>
    Dim LastDevice As String = "-"


    ''' <summary>
    ''' Test-list constructor for a ready clsMAJobList; InitializeComponent must run first so the
    ''' labels and subreport controls exist before they are assigned.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As clsMAJobList, relUserName As String)
        'Constructo for Automation
        ' This call is required by the designer.
        InitializeComponent()
        IsChecklist = False

        ' Add any initialization after the InitializeComponent() call.
        headlblVesselName.Text = relVessel.VesselName
        detlblHeader.Text = "AUTOMATION test list"
        fotlblCreatedBy.Text = relUserName
        JobsList = relJobsList
        ' Up to 500 jobs fit one subreport, so it gets block number 0 and the initial "-" as
        ' previous device; slots 2 to 4 keep no source.
        If JobsList.Count <= 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 0, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation1.ReportSource = theSub
        End If
        ' Above 500 jobs, slot 1 takes block 1 and slot 2 takes block 2; LastDevice is updated
        ' between the two constructions so that block 2 receives the title of job index 499, the
        ' last job of block 1.
        If JobsList.Count > 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 1, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation1.ReportSource = theSub
            LastDevice = JobsList.Item(499).DeviceTitle
            Dim theSub2 As New repAutomationReportSub(JobsList, 2, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation2.ReportSource = theSub2
            ' Prepares the previous device for block 3: job 999 closes block 2 when there are more
            ' than 1000 jobs, otherwise the last job is taken, which also keeps the index in
            ' range.
            If JobsList.Count <= 1000 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(999).DeviceTitle
            End If
        End If
        ' Example with 1200 jobs: blocks 1 and 2 are set above, LastDevice is job 999's title
        ' here, block 3 is created, and since 1200 is at most 1500 LastDevice becomes job 1199's
        ' title; slot 4 stays empty.
        If JobsList.Count > 1000 Then

            Dim theSub As New repAutomationReportSub(JobsList, 3, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation3.ReportSource = theSub
            If JobsList.Count <= 1500 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(1499).DeviceTitle
            End If
        End If
        ' Block 4 gets job 1499's title as previous device; afterwards LastDevice holds the final
        ' job's title.
        If JobsList.Count > 1500 Then
            Dim theSub4 As New repAutomationReportSub(JobsList, 4, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation4.ReportSource = theSub4
            LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
        End If


    End Sub

    ''' <summary>
    ''' Same flow as the first constructor, but the jobs arrive as an ArrayList.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As ArrayList, relUserName As String)
        'Constructo for Automation
        ' This call is required by the designer.
        InitializeComponent()
        IsChecklist = False

        ' Add any initialization after the InitializeComponent() call.
        headlblVesselName.Text = relVessel.VesselName
        detlblHeader.Text = "AUTOMATION test list"
        fotlblCreatedBy.Text = relUserName
        ' Wraps the raw list in a clsMAJobList with the vessel's database and vessels connection
        ' strings, so Count, Item and DeviceTitle are available to the block logic below.
        JobsList = New clsMAJobList(relJobsList, relVessel.DatabaseConnectionString, relVessel.VesselsConnectionString)
        ' Block assignment from here on matches the first constructor step for step.
        If JobsList.Count <= 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 0, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation1.ReportSource = theSub
        End If
        If JobsList.Count > 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 1, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation1.ReportSource = theSub
            LastDevice = JobsList.Item(499).DeviceTitle
            Dim theSub2 As New repAutomationReportSub(JobsList, 2, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation2.ReportSource = theSub2
            If JobsList.Count <= 1000 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(999).DeviceTitle
            End If
        End If
        If JobsList.Count > 1000 Then

            Dim theSub As New repAutomationReportSub(JobsList, 3, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation3.ReportSource = theSub
            If JobsList.Count <= 1500 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(1499).DeviceTitle
            End If
        End If
        If JobsList.Count > 1500 Then
            Dim theSub4 As New repAutomationReportSub(JobsList, 4, LastDevice, relVessel.VesselStatus.DBLanguage)
            subSubreportAutomation4.ReportSource = theSub4
            LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
        End If
    End Sub
    ''' <summary>
    ''' Checklist constructor for a ready clsMAJobList; the Boolean parameter only selects this
    ''' overload, and its value is not read.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As clsMAJobList, relUserName As String, relIsCheckList As Boolean)
        'Constructo for Checklist
        ' This call is required by the designer.
        InitializeComponent()
        IsChecklist = True

        ' Add any initialization after the InitializeComponent() call.
        headlblVesselName.Text = relVessel.VesselName
        ' Header text is the only label that differs from the test-list constructors.
        detlblHeader.Text = "AUTOMATION test checklist"
        fotlblCreatedBy.Text = relUserName
        JobsList = relJobsList

        If JobsList.Count <= 500 Then
            ' The extra True argument gives each subreport the checklist mode; the 500, 1000 and
            ' 1500 thresholds and the LastDevice hand-off are the same as for the test list.
            Dim theSub As New repAutomationReportSub(JobsList, 0, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation1.ReportSource = theSub
        End If
        If JobsList.Count > 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 1, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation1.ReportSource = theSub
            LastDevice = JobsList.Item(499).DeviceTitle
            Dim theSub2 As New repAutomationReportSub(JobsList, 2, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation2.ReportSource = theSub2
            If JobsList.Count <= 1000 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(999).DeviceTitle
            End If
        End If
        If JobsList.Count > 1000 Then
            Dim theSub As New repAutomationReportSub(JobsList, 3, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation3.ReportSource = theSub
            If JobsList.Count <= 1500 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(1499).DeviceTitle
            End If
        End If
        If JobsList.Count > 1500 Then
            Dim theSub4 As New repAutomationReportSub(JobsList, 4, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation4.ReportSource = theSub4
            LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
        End If
    End Sub

    ''' <summary>
    ''' Checklist constructor for an ArrayList input, combining the list wrapping of the second
    ''' constructor with the checklist settings of the third.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As ArrayList, relUserName As String, relIsCheckList As Boolean)
        'Constructo for Checklist
        ' This call is required by the designer.
        InitializeComponent()
        IsChecklist = True

        ' Add any initialization after the InitializeComponent() call.
        headlblVesselName.Text = relVessel.VesselName
        detlblHeader.Text = "AUTOMATION test checklist"
        fotlblCreatedBy.Text = relUserName
        ' Same conversion as in the test-list ArrayList overload, using the vessel's two
        ' connection strings.
        JobsList = New clsMAJobList(relJobsList, relVessel.DatabaseConnectionString, relVessel.VesselsConnectionString)

        If JobsList.Count <= 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 0, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation1.ReportSource = theSub
        End If
        If JobsList.Count > 500 Then
            Dim theSub As New repAutomationReportSub(JobsList, 1, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation1.ReportSource = theSub
            LastDevice = JobsList.Item(499).DeviceTitle
            Dim theSub2 As New repAutomationReportSub(JobsList, 2, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation2.ReportSource = theSub2
            If JobsList.Count <= 1000 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(999).DeviceTitle
            End If
        End If
        If JobsList.Count > 1000 Then
            Dim theSub As New repAutomationReportSub(JobsList, 3, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation3.ReportSource = theSub
            If JobsList.Count <= 1500 Then
                LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
            Else
                LastDevice = JobsList.Item(1499).DeviceTitle
            End If
        End If
        ' As in the other constructors, the fourth slot is the last one filled, whatever the count
        ' above 1500.
        If JobsList.Count > 1500 Then
            Dim theSub4 As New repAutomationReportSub(JobsList, 4, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            subSubreportAutomation4.ReportSource = theSub4
            LastDevice = JobsList.Item(JobsList.Count - 1).DeviceTitle
        End If
    End Sub

End Class
