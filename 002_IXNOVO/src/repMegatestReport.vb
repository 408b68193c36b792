''' <summary>
''' Lays out a vessel's MEGATEST job list as a printed report, with the vessel name, a header text
''' and the creating user filled in. Jobs are split across up to four subreport slots in blocks of
''' 500, and each block gets a repMegatestReportSub built from the whole list plus a part number.
''' Each subreport after the first also receives the device title of the last job in the block
''' before it, carried in LastDevice. The two constructors run the same steps; the checklist one
''' sets a different header and passes True as an extra argument to every subreport.
''' </summary>
Public Class repMegatestReport
    ''' <summary>
    ''' Set to False by the list constructor and True by the checklist constructor.
    ''' </summary>
    Dim IsChecklist As Boolean = False
    Dim JobsList As ArrayList
    ''' <summary>
    ''' Holds the device title of the last job in the previous 500-job block; it starts as "-", so
    ''' block 1 or the single part 0 always receives "-".
    ''' </summary>
    Dim LastDevice As String = "-"
    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As System.Collections.ArrayList, ByVal relUserName As String)
        ' The variable InitializeComponent is defined in the Forms engine.Print 
        '
        InitializeComponent()
        IsChecklist = False
        headlblVesselName.Text = relVessel.VesselName
        detlblHeader.Text = "MEGATEST test list"
        fotlblCreatedBy.Text = relUserName
        JobsList = relJobsList
        ' Lists of up to 500 jobs, empty ones included, go into one subreport with part number 0,
        ' and no other slot is filled.
        If JobsList.Count <= 500 Then
            Dim sreMegatest As New repMegatestReportSub(JobsList, 0, LastDevice, relVessel.VesselStatus.DBLanguage)
            Me.subSubreportMegatest1.ReportSource = sreMegatest
        End If

        ' Example with 1200 jobs: part 1 gets "-", part 2 gets the device of job index 499, and
        ' part 3 gets the device of index 999. LastDevice then ends as the device of index 1199.
        If JobsList.Count > 500 Then
            Dim sreMegatest1 As New repMegatestReportSub(JobsList, 1, LastDevice, relVessel.VesselStatus.DBLanguage)
            Me.subSubreportMegatest1.ReportSource = sreMegatest1
            ' Index 499 is the 500th job, the last one in block 1.
            LastDevice = CType(JobsList(499), clsMAJob).DeviceTitle
            Dim sreMegatest2 As New repMegatestReportSub(JobsList, 2, LastDevice, relVessel.VesselStatus.DBLanguage)
            Me.subSubreportMegatest2.ReportSource = sreMegatest2
            ' For up to 1000 jobs, block 2 is the last block, so the final job's device is kept;
            ' otherwise index 999 closes block 2.
            If JobsList.Count <= 1000 Then
                LastDevice = CType(JobsList(JobsList.Count - 1), clsMAJob).DeviceTitle
            Else
                LastDevice = CType(JobsList(999), clsMAJob).DeviceTitle
            End If
        End If

        If JobsList.Count > 1000 Then
            Dim sreMegatest3 As New repMegatestReportSub(JobsList, 3, LastDevice, relVessel.VesselStatus.DBLanguage)
            Me.subSubreportMegatest3.ReportSource = sreMegatest3
            ' Index 1499 closes block 3 only when more jobs follow it.
            If JobsList.Count <= 1500 Then
                LastDevice = CType(JobsList(JobsList.Count - 1), clsMAJob).DeviceTitle
            Else
                LastDevice = CType(JobsList(1499), clsMAJob).DeviceTitle
            End If
        End If
        ' Every job past index 1499 goes to the fourth slot, because no fifth slot exists.
        If JobsList.Count > 1500 Then
            Dim sreMegatest4 As New repMegatestReportSub(JobsList, 4, LastDevice, relVessel.VesselStatus.DBLanguage)
            Me.subSubreportMegatest4.ReportSource = sreMegatest4
            LastDevice = CType(JobsList(JobsList.Count - 1), clsMAJob).DeviceTitle
        End If
    End Sub

    ''' <summary>
    ''' Runs the same block split as the first constructor, but sets the checklist header and passes
    ''' True as the last argument to every subreport.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByRef relJobsList As System.Collections.ArrayList, ByVal relUserName As String, ByVal relIsCheckList As Boolean)
        ' The variable InitializeComponent is defined in the Forms engine.Print 
        '
        InitializeComponent()

        IsChecklist = True
        headlblVesselName.Text = relVessel.VesselName

        detlblHeader.Text = "MEGATEST test checklist"

        fotlblCreatedBy.Text = relUserName
        JobsList = relJobsList
        ' Uses the same 500-job limits as the first constructor, so both layouts split a given
        ' list at the same points.
        If JobsList.Count <= 500 Then
            Dim sreMegatest As New repMegatestReportSub(JobsList, 0, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            Me.subSubreportMegatest1.ReportSource = sreMegatest
        End If

        If JobsList.Count > 500 Then
            Dim sreMegatest1 As New repMegatestReportSub(JobsList, 1, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            Me.subSubreportMegatest1.ReportSource = sreMegatest1
            LastDevice = CType(JobsList(499), clsMAJob).DeviceTitle
            Dim sreMegatest2 As New repMegatestReportSub(JobsList, 2, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            Me.subSubreportMegatest2.ReportSource = sreMegatest2
            If JobsList.Count <= 1000 Then
                LastDevice = CType(JobsList(JobsList.Count - 1), clsMAJob).DeviceTitle
            Else
                LastDevice = CType(JobsList(999), clsMAJob).DeviceTitle
            End If
        End If

        If JobsList.Count > 1000 Then
            Dim sreMegatest3 As New repMegatestReportSub(JobsList, 3, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            Me.subSubreportMegatest3.ReportSource = sreMegatest3
            If JobsList.Count <= 1500 Then
                LastDevice = CType(JobsList(JobsList.Count - 1), clsMAJob).DeviceTitle
            Else
                LastDevice = CType(JobsList(1499), clsMAJob).DeviceTitle
            End If
        End If
        If JobsList.Count > 1500 Then
            Dim sreMegatest4 As New repMegatestReportSub(JobsList, 4, LastDevice, relVessel.VesselStatus.DBLanguage, True)
            Me.subSubreportMegatest4.ReportSource = sreMegatest4
            LastDevice = CType(JobsList(JobsList.Count - 1), clsMAJob).DeviceTitle
        End If
    End Sub


End Class
