' Sets up a dialog for entering or editing a job report, opened from one of four starting points:
' a component for an unplanned job, a planned job, a work order, or an existing report item. Each
' constructor raises flagLoadingData before the designer controls are created, stores the vessel,
' takes or creates the report item and a separate ghost item, resolves the component to build the
' subheader, and sets the spell checker culture from the vessel's database language. On closing,
' non-View modes pass through a flagCanClose check that decides whether the SplashUpdated dialog
' is shown, and once closed the frame keyed by "JREPDLG" plus the vessel stamp is released through
' ManageFrame.
Imports System.Globalization
Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Basic global forms variables declaration"
    ''' <summary>
    ''' Every constructor sets this to True before InitializeComponent, so it is already True while
    ''' the designer controls are being built.
    ''' </summary>
    Private flagLoadingData As Boolean = False
#End Region

#Region "Input from outside global variables"
    ''' <summary>
    ''' Every constructor resets this to False. FormClosing reads it: when False, the close goes
    ''' ahead without the splash and the flag becomes True; when True, SplashUpdated is shown first.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Holds "Unplanned job", "Planned job" or "Work order". In the edit constructor it is copied
    ''' from ReportSource only when that matches one of these three; otherwise it stays "".
    ''' </summary>
    Private flagEditReportSource As String = ""
    Private strComponentNumber As String = ""
    Private strComponentTitle As String = ""
    Private flagFilePathToEnclose As String = ""
    ''' <summary>
    ''' Stays "" for new reports. When an existing report is edited, it takes that report's
    ''' ExternalReportFile.
    ''' </summary>
    Private flagFileToEnclose As String = ""
#End Region

#Region "Form related"
    Private strHeader As String = ""
    ''' <summary>
    ''' Component number and title joined by one space, e.g. "601" and "Main engine" give "601 Main
    ''' engine".
    ''' </summary>
    Private strSubheader As String = ""

    ''' <summary>
    ''' Unplanned job: the component comes straight from the caller, so no job or work order is
    ''' loaded, and both report items start empty for the vessel.
    ''' </summary>
    Public Sub New(ByRef relComponent As clsMAComponent, ByRef relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()
        ' Clears any error the provider shows next to dtpDate.
        provErrEntry.SetError(dtpDate, "")
        flagCanClose = False
        Vessel = relVessel
        JobReportNewEdit = New clsMALogReportItem(Vessel)
        JobReportNewEditGhost = New clsMALogReportItem(Vessel)
        JobReportedComponent = relComponent
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        flagEditReportSource = "Unplanned job"
        flagFileToEnclose = ""
        strComponentNumber = JobReportedComponent.ComponentNumber
        strComponentTitle = JobReportedComponent.ComponentTitleUni
        strSubheader = strComponentNumber & " " & strComponentTitle
        ' A database language other than Polish or English leaves the spell checker culture
        ' unchanged.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = relCultureInfo
            Case "English"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("en-US")
                SpellCheckerPOL.Culture = relCultureInfo
        End Select
    End Sub

    ''' <summary>
    ''' Planned job: the component is not passed in and is built from the job's ComponentNumber.
    ''' </summary>
    Public Sub New(ByRef relJobEdited As clsMAJob, ByRef relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()
        provErrEntry.SetError(dtpDate, "")
        flagCanClose = False
        Vessel = relVessel
        JobReported = relJobEdited
        ' The job is loaded by its own number before its ComponentNumber is read on the next
        ' lines.
        JobReported.LoadByNumber(JobReported.JobNumber, True)
        JobReportNewEdit = New clsMALogReportItem(Vessel)
        JobReportNewEditGhost = New clsMALogReportItem(Vessel)
        JobReportedComponent = New clsMAComponent(JobReported.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        flagEditReportSource = "Planned job"
        flagFileToEnclose = ""
        strComponentNumber = JobReportedComponent.ComponentNumber
        strComponentTitle = JobReportedComponent.ComponentTitleUni
        strSubheader = strComponentNumber & " " & strComponentTitle
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = relCultureInfo
            Case "English"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("en-US")
                SpellCheckerPOL.Culture = relCultureInfo
        End Select
    End Sub

    ''' <summary>
    ''' Work order: same sequence as the planned-job constructor, with the component taken from the
    ''' work order header.
    ''' </summary>
    Public Sub New(ByRef relWorkOrderEdited As clsWOWorkOrderHeader, ByRef relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()
        provErrEntry.SetError(dtpDate, "")
        flagCanClose = False
        Vessel = relVessel
        WorkOrderReported = relWorkOrderEdited
        WorkOrderReported.LoadByNumber(WorkOrderReported.WorkOrderNumber, True)
        JobReportNewEdit = New clsMALogReportItem(Vessel)
        JobReportNewEditGhost = New clsMALogReportItem(Vessel)
        JobReportedComponent = New clsMAComponent(WorkOrderReported.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        flagEditReportSource = "Work order"
        flagFileToEnclose = ""
        strComponentNumber = JobReportedComponent.ComponentNumber
        strComponentTitle = JobReportedComponent.ComponentTitleUni
        strSubheader = strComponentNumber & " " & strComponentTitle
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = relCultureInfo
            Case "English"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("en-US")
                SpellCheckerPOL.Culture = relCultureInfo
        End Select
    End Sub

    ''' <summary>
    ''' Edit mode: the caller's report item becomes JobReportNewEdit. The ghost is a separate
    ''' instance built from the item's ItemStamp rather than from the caller's object.
    ''' </summary>
    Public Sub New(ByRef relJobReportEdited As clsMALogReportItem, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()
        provErrEntry.SetError(dtpDate, "")
        flagCanClose = False
        Vessel = relVessel
        JobReportNewEdit = relJobReportEdited
        JobReportNewEditGhost = New clsMALogReportItem(JobReportNewEdit.ItemStamp, Vessel, False)
        JobReportedComponent = New clsMAComponent(JobReportNewEdit.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        ' Loads the related job or work order, using JobNumber from the report. An "Unplanned job"
        ' report has neither, so only the source is recorded.
        Select Case JobReportNewEdit.ReportSource
            Case "Planned job"
                JobReported = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                JobReported.LoadByNumber(JobReportNewEdit.JobNumber, True)
                flagEditReportSource = JobReportNewEdit.ReportSource
            Case "Unplanned job"
                flagEditReportSource = JobReportNewEdit.ReportSource
            Case "Work order"
                ' The header is always created with "Polish" here, whatever the vessel's database
                ' language is.
                WorkOrderReported = New clsWOWorkOrderHeader(Vessel, JobReportNewEdit.ComponentNumber, "Polish", False)
                WorkOrderReported.LoadByNumber(JobReportNewEdit.JobNumber, True)
                flagEditReportSource = JobReportNewEdit.ReportSource
        End Select
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        flagFileToEnclose = JobReportNewEdit.ExternalReportFile
        strComponentNumber = JobReportedComponent.ComponentNumber
        strComponentTitle = JobReportedComponent.ComponentTitleUni
        strSubheader = strComponentNumber & " " & strComponentTitle
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = relCultureInfo
            Case "English"
                Dim relCultureInfo As System.Globalization.CultureInfo
                relCultureInfo = New CultureInfo("en-US")
                SpellCheckerPOL.Culture = relCultureInfo
        End Select
    End Sub

    Private Sub dlgJobReportNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The frame key combines the prefix with the vessel stamp, e.g. stamp "V7" gives
        ' "JREPDLGV7", together with the mode the dialog was opened in.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "JREPDLG" & Me.Vessel.ItemStamp, 1, flagOpenMode)
    End Sub
    Private Sub dlgJobReportNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' View mode returns at once, leaving e.Cancel untouched and showing no splash.
        If flagOpenMode = "View" Then
            Return
        End If
        ' On the first close attempt after construction the flag is still False, so the form
        ' closes without the splash and the flag is left True.
        If Not Me.flagCanClose Then
            Me.flagCanClose = True
            e.Cancel = False
            Return
        End If
        ' Reached only when flagCanClose was already True as closing began. The splash runs
        ' modally over this form, and closing continues after it is dismissed.
        SplashUpdated.ShowDialog(Me)
        e.Cancel = False
    End Sub
#End Region

End Class
