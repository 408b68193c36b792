' Handles the command buttons of the job dialog. OK copies the edited controls back into the
' shared JobEdited object, derives the period, last-report and due-window values, saves through
' UpdateNew or UpdateEdit, and then refreshes whichever window opened the dialog. The other
' buttons open related windows for the same JobEdited and Vessel: report, layout, work order,
' histories, reschedule and print preview. Most of these first ask ManageFrame for a free slot,
' keyed by a frame prefix plus Vessel.ItemStamp. RefreshData and RefreshDataExcludeReschedule
' refill the controls while flagLoadingData is set, and CreateWorkOrder starts a work order for
' this job. The form-level flags flagOpenMode and flagOpenFrom decide which branches run.
Imports System.Data.Odbc
Imports MySql
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI

Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Values are written in a fixed order: plain fields, then period and due dates, then the due
    ''' window. Each stage ends with SetDueDatesHours, so the last call sees the final period and
    ''' window settings. Saving comes last, and flagCanClose becomes True only once the save path
    ''' has finished.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim flagCanEvoke = True 'Flag for Generate Event/Reminds
        Dim flagPeriodChanged As Boolean = False
        Dim flagConfirmerChanged As Boolean = False

        ' View mode writes nothing to JobEdited and closes at once.
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
            Exit Sub
        End If

        ' When validation fails, flagCanClose is set False and nothing on JobEdited has been
        ' touched yet.
        If Not funValidateControls() Then
            flagCanClose = False
            Exit Sub
        End If

        With JobEdited
            'It is a New job - need to update job number depending on passed department and Job Type -----
            If flagOpenMode = "New" Then
                ' The number must be set before the JobNumber.Substring test below, because its
                ' first letter chooses the APN branch.
                Call .SetJobNumber(cmbDepartment.Text, cmbJobType.Text, False)
            End If

            .JobTitle = txtJobTitle.Text
            .SurveyNumber = txtSurveyNumber.Text
            .CriticalEquipmentNumber = txtCriticalEquipmentNumber.Text
            .Department = cmbDepartment.Text
            .Incharged = cmbIncharged.Text

            .GetAdvancedReportDataByTitle(cmbAdvancedReportTitle.Text)

            ' The old position is compared before it is overwritten; the resulting flag is passed
            ' to UpdateEdit.
            If .ConfirmPosition <> cmbConfirmedBy.Text Then flagConfirmerChanged = True

            .ConfirmPosition = cmbConfirmedBy.Text

            ' Confirmation is required exactly when a confirming position is chosen; empty text
            ' clears the requirement.
            If .ConfirmPosition <> "" Then
                .IsConfirmRequired = True
            Else
                .IsConfirmRequired = False
            End If

            ' A change of the critical-equipment flag is reported to UpdateEdit as a period
            ' change.
            If .IsCriticalEquipment <> chkCriticalEquipment.Checked Then flagPeriodChanged = True

            .IsCriticalEquipment = chkCriticalEquipment.Checked

            .IsActive = chkIsActiveJob.Checked

            .DeviceTitle = cmbDevice.Text
            .Description = txtDescription.Text
            .Notes = txtNotes.Text

            ' Only the first letter of the period text is stored, so "Weeks" becomes "W" and
            ' "Hours" becomes "H". Empty text leaves the previous PeriodType in place.
            If cmbPeriod.Text.Length <> 0 Then
                .PeriodType = cmbPeriod.Text.Substring(0, 1)
            End If

            ' Job numbers starting with A or M keep the APN fields, with spin values converted to
            ' Single. Every other letter clears them to empty strings and zero ranges.
            Select Case .JobNumber.Substring(0, 1)
                Case "A"
                    .APNCode = cmbAPNCode.Text
                    .APNNumber = txtAPNNumber.Text
                    .APNFunction = txtAPNFunction.Text
                    .APNUnit = cmbAPNUnit.Text
                    .APNRangeL = Convert.ToSingle(spinAPNRangeL.Value)
                    .APNRangeH = Convert.ToSingle(spinAPNRangeH.Value)
                    .APNLocation = txtAPNLocation.Text
                Case "M"
                    .APNCode = cmbAPNCode.Text
                    .APNNumber = txtAPNNumber.Text
                    .APNFunction = txtAPNFunction.Text
                    .APNUnit = cmbAPNUnit.Text
                    .APNRangeL = Convert.ToSingle(spinAPNRangeL.Value)
                    .APNRangeH = Convert.ToSingle(spinAPNRangeH.Value)
                    .APNLocation = txtAPNLocation.Text
                Case Else
                    .APNCode = ""
                    .APNUnit = ""
                    .APNNumber = ""
                    .APNFunction = ""
                    .APNRangeL = 0
                    .APNRangeH = 0
                    .APNLocation = ""
            End Select

            ' Only New and Edit reach this point, since View has already closed.
            Select Case flagOpenMode
                Case "New"
                    Select Case cmbPeriod.Text
                        Case "Hours"
                            .Period = Convert.ToInt32(spinPeriodHours.Value)
                            .DueRunHours = Convert.ToInt32(spinDueHours.Value)
                            .RunHoursAlert = Convert.ToInt32(spinRunHoursAlert.Value)

                            ' The last report is placed one period before the due hours. For
                            ' example, due at 12000 hours with a period of 500 gives
                            ' LastReportRunHours 11500.
                            .LastReportRunHours = .DueRunHours - .Period

                            Call .SetDueDatesHours(False)
                        Case Else
                            .Period = Convert.ToInt32(spinPeriodDate.Value)
                            .DueDate = dtpDueDate.DateTime.Date


                            'Last report date will be the minus period before due date
                            Select Case .PeriodType
                                ' The date is stepped back by Period times a fixed day count: 1
                                ' for D, 7 for W, 30 for M and 365 for Y. Period 2 of type W gives
                                ' 14 days before DueDate, and period 3 of type M gives 90 days.
                                ' Any other PeriodType leaves LastReportDate unchanged.
                                Case "D"
                                    .LastReportDate = .DueDate.AddDays((-1 * .Period) * 1)
                                Case "W"
                                    .LastReportDate = .DueDate.AddDays((-1 * .Period) * 7)
                                Case "M"
                                    .LastReportDate = .DueDate.AddDays((-1 * .Period) * 30)
                                Case "Y"
                                    .LastReportDate = .DueDate.AddDays((-1 * .Period) * 365)
                            End Select

                            Call .SetDueDatesHours(False)

                    End Select
                Case "Edit"
                    Select Case cmbPeriod.Text
                        Case "Hours"
                            .Period = Convert.ToInt32(spinPeriodHours.Value)

                            ' Only access levels "8" or "9" (compared as strings) may move
                            ' DueRunHours, and only while the job is unreported. Otherwise the
                            ' stored DueRunHours is kept, and LastReportRunHours is recomputed
                            ' from it with the new period.
                            If (frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Or frmZALVINIA.ZALVINIA.User.AccessLevel = "8") And Not .IsReported Then
                                .DueRunHours = Convert.ToInt32(spinDueHours.Value)
                            End If

                            .RunHoursAlert = Convert.ToInt32(spinRunHoursAlert.Value)

                            .LastReportRunHours = .DueRunHours - .Period

                            Call .SetDueDatesHours(False)
                        Case Else
                            .Period = Convert.ToInt32(spinPeriodDate.Value)

                            ' Without that access, or once the job is reported, only Period
                            ' changes here. DueDate and LastReportDate keep their stored values
                            ' before SetDueDatesHours runs.
                            If (frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Or frmZALVINIA.ZALVINIA.User.AccessLevel = "8") And Not .IsReported Then
                                .DueDate = dtpDueDate.DateTime.Date

                                'Last report date will be the minus period before due date
                                Select Case .PeriodType
                                    Case "D"
                                        .LastReportDate = .DueDate.AddDays((-1 * .Period) * 1)
                                    Case "W"
                                        .LastReportDate = .DueDate.AddDays((-1 * .Period) * 7)
                                    Case "M"
                                        .LastReportDate = .DueDate.AddDays((-1 * .Period) * 30)
                                    Case "Y"
                                        .LastReportDate = .DueDate.AddDays((-1 * .Period) * 365)
                                End Select
                            End If

                            Call .SetDueDatesHours(False)
                    End Select
            End Select

            ' The due window is applied after the period, so the window's SetDueDatesHours call is
            ' the last one made before saving.
            Select Case chkIsDueWindow.Checked
                Case True
                    .IsDueWindow = chkIsDueWindow.Checked

                    ' Window text is mapped to the same single letters used for PeriodType. Text
                    ' outside the listed cases leaves DueWindowType as it was.
                    Select Case cmbDueWindowType.Text
                        Case ""
                            .DueWindowType = ""
                        Case "Hours"
                            .DueWindowType = "H"
                        Case "Days"
                            .DueWindowType = "D"
                        Case "Weeks"
                            .DueWindowType = "W"
                        Case "Months"
                            .DueWindowType = "M"
                        Case "Years"
                            .DueWindowType = "Y"
                    End Select

                    .DueWindowValue = Convert.ToInt32(spinDueWindow.Value)

                    Call .SetDueDatesHours(False)

                Case False
                    .IsDueWindow = False
                    .DueWindowType = ""
                    ' Turning the window off resets it to an empty type with value 1, not zero.
                    .DueWindowValue = 1

                    Call .SetDueDatesHours(False)
            End Select

            Select Case flagOpenMode
                Case "New"
                    ' UpdateNew counts as a success only when it returns 1. On failure the message
                    ' is shown and the dialog stays open with the entered values.
                    If .UpdateNew(False, "") <> 1 Then
                        XtraMessageBox.Show("Job not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If


                    ' After saving, the caller's frame gets the new job's ItemStamp as its
                    ' selected grid key, and that key is passed to the refresh so the grid can
                    ' point at the job.
                    Select Case flagOpenFrom
                        Case "ComponentsManager"
                            frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                            ' The components manager is found by its window title, built from the
                            ' vessel name. Only the first match is refreshed.
                            For i = 0 To Application.OpenForms.Count - 1
                                If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                                    DirectCast(Application.OpenForms.Item(i), frmComponentsManager).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey, "New")
                                    Exit For
                                End If
                            Next
                        Case "JobsManager"
                            frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                            ' This branch relies on Owner being a frmJobsManager; DirectCast
                            ' throws if it is any other form.
                            DirectCast(Me.Owner, frmJobsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey, "New")
                        Case "EngineReport", "Reminder", "AutomationReport", "MegatestReport"
                            'Nothing - Reminder called by Internal Maitenance report when adding a new job

                    End Select
                Case "Edit"
                    ' UpdateEdit also receives the period and confirmer change flags collected
                    ' above. As with New, anything other than 1 counts as failure and leaves the
                    ' dialog open.
                    If .UpdateEdit(False, "", False, flagPeriodChanged, flagConfirmerChanged) <> 1 Then
                        XtraMessageBox.Show("Job not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Select Case flagOpenFrom
                            Case "ComponentsManager"
                                frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                                For i = 0 To Application.OpenForms.Count - 1
                                    If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                                        ' flagComponentChanged is a form-level flag; here it only
                                        ' chooses between the "Delete" and "Edit" refresh modes.
                                        If flagComponentChanged Then 'If Component changed need to remove job from previous one
                                            DirectCast(Application.OpenForms.Item(i), frmComponentsManager).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey, "Delete")
                                        Else 'If not will change or not the actual info depending on job previous and actual status
                                            DirectCast(Application.OpenForms.Item(i), frmComponentsManager).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey, "Edit")
                                        End If

                                        Exit For
                                    End If
                                Next
                            Case "JobsManager"
                                frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                                DirectCast(Me.Owner, frmJobsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("JOBS" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey, "Edit")
                            Case "EngineReport"
                                'Nothing

                            Case "Reminder"
                                frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                                DirectCast(Me.Owner, frmReminder).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey, "Edit")
                            Case "AutomationReport"
                                frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                                ' The automation and megatest refreshes take only the selected
                                ' key, with no mode string.
                                DirectCast(Me.Owner, frmAutomationReport).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey)
                            Case "MegatestReport"
                                frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = .ItemStamp

                                DirectCast(Me.Owner, frmMegatestReport).RefreshDataJobs(frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey)

                            Case "AlertControl"
                                'Nothing

                            Case "EventsManager"
                                ' No Exit For here, so every open form titled "Events" is
                                ' reloaded.
                                For i = 0 To Application.OpenForms.Count - 1
                                    If Application.OpenForms.Item(i).Text = "Events" Then
                                        DirectCast(Application.OpenForms.Item(i), frmEventsManager).ReloadData()
                                    End If
                                Next
                        End Select


                    End If
            End Select
        End With

        flagCanClose = True

        Me.Close()
    End Sub

    Private Sub cbtReportJob_Click(sender As Object, e As EventArgs) Handles cbtReportJob.Click
        ' ManageFrame "Open" with limit 1 takes the slot for the report dialog. If the job cannot
        ' be reported, the same slot is released with "Close" before the message is shown.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 1, "New") Then
            If JobEdited.GetCanBeReported Then
                Dim dlgJobReportNewEdit As New dlgJobReportNewEdit(JobEdited, Vessel, "New", "JobNewEdit")
                dlgJobReportNewEdit.Show(Me)
            Else
                frmZALVINIA.ZALVINIA.ManageFrame("Close", "JREPDLG" & Vessel.ItemStamp, 1, "New")

                ' The message names the position whose confirmation is still pending.
                XtraMessageBox.Show("Job can not be reported. Last report not confirmed yet by: " & JobEdited.ConfirmPosition, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Exit Sub
    End Sub

    Private Sub cbtPrintJob_Click(sender As Object, e As EventArgs) Handles cbtPrintJob.Click
        Dim p As ReportPrintTool

        ' Builds the single-job report from the in-memory JobEdited, so unsaved edits made since
        ' the last load are not reflected, and shows it in the ribbon preview.
        p = New ReportPrintTool(New repJobSingle(JobEdited, Vessel), False)
        p.ShowRibbonPreview()
    End Sub

    Private Sub cbtWorkOrder_Click(sender As Object, e As EventArgs) Handles cbtWorkOrder.Click
        ' Modal: the job dialog waits until work-order selection is closed.
        Dim dlg As New dlgWorkOrderSelect(JobEdited, Vessel)

        dlg.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Only a subset of the job becomes a layout, and nothing is saved here; the layout goes to
    ''' dlgJobLayoutNewEdit in "New" mode. A and M jobs get a layout number in the 0 to 1000 range
    ''' and keep their APN code. Other letters use 1000 to 9999.
    ''' </summary>
    Private Sub cbtSaveLayout_Click(sender As Object, e As EventArgs) Handles cbtSaveLayout.Click
        Dim jobLayout As clsMAJobLayout

        If XtraMessageBox.Show("Save as new job layout?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            jobLayout = New clsMAJobLayout(Vessel.DatabaseConnectionString)

            With jobLayout
                .LayoutTitle = JobEdited.JobTitle
                Select Case JobEdited.JobNumber.Substring(0, 1)
                    Case "A"
                        Call .SetJobLayoutNumberByJobTypeLetter(JobEdited.JobNumber.Substring(0, 1), 0, 1000)
                        .APNCode = JobEdited.APNCode
                    Case "M"
                        Call .SetJobLayoutNumberByJobTypeLetter(JobEdited.JobNumber.Substring(0, 1), 0, 1000)
                        .APNCode = JobEdited.APNCode
                    Case Else
                        Call .SetJobLayoutNumberByJobTypeLetter(JobEdited.JobNumber.Substring(0, 1), 1000, 9999)
                End Select

                .Department = JobEdited.Department

                .Description = JobEdited.Description
                .Incharged = JobEdited.Incharged

                .PeriodType = JobEdited.PeriodType
                .Period = JobEdited.Period

                .RunHoursAlert = JobEdited.RunHoursAlert

                .IsDueWindow = JobEdited.IsDueWindow
                .DueWindowType = JobEdited.DueWindowType
                .DueWindowValue = JobEdited.DueWindowValue
            End With

            ' If no slot is free, the prepared layout object is dropped without being used.
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" & Vessel.ItemStamp, 1, "New") Then
                Dim dlgJobLayoutNewEdit As New dlgJobLayoutNewEdit(jobLayout, Vessel, "New", "JobNewEdit")
                dlgJobLayoutNewEdit.Show(Me)
            Else
                XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub cbtWorkOrdersHistory_Click(sender As Object, e As EventArgs) Handles cbtWorkOrdersHistory.Click
        Dim flagOpenNewWindow As Boolean

        ' ManageFrame runs first so the frame entry exists before Frames is read below.
        flagOpenNewWindow = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGWO" & Vessel.ItemStamp, 1, "View")

        ' When this is the only instance and the frame has no keys yet, an empty "gridWorkOrders"
        ' key is added so the log window has one to read.
        If frmZALVINIA.ZALVINIA.Frames("LOGWO" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGWO" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGWO" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridWorkOrders", New modCls.clsItemSelectedKey("gridWorkOrders", "", False))
        End If

        If flagOpenNewWindow Then
            Dim frmLogWO As frmLogWorkOrders

            ' The work-order log is filtered by this job's number.
            frmLogWO = New frmLogWorkOrders(Vessel, "", JobEdited.JobNumber)

            frmLogWO.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtRescheduleJob_Click(sender As Object, e As EventArgs) Handles cbtRescheduleJob.Click
        Dim dlg As New dlgJobReschedule(JobEdited, Vessel)
        dlg.ShowDialog(Me)
    End Sub

    Private Sub cbtReportsHistory_Click(sender As Object, e As EventArgs) Handles cbtReportsHistory.Click
        Dim flagOpenNewWindow As Boolean

        flagOpenNewWindow = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")

        ' Same pattern as the work-order history, seeding a "gridLR" key for the reports log.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New modCls.clsItemSelectedKey("gridLR", "", False))
        End If

        If flagOpenNewWindow Then
            Dim frmLR As frmLogReports

            ' Opens the reports log filtered to this job number, with source "JobSingle".
            frmLR = New frmLogReports(Vessel, "", JobEdited.JobNumber, False, "JobSingle")

            frmLR.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtJobHistory_Click(sender As Object, e As EventArgs) Handles cbtJobHistory.Click
        Dim flagOpenNewWindow As Boolean

        flagOpenNewWindow = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")

        ' Same seeding pattern for the "gridLC" key of the component log.
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New modCls.clsItemSelectedKey("gridLC", "", False))
        End If

        If flagOpenNewWindow Then
            Dim frmLC As frmLogComponents

            ' The component log is given the job's ItemStamp, not its job number.
            frmLC = New frmLogComponents(Vessel, JobEdited.ItemStamp)

            frmLC.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the job from the database by its ItemStamp, because the old JobEdited object is
    ''' replaced. In Edit mode JobEditedGhost is a second load of the same record; otherwise it is a
    ''' fresh empty job. flagLoadingData stays True while procGetJobData and procSetUpButtons refill
    ''' the form.
    ''' </summary>
    Public Sub RefreshData()
        Dim tmpItemStamp As String

        tmpItemStamp = JobEdited.ItemStamp

        flagLoadingData = True

        JobEdited = New clsMAJob(tmpItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)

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
    ''' Refills the controls from the current JobEdited and JobEditedGhost without reloading either
    ''' from the database.
    ''' </summary>
    Public Sub RefreshDataExcludeReschedule()
        flagLoadingData = True

        procGetJobData()
        procSetUpButtons()

        flagLoadingData = False
    End Sub

    Public Sub CreateWorkOrder()
        Dim workOrder As clsWOWorkOrderHeader

        ' Up to two work-order dialogs may be open for the vessel at once.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" & Vessel.ItemStamp, 2, "New") Then
            ' Any database language other than English, including "Polish", creates the header in
            ' Polish.
            Select Case Vessel.VesselStatus.DBLanguage
                Case "English"
                    workOrder = New clsWOWorkOrderHeader(Vessel, JobEdited.ComponentNumber, "English", False)
                Case "Polish"
                    workOrder = New clsWOWorkOrderHeader(Vessel, JobEdited.ComponentNumber, "Polish", False)
                Case Else
                    workOrder = New clsWOWorkOrderHeader(Vessel, JobEdited.ComponentNumber, "Polish", False)
            End Select

            ' The source is the job number followed by "#", and the department is taken from the
            ' main form's DBSystem.
            workOrder.WorkOrderJobSource = JobEdited.JobNumber & "#"
            workOrder.CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem

            Dim dlg As New dlgWorkOrderNewEdit(workOrder, Vessel, "New", "JobNewEdit")
            dlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
