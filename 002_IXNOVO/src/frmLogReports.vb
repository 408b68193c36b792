Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' flagCanClose starts False and each constructor sets it True early in loading.
    ''' </summary>
    Dim flagCanClose As Boolean = False
    Dim flagLoadingData As Boolean = False

    ''' <summary>
    ''' Holds the opening mode string; it stays empty until a constructor sets it.
    ''' </summary>
    Dim flagOpenFrom As String = ""
    Dim SelectedReportItemStamp As String = ""
    Dim SelectedReportOwner As String = ""
    Dim SelectedReportComponentNumber As String = ""
    Dim SelectedReportJobItemStamp As String = ""

    Public strRtfHeader As String = ""
    Public strRtfFooter As String = ""

    ''' <summary>
    ''' The starting filter is "All", matching the whole log the first constructor loads.
    ''' </summary>
    Dim flagLastFilter As String = "All"

    Dim tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager

    Sub New(ByRef relVessel As clsVessel, ByVal OpenFrom As String)

        ' το flagLoadingData είναι True, γιατί όταν φορτώνει το Form αρχικοποιούνται κάποιες τιμές και
        ' ενεργοποιούνται διάφορα Events που τρέχουν ενώ η διαδικασία δεν έχει ολοκληρωθεί
        flagLoadingData = True

        InitializeComponent()

        GetFormSize(Me, False)

        ' αν εμφανιστεί κάποιο μήνυμα λάθος στη φόρτωση του Form (είναι πάντα modal) τότε επιτρέπεται το κλείσιμο του Form
        flagCanClose = True

        ' Vessel must be set here, before the title is built from its name and before the list is
        ' loaded for it.
        Vessel = relVessel

        Me.Text = Vessel.VesselName + " - jobs reports all log entries"

        ' The wait form is shown before the list is loaded, so it covers the slow load. Nothing in
        ' this constructor closes it.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Without a component or job the list holds the vessel's whole log without subcomponent
        ' expansion.
        JobReportsList = New clsMALogReportItemList(Vessel, False)

        flagOpenFrom = OpenFrom
        ' Only these exact strings change the grid. Any other value, including an empty one,
        ' leaves every column visible. The value is kept in flagOpenFrom so later code can tell
        ' where the form was opened from.
        Select Case OpenFrom
            Case "AutomationReport"
                ' οταν ανοιγει από το Παράθυρο Automation
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

            Case "MegatestReport"
                ' οταν ανοιγει από το Πακέτο Megatest
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

            Case "LogReports"
                ' οταν ανοιγει από δελτίο log για συγκεκριμένο εξάρτημα
                colComponentTitle.Visible = False

            Case "ComponentsManager"
                colComponentTitle.Visible = False

            Case "JobSingle"
                colComponentTitle.Visible = False

            Case "WorkOrder"
                colComponentTitle.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

        End Select

    End Sub

    ' for job reports for selected component
    ' Or for job reports for selected component and subcomponents
    ' Or for job reports for selected job
    Sub New(ByRef relVessel As clsVessel, ByVal relComponentNumber As String, ByVal relJobNumber As String, ByVal WithTree As Boolean, ByVal OpenMode As String)

        ' το flagLoadingData είναι True, γιατί όταν φορτώνει το Form αρχικοποιούνται κάποιες τιμές και
        ' ενεργοποιούνται διάφορα Events που τρέχουν ενώ η διαδικασία δεν έχει ολοκληρωθεί
        flagLoadingData = True

        InitializeComponent()

        GetFormSize(Me, False)

        ' αν εμφανιστεί κάποιο μήνυμα λάθος στη φόρτωση του Form (είναι πάντα modal) τότε επιτρέπεται το κλείσιμο του Form
        flagCanClose = True

        ' The wait form is shown before the component or job list is built, so it stays up while
        ' that list loads.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' Vessel is assigned before the title and the list use it.
        Vessel = relVessel
        ' The text boxes show the component and job the form was opened for. Their panel is
        ' disabled below, so they cannot be edited.
        txtComponentNumber.Text = relComponentNumber
        txtJobNumber.Text = relJobNumber

        '--------------------------------------------------------------------------------------------------------
        ' οταν ανοιγει από το δέντρο των εξαρτημάτων
        ' ή από τον Εκτελεστή των δουλειών για συγκεκριμένο εξάρτημα ή δουλειά
        If relComponentNumber <> "" Then
            ' for job reports for selected component
            ' ή for job reports for selected component and subcomponents
            If WithTree = False Then
                Me.Text = Vessel.VesselName + " - job reports for selected component"
            ElseIf WithTree = True Then
                Me.Text = Vessel.VesselName + " - job reports for selected component and subcomponents"
            End If
        End If
        ' This runs after the component checks, so when both a component and a job number are
        ' given, the job title wins.
        If relJobNumber <> "" Then
            Me.Text = Vessel.VesselName + " - job reports for selected job"
        End If

        ' Both branches differ only in the last argument, which asks for subcomponents too. The
        ' component number may be empty when only a job number was passed.
        If WithTree = False Then
            JobReportsList = New clsMALogReportItemList(relComponentNumber, relJobNumber, Vessel, False)
        ElseIf WithTree = True Then
            JobReportsList = New clsMALogReportItemList(relComponentNumber, relJobNumber, Vessel, True)
        End If

        flagOpenFrom = OpenMode
        Select Case OpenMode
            Case "AutomationReport"
                ' οταν ανοιγει από το Παράθυρο Automation
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

            Case "MegatestReport"
                ' οταν ανοιγει από το Πακέτο Megatest
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

            Case "LogReports"
                ' οταν ανοιγει από δελτίο log για συγκεκριμένο εξάρτημα
                colComponentTitle.Visible = False

            Case "ComponentsManager"
                colComponentTitle.Visible = False

            Case "JobSingle"
                colComponentTitle.Visible = False

            Case "WorkOrder"
                colComponentTitle.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

        End Select

        ' The list is taken as newest first: the last item gives the From date and the first gives
        ' the To date. If the order were reversed, the range would be inverted. An empty list
        ' leaves both date editors at their designer values.
        If JobReportsList.Count <> 0 Then
            dtpFromDate.EditValue = JobReportsList(JobReportsList.Count - 1).DateTime
            dtpToDate.EditValue = JobReportsList(0).DateTime
        End If

        '-------------------------------------------------------------------------------------------
        ' κρυβει - απενεργοποιει διάφορα πεδία εισαγωγής - επιλογής
        PanelControlJobsComponents.Enabled = False
        cbtSearchByDate.Enabled = False
        cmbPredefindDateRange.Enabled = False
        cmbSelectedDevice.Enabled = False
        cbtSearchByDevice.Enabled = False
        PanelControlResults.Enabled = False
        PanelControlUsers.Enabled = False
        PanelControlPositions.Enabled = False
        cbtClearAllReports.Enabled = False
        cbtShowAllReports.Enabled = False
        chkSaveAsDefault.Enabled = False

    End Sub

    ' for job reports for selected jobs
    Sub New(ByRef relVessel As clsVessel, ByVal JobsList As ArrayList, ByVal OpenMode As String)

        ' το flagLoadingData είναι True, γιατί όταν φορτώνει το Form αρχικοποιούνται κάποιες τιμές και
        ' ενεργοποιούνται διάφορα Events που τρέχουν ενώ η διαδικασία δεν έχει ολοκληρωθεί
        flagLoadingData = True

        InitializeComponent()

        GetFormSize(Me, False)

        ' αν εμφανιστεί κάποιο μήνυμα λάθος στη φόρτωση του Form (είναι πάντα modal) τότε επιτρέπεται το κλείσιμο του Form
        flagCanClose = True

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

        Vessel = relVessel
        Me.Text = Vessel.VesselName + " - job reports for selected jobs"

        ' No date range is set from the list in this mode, so the date editors keep their designer
        ' values.
        JobReportsList = New clsMALogReportItemList(JobsList, Vessel)

        flagOpenFrom = OpenMode
        Select Case OpenMode
            Case "AutomationReport"
                ' οταν ανοιγει από το Παράθυρο Automation
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

            Case "MegatestReport"
                ' οταν ανοιγει από το Πακέτο Megatest
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

            Case "LogReports"
                ' οταν ανοιγει από δελτίο log για συγκεκριμένο εξάρτημα
                colComponentTitle.Visible = False

            Case "ComponentsManager"
                colComponentTitle.Visible = False

            Case "JobSingle"
                colComponentTitle.Visible = False

            Case "WorkOrder"
                colComponentTitle.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False

        End Select

        '-------------------------------------------------------------------------------------------
        PanelControlJobsComponents.Enabled = False
        PanelControlDates.Enabled = False
        cmbSelectedDevice.Enabled = False
        cbtSearchByDevice.Enabled = False
        PanelControlResults.Enabled = False
        PanelControlUsers.Enabled = False
        PanelControlPositions.Enabled = False
        cbtClearAllReports.Enabled = False
        cbtShowAllReports.Enabled = False
        cbtSearchByAll.Enabled = False
        chkSaveAsDefault.Enabled = False

    End Sub

End Class
