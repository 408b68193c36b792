' A pop-up form that shows a maintenance job for a vessel and lets the user edit it. The
' constructor stores the vessel, the job, the open mode and the screen position, and builds a
' second job object, JobEditedGhost. On Load the form scales its fonts to the screen DPI, places
' itself, fills every combo list, then copies the job into the controls and sets up the buttons.
' flagLoadingData stays True from construction until Load ends, and again while either refresh
' method reloads the controls. FormClosing holds the form open while it owns other forms, unless
' the form was opened for viewing only.
Partial Public Class popJob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True in the constructor, in Load and in both refresh methods, and back to False only
    ''' once the controls have been filled from the job.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Starts False, so the first close request in FormClosing goes through without the
    ''' SplashUpdated dialog; the dialog only runs when the flag is already True.
    ''' </summary>
    Dim flagCanClose As Boolean = False
    ''' <summary>
    ''' Keeps the caller's relOpenFrom string; nothing in this part reads it.
    ''' </summary>
    Dim flagOpenFrom As String = ""
    Dim flagComponentChanged As Boolean = False

    ''' <summary>
    ''' flagLoadingData is raised before InitializeComponent, so it is already True while the
    ''' designer sets up the controls. nX and nY are kept in X and Y for SetFormLocation in Load.
    ''' </summary>
    Sub New(ByRef relJobEdited As clsMAJob, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)
        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' With an empty message the ErrorProvider clears any error shown beside the due date
        ' picker.
        provErrEntry.SetError(dtpDueDate, "")

        ' Add any initialization after the InitializeComponent() call.
        X = nX
        Y = nY
        flagCanClose = False



        Vessel = relVessel
        JobEdited = relJobEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' In "Edit" mode the ghost is a second load of the same job, found by its ItemStamp. In
        ' any other mode the ghost comes from the overload that takes no stamp.
        If flagOpenMode = "Edit" Then
            JobEditedGhost = New clsMAJob(JobEdited.ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        Else
            JobEditedGhost = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The steps run in order: DPI font scaling, form placement, combo lists filled, job data
    ''' copied to the controls, buttons set up. flagLoadingData is cleared only after all of them.
    ''' </summary>
    Private Sub popJob_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim grJobTitle As System.Drawing.Graphics
        ' The Graphics object is only needed to read DpiX, and it is disposed once the fonts are
        ' rescaled.
        grJobTitle = CreateGraphics()

        ' Fonts are only rescaled when DpiX is not 96. The factor is 100 / DpiX, not 96 / DpiX. At
        ' 120 DPI an 8.25 pt font becomes 8.25 * 100 / 120 = 6.875 pt.
        If grJobTitle.DpiX <> 96 Then


            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 100) / grJobTitle.DpiX)

            ' Only the caption fonts of gboxJobGeneral and gboxPeriod are rebuilt as bold. This
            ' Font constructor drops any style not passed to it, so every other rebuilt font comes
            ' out regular.
            gboxJobGeneral.AppearanceCaption.Font = New System.Drawing.Font(gboxJobGeneral.AppearanceCaption.Font.FontFamily, (gboxJobGeneral.AppearanceCaption.Font.Size * 100) / grJobTitle.DpiX, System.Drawing.FontStyle.Bold)
            gboxPeriod.AppearanceCaption.Font = New System.Drawing.Font(gboxPeriod.AppearanceCaption.Font.FontFamily, (gboxPeriod.AppearanceCaption.Font.Size * 100) / grJobTitle.DpiX, System.Drawing.FontStyle.Bold)
            gboxJobLayout.AppearanceCaption.Font = New System.Drawing.Font(gboxJobLayout.AppearanceCaption.Font.FontFamily, (gboxJobLayout.AppearanceCaption.Font.Size * 100) / grJobTitle.DpiX)
            gboxAutomation.AppearanceCaption.Font = New System.Drawing.Font(gboxAutomation.AppearanceCaption.Font.FontFamily, (gboxAutomation.AppearanceCaption.Font.Size * 100) / grJobTitle.DpiX)
            gboxDateDependent.AppearanceCaption.Font = New System.Drawing.Font(gboxDateDependent.AppearanceCaption.Font.FontFamily, (gboxDateDependent.AppearanceCaption.Font.Size * 100) / grJobTitle.DpiX)
            gboxHoursDependent.AppearanceCaption.Font = New System.Drawing.Font(gboxHoursDependent.AppearanceCaption.Font.FontFamily, (gboxHoursDependent.AppearanceCaption.Font.Size * 100) / grJobTitle.DpiX)

            cbtChangeComponent.Font = New System.Drawing.Font(cbtChangeComponent.Font.FontFamily, (cbtChangeComponent.Font.Size * 100) / grJobTitle.DpiX)

            cbtViewJobLayout.Font = New System.Drawing.Font(cbtViewJobLayout.Font.FontFamily, (cbtViewJobLayout.Font.Size * 100) / grJobTitle.DpiX)
            cbtViewAdvancedReport.Font = New System.Drawing.Font(cbtViewAdvancedReport.Font.FontFamily, (cbtViewAdvancedReport.Font.Size * 100) / grJobTitle.DpiX)
            cbtRescheduleJob.Font = New System.Drawing.Font(cbtRescheduleJob.Font.FontFamily, (cbtRescheduleJob.Font.Size * 100) / grJobTitle.DpiX)

            txtJobTitle.Font = New System.Drawing.Font(txtJobTitle.Font.FontFamily, (txtJobTitle.Font.Size * 100) / grJobTitle.DpiX)

            txtlblComponent.Font = New System.Drawing.Font(txtlblComponent.Font.FontFamily, (txtlblComponent.Font.Size * 100) / grJobTitle.DpiX)
            txtlblJobNumber.Font = New System.Drawing.Font(txtlblJobNumber.Font.FontFamily, (txtlblJobNumber.Font.Size * 100) / grJobTitle.DpiX)
            txtSurveyNumber.Font = New System.Drawing.Font(txtSurveyNumber.Font.FontFamily, (txtSurveyNumber.Font.Size * 100) / grJobTitle.DpiX)

            cmbLayoutNumber.Font = New System.Drawing.Font(cmbLayoutNumber.Font.FontFamily, (cmbLayoutNumber.Font.Size * 100) / grJobTitle.DpiX)
            cmbLayoutTitle.Font = New System.Drawing.Font(cmbLayoutTitle.Font.FontFamily, (cmbLayoutTitle.Font.Size * 100) / grJobTitle.DpiX)
            cmbMultireportMasterJob.Font = New System.Drawing.Font(cmbMultireportMasterJob.Font.FontFamily, (cmbMultireportMasterJob.Font.Size * 100) / grJobTitle.DpiX)
            cmbAdvancedReportTitle.Font = New System.Drawing.Font(cmbAdvancedReportTitle.Font.FontFamily, (cmbAdvancedReportTitle.Font.Size * 100) / grJobTitle.DpiX)
            cmbDepartment.Font = New System.Drawing.Font(cmbDepartment.Font.FontFamily, (cmbDepartment.Font.Size * 100) / grJobTitle.DpiX)
            cmbJobType.Font = New System.Drawing.Font(cmbJobType.Font.FontFamily, (cmbJobType.Font.Size * 100) / grJobTitle.DpiX)

            chkCriticalEquipment.Font = New System.Drawing.Font(chkCriticalEquipment.Font.FontFamily, (chkCriticalEquipment.Font.Size * 100) / grJobTitle.DpiX)
            cmbIncharged.Font = New System.Drawing.Font(cmbIncharged.Font.FontFamily, (cmbIncharged.Font.Size * 100) / grJobTitle.DpiX)
            cmbConfirmedBy.Font = New System.Drawing.Font(cmbConfirmedBy.Font.FontFamily, (cmbConfirmedBy.Font.Size * 100) / grJobTitle.DpiX)
            cmbDevice.Font = New System.Drawing.Font(cmbDevice.Font.FontFamily, (cmbDevice.Font.Size * 100) / grJobTitle.DpiX)

            cmbAPNCode.Font = New System.Drawing.Font(cmbAPNCode.Font.FontFamily, (cmbAPNCode.Font.Size * 100) / grJobTitle.DpiX)
            cmbAPNUnit.Font = New System.Drawing.Font(cmbAPNUnit.Font.FontFamily, (cmbAPNUnit.Font.Size * 100) / grJobTitle.DpiX)
            spinAPNRangeH.Font = New System.Drawing.Font(spinAPNRangeH.Font.FontFamily, (spinAPNRangeH.Font.Size * 100) / grJobTitle.DpiX)
            spinAPNRangeL.Font = New System.Drawing.Font(spinAPNRangeL.Font.FontFamily, (spinAPNRangeL.Font.Size * 100) / grJobTitle.DpiX)
            txtAPNLocation.Font = New System.Drawing.Font(txtAPNLocation.Font.FontFamily, (txtAPNLocation.Font.Size * 100) / grJobTitle.DpiX)
            txtAPNNumber.Font = New System.Drawing.Font(txtAPNNumber.Font.FontFamily, (txtAPNNumber.Font.Size * 100) / grJobTitle.DpiX)
            txtAPNFunction.Font = New System.Drawing.Font(txtAPNFunction.Font.FontFamily, (txtAPNFunction.Font.Size * 100) / grJobTitle.DpiX)

            cmbPeriod.Font = New System.Drawing.Font(cmbPeriod.Font.FontFamily, (cmbPeriod.Font.Size * 100) / grJobTitle.DpiX)
            progAlreadyGone.Font = New System.Drawing.Font(progAlreadyGone.Font.FontFamily, (progAlreadyGone.Font.Size * 100) / grJobTitle.DpiX)
            txtlblDifferAdvance.Font = New System.Drawing.Font(txtlblDifferAdvance.Font.FontFamily, (txtlblDifferAdvance.Font.Size * 100) / grJobTitle.DpiX)

            spinPeriodDate.Font = New System.Drawing.Font(spinPeriodDate.Font.FontFamily, (spinPeriodDate.Font.Size * 100) / grJobTitle.DpiX)
            dtpDueDate.Font = New System.Drawing.Font(dtpDueDate.Font.FontFamily, (dtpDueDate.Font.Size * 100) / grJobTitle.DpiX)
            dtpLastReportDateDate.Font = New System.Drawing.Font(dtpLastReportDateDate.Font.FontFamily, (dtpLastReportDateDate.Font.Size * 100) / grJobTitle.DpiX)
            txtlblWeekNumber.Font = New System.Drawing.Font(txtlblWeekNumber.Font.FontFamily, (txtlblWeekNumber.Font.Size * 100) / grJobTitle.DpiX)

            spinPeriodHours.Font = New System.Drawing.Font(spinPeriodHours.Font.FontFamily, (spinPeriodHours.Font.Size * 100) / grJobTitle.DpiX)
            spinDueHours.Font = New System.Drawing.Font(spinDueHours.Font.FontFamily, (spinDueHours.Font.Size * 100) / grJobTitle.DpiX)
            txtlblLastReport.Font = New System.Drawing.Font(txtlblLastReport.Font.FontFamily, (txtlblLastReport.Font.Size * 100) / grJobTitle.DpiX)
            spinRunHoursAlert.Font = New System.Drawing.Font(spinRunHoursAlert.Font.FontFamily, (spinRunHoursAlert.Font.Size * 100) / grJobTitle.DpiX)
            dtpLastReportHours.Font = New System.Drawing.Font(dtpLastReportHours.Font.FontFamily, (dtpLastReportHours.Font.Size * 100) / grJobTitle.DpiX)

            ' Both branches set the same FixedToolWindow border, so the border does not depend on
            ' DPI.
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        grJobTitle.Dispose()


        SetFormLocation(Me, X, Y)
        ' The combo lists are refilled before procGetJobData copies the job into the controls.
        procReloadCmbDevices()
        procReloadCmbUsers()
        procReloadCmbDepartments()
        procReloadCmbLayoutsNumbers()
        procReloadCmbLayoutsTitles()
        procReloadCmbAdvancedReportsTitles()
        procReloadCmbAPNCodes()

        procReloadCmbMutireport()
        procGetJobData()
        procSetUpButtons()
        flagLoadingData = False

    End Sub

    Private Sub popJob_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' The form named frmZALVINIA is repainted each time this pop-up loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub popJob_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In "View" mode none of the checks below run, so the close always goes ahead.
        If flagOpenMode <> "View" Then
            ' While this form owns any other open form, the close is cancelled.
            If OwnedForms.Count <> 0 Then
                e.Cancel = True
                Return
            End If
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
                Return
            End If

            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives JobEdited and Vessel. It is disposed explicitly because a form shown
    ''' with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub cbtRescheduleJob_Click(sender As Object, e As EventArgs) Handles cbtRescheduleJob.Click
        Dim RescheduleForm As New dlgJobReschedule(JobEdited, Vessel)

        RescheduleForm.ShowDialog(Me)
        RescheduleForm.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the job from the database by its saved ItemStamp. The ghost is rebuilt by the same
    ''' Edit/other-mode rule as in the constructor, then the controls and buttons are filled again
    ''' with flagLoadingData raised.
    ''' </summary>
    Public Sub RefreshData()
        ' The stamp is read before JobEdited is replaced, since the new object is looked up with
        ' it.
        Dim savedJobTS As String = JobEdited.ItemStamp
        flagLoadingData = True
        JobEdited = New clsMAJob(savedJobTS, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        If flagOpenMode = "Edit" Then
            JobEditedGhost = New clsMAJob(JobEdited.ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        Else
            JobEditedGhost = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
        End If
        procGetJobData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Fills the controls and buttons again from the current JobEdited and JobEditedGhost without
    ''' reading either one back from the database.
    ''' </summary>
    Public Sub RefreshDataReschedule()
        flagLoadingData = True
        procGetJobData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

End Class
