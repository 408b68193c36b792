' Handles the OK button of the job report dialog. It copies the edited control values into
' JobReportNewEdit, then saves that report as new or edited, depending on flagOpenMode and on the
' report's source: a planned job, an unplanned job or a work order. After a successful save it
' copies attached report files between vessel folders and updates the related job or work order
' record, and a work order can also produce reports for the jobs it lists. JobReportNewEditGhost
' is the baseline for detecting changed confirmations and attachments. It then refreshes the owner
' form named by flagOpenFrom, and the dialog closes only when the save returned 1 and flagCanClose
' is still True.
Imports IXNOVO.ZALVINIAFunctions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class dlgJobReportNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Every branch that saves must leave flagUpdated at exactly 1 for the dialog to close.
    ''' flagCanClose can be cleared by validation or by the advanced report checks. The owner
    ''' refresh further down runs even when nothing was saved.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        ' Stays 0 when no save is attempted, for example when a planned job fails its advanced
        ' report checks. Any value other than 1 keeps the dialog open at the end.
        Dim flagUpdated As Integer = 0
        ' Set only in the planned job edit path, once confirmation is required and a confirm name
        ' is present. It is read after the job has been saved.
        Dim flagEventMAreportConfirm As Boolean = False

        ' In View mode nothing is written. flagUpdated is forced to 1 and the dialog closes
        ' straight away in the Else branch at the bottom.
        If Me.flagOpenMode <> "View" Then
            ' If validation fails, the Else branch at the bottom clears flagCanClose and the
            ' dialog stays open with no save.
            If Me.funValidateControls = True Then
                ' Starts as True. The planned job advanced report checks can later set it to
                ' False, which blocks both the save and the close.
                Me.flagCanClose = True

                'data base
                With JobReportNewEdit
                    .JobTitle = Me.txtTitle.Text
                    If JobReportNewEditGhost.JobTitle <> .JobTitle Then
                    End If
                    ' Only the date part is stored; the time of day from the picker is dropped.
                    .DateTime = Me.dtpDate.DateTime.Date
                    If JobReportNewEditGhost.DateTime <> .DateTime Then
                    End If
                    ' CInt rounds the spin value to the nearest integer and sends halves to the
                    ' even number, so 2.5 hours becomes 2 and 3.5 becomes 4.
                    .RunHours = CInt(Me.spinRunHours.Value)
                    If JobReportNewEditGhost.RunHours <> .RunHours Then
                    End If
                    .WorkOrderPercent = CInt(Me.spinPercentCompleted.Value)
                    If JobReportNewEditGhost.WorkOrderPercent <> .WorkOrderPercent Then
                    End If
                    If JobReportNewEditGhost.ExternalReportFile <> .ExternalReportFile Then
                    End If
                    ' Details is assigned before the source-specific block but compared with the
                    ' ghost only afterwards, so both comparisons see the new text.
                    .Details = Me.txtDescription.Text

                    ' The APN value, the APN result and the critical equipment flag are written
                    ' only for reports from a planned job. Other sources keep whatever these
                    ' properties already held.
                    If Me.flagEditReportSource = "Planned job" Then
                        If JobReportNewEditGhost.APNValue <> .APNValue Then
                        End If
                        ' CSng converts the spin editor's value to the single-precision type of
                        ' APNValue.
                        .APNValue = CSng(Me.spinAPNValue.Value)
                        If JobReportNewEditGhost.APNResult <> .APNResult Then
                        End If
                        .APNResult = Me.cmbAPNResult.Text
                        ' Criticality always comes from the job being reported, not from any
                        ' control on the dialog.
                        .IsCriticalEquipment = JobReported.IsCriticalEquipment
                    End If

                    If JobReportNewEditGhost.Details <> .Details Then
                    End If

                    ' A non-empty confirmed-by label means the report is being confirmed. The
                    ' stamp is applied only when the label differs from the confirm name stored in
                    ' the ghost, so reopening an already confirmed report does not re-stamp it
                    ' with the current user.
                    If Me.txtlblConfirmedBy.Text <> "" Then
                        If JobReportNewEditGhost.LogConfirmName <> txtlblConfirmedBy.Text Then
                            ' The stored confirm name is the current user's signature, not the
                            ' label text. A later comparison with the label may therefore still
                            ' differ.
                            .LogConfirmName = frmZALVINIA.ZALVINIA.User.UserSignature
                            ' The confirm position is stored as is for a Polish database. For an
                            ' English database the position is looked up through clsPosition and
                            ' its English name is stored. For any other DBLanguage value the
                            ' position is left unchanged.
                            Select Case Vessel.VesselStatus.DBLanguage
                                Case "Polish"
                                    .LogConfirmPosition = frmZALVINIA.ZALVINIA.User.Position
                                Case "English"
                                    Dim Pos As New clsPosition
                                    Pos.LoadByPositionPOL(frmZALVINIA.ZALVINIA.User.Position)
                                    .LogConfirmPosition = Pos.PositionEnglish
                            End Select

                            ' Completion follows the confirm name. An empty user signature leaves
                            ' the report incomplete even though the label had text.
                            If .LogConfirmName <> "" Then
                                .IsReportCompleted = True
                            Else
                                .IsReportCompleted = False
                            End If
                        End If
                    Else
                        ' The label is empty here, so this test succeeds only when the ghost had a
                        ' confirm name. That earlier confirmation is then removed and the report
                        ' becomes incomplete again.
                        If JobReportNewEditGhost.LogConfirmName <> txtlblConfirmedBy.Text Then
                            .LogConfirmPosition = ""
                            .LogConfirmName = ""
                            .IsReportCompleted = False
                        End If
                    End If

                End With

                ' After the shared field copy, the work splits by open mode (New or Edit) and then
                ' by report source. Each of the six paths calls UpdateNew or UpdateEdit once on
                ' JobReportNewEdit and treats a return of 1 as success.
                Select Case Me.flagOpenMode
                    'NEW REPORT
                    Case "New"
                        Select Case Me.flagEditReportSource
                            'NEW REPORT FROM PLANNED JOB
                            Case "Planned job"
                                ' When the job defines a file-type advanced report, an attached
                                ' report file is required. Without one, flagCanClose is cleared,
                                ' so no save happens and flagUpdated stays 0.
                                If JobReported.AdvancedReportItemStamp <> "" And JobReported.AdvancedReportType = "File" Then
                                    If JobReportNewEdit.AdvancedReport = "" Then
                                        Me.flagCanClose = False
                                        XtraMessageBox.Show("Advanced report not enclosed!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                End If
                                ' An internal advanced report stores its child data before the
                                ' report itself. Both this check and the one above run, so both
                                ' messages can appear in one click.
                                If JobReportNewEdit.AdvancedReportXml <> "" And JobReportNewEdit.AdvancedReportType = "Internal" Then
                                    If Me.funSaveAdvancedReportInternalChildData() = False Then
                                        Me.flagCanClose = False
                                        XtraMessageBox.Show("Advanced report not filled in properly. Date not selected", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                End If

                                If flagCanClose = True Then
                                    ' UpdateNew runs only if neither advanced report check blocked
                                    ' it. The job's SetDeleteEvent call reacts to any positive
                                    ' result.
                                    flagUpdated = JobReportNewEdit.UpdateNew(False, "")
                                    If flagUpdated > 0 Then frmZALVINIA.SetDeleteEvent(JobReported.ItemStamp)
                                End If

                                ' Only the exact value 1 counts as success here. Any other
                                ' positive result still triggers the SetDeleteEvent call above,
                                ' but skips the file copies and the job update.
                                If flagUpdated = 1 Then

                                    'GUID of report is ItemStamp property of report 
                                    If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "File" Then
                                        ' Attachments are copied by file name from the folder at
                                        ' VesselPathCollection(5) to the one at
                                        ' VesselPathCollection(2), overwriting any existing file.
                                        ' FileInfo.CopyTo throws if the source file is missing,
                                        ' and nothing here catches it, so such an exception leaves
                                        ' the handler after the report row is already saved.
                                        Dim Compl As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                                        Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, True)
                                        If Me.chkExchangeAdvancedReport.Checked = True Then
                                            ' The optional exchange copy goes to the folder at
                                            ' VesselPathCollection(6) under the job's
                                            ' AdvancedReportFile name, not under the report's own
                                            ' file name.
                                            Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(6).Path & JobReported.AdvancedReportFile, True)
                                        End If
                                    End If
                                    If JobReportNewEdit.ExternalReportFile <> "" Then
                                        Dim Compl2 As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                                        Compl2.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, True)
                                    End If

                                    ' A new planned report marks the job as reported, resets
                                    ' AdvanceDiffer to 0 and records this report's run hours and
                                    ' date as the job's last report. It then calls
                                    ' SetDueDatesHours before saving the job.
                                    JobReported.IsReported = True
                                    JobReported.AdvanceDiffer = 0
                                    JobReported.LastReportRunHours = JobReportNewEdit.RunHours
                                    JobReported.LastReportDate = JobReportNewEdit.DateTime
                                    JobReported.SetDueDatesHours(False)
                                    JobReported.UpdateEdit(False, "", False, False, False)

                                Else ' IF NOT UPDATED
                                    XtraMessageBox.Show("Job not reported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                                'NEW REPORT FROM UNPLANNED JOB
                            Case "Unplanned job"
                                ' Unplanned reports skip the advanced report checks and update no
                                ' job record. Only the report and its attachments are saved.
                                flagUpdated = JobReportNewEdit.UpdateNew(False, "")

                                If flagUpdated = 1 Then

                                    'GUID of report is ItemStamp property of report 
                                    If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "File" Then
                                        Dim Compl As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                                        Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, True)
                                    End If
                                    If JobReportNewEdit.ExternalReportFile <> "" Then
                                        Dim Compl2 As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                                        Compl2.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, True)
                                    End If

                                Else ' IF NOT UPDATED
                                    XtraMessageBox.Show("Not reported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                                'NEW REPORT FROM WORK ORDER 
                            Case "Work order"
                                ' A percentage below 100 prompts for completion. For example, at
                                ' 60 % the user sees "Job reported in 60 %. Is work order
                                ' completed ?". Yes raises the report to 100 and marks it
                                ' completed. No keeps 60 and marks it incomplete.
                                If JobReportNewEdit.WorkOrderPercent <> 100 Then
                                    If XtraMessageBox.Show("Job reported in " & JobReportNewEdit.WorkOrderPercent & " %. Is work order completed ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        JobReportNewEdit.WorkOrderPercent = 100
                                        JobReportNewEdit.IsReportCompleted = True
                                        ' These work order values only take effect if the report
                                        ' save succeeds. In that case they are set again from the
                                        ' report's percentage after the save.
                                        WorkOrderReported.PercentCompleted = 100
                                        WorkOrderReported.StatusCompletion = "Completed"
                                        WorkOrderReported.StatusGeneral = "Filed"
                                    Else
                                        JobReportNewEdit.IsReportCompleted = False
                                        WorkOrderReported.StatusCompletion = "Not completed"
                                        WorkOrderReported.StatusGeneral = "Sent"
                                    End If
                                End If

                                flagUpdated = JobReportNewEdit.UpdateNew(False, "")

                                If flagUpdated = 1 Then

                                    'GUID of report is ItemStamp property of report 
                                    If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "File" Then
                                        Dim Compl As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                                        Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, True)
                                    End If
                                    If JobReportNewEdit.ExternalReportFile <> "" Then
                                        Dim Compl2 As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                                        Compl2.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, True)
                                    End If

                                    ' The work order's percentage and statuses are derived from
                                    ' the saved report. At 100 the order becomes Completed and
                                    ' Filed; at, say, 60 it becomes Not completed and Sent.
                                    WorkOrderReported.PercentCompleted = JobReportNewEdit.WorkOrderPercent

                                    If WorkOrderReported.PercentCompleted = 100 Then
                                        WorkOrderReported.StatusCompletion = "Completed"
                                        WorkOrderReported.StatusGeneral = "Filed"
                                    Else
                                        WorkOrderReported.StatusCompletion = "Not completed"
                                        WorkOrderReported.StatusGeneral = "Sent"
                                    End If

                                    WorkOrderReported.UpdateEdit(False, "")

                                    ' A non-empty WorkOrderJobSource means the order was raised
                                    ' for specific jobs. Their numbers are loaded into
                                    ' WorkOrderJobSourceList, and the user is offered to report
                                    ' all of them in one step.
                                    If WorkOrderReported.WorkOrderJobSource <> "" Then
                                        WorkOrderReported.GetWorkOrderJobSourceList()
                                        Dim WOjobSourceList As String = ""
                                        ' Each number is followed by ", ". With two jobs X and Y
                                        ' the prompt reads "Work order relates to jobs: X, Y, .
                                        ' Report this jobs?".
                                        For j As Integer = 0 To WorkOrderReported.WorkOrderJobSourceList.Count - 1
                                            WOjobSourceList = WOjobSourceList & WorkOrderReported.WorkOrderJobSourceList(j).ToString & ", "
                                        Next
                                        If XtraMessageBox.Show("Work order relates to jobs: " & WOjobSourceList & ". Report this jobs?", "Related jobs reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                            For j As Integer = 0 To WorkOrderReported.WorkOrderJobSourceList.Count - 1
                                                ' Each listed job gets its own new report. It copies
                                                ' this report's text, attachments, date, user, run
                                                ' hours and APN data, and takes IsCriticalEquipment
                                                ' and IsConfirmRequired from the job loaded by its
                                                ' number.
                                                Dim NEWRepSub As New clsMALogReportItem(Vessel)
                                                Dim job As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                                                job.LoadByNumber(WorkOrderReported.WorkOrderJobSourceList(j).ToString, True)
                                                Dim flagSubUpdated As Integer = 0
                                                With NEWRepSub
                                                    .JobNumber = WorkOrderReported.WorkOrderJobSourceList(j).ToString
                                                    ' The sub-report's title is the work order report's
                                                    ' number followed by a space and its title, which
                                                    ' links it back to this report.
                                                    .JobTitle = JobReportNewEdit.JobNumber & " " & JobReportNewEdit.JobTitle
                                                    .ComponentNumber = JobReportNewEdit.ComponentNumber
                                                    .ComponentTitle = JobReportNewEdit.ComponentTitle
                                                    .Details = JobReportNewEdit.Details
                                                    .AdvancedReport = JobReportNewEdit.AdvancedReport
                                                    .AdvancedReportType = JobReportNewEdit.AdvancedReportType
                                                    .AdvancedReportXml = JobReportNewEdit.AdvancedReportXml
                                                    .ExternalReportFile = JobReportNewEdit.ExternalReportFile
                                                    .IsCriticalEquipment = job.IsCriticalEquipment
                                                    .DateTime = JobReportNewEdit.DateTime
                                                    .LogUserName = JobReportNewEdit.LogUserName
                                                    .LogUserPosition = JobReportNewEdit.LogUserPosition
                                                    .IsConfirmRequired = job.IsConfirmRequired

                                                    ' A job that needs confirmation gets a half-finished
                                                    ' report (50 %, not completed). Otherwise the report
                                                    ' is stored as 100 % and completed.
                                                    If .IsConfirmRequired = True Then
                                                        .WorkOrderPercent = 50
                                                        .IsReportCompleted = False
                                                    Else
                                                        .WorkOrderPercent = 100
                                                        .IsReportCompleted = True
                                                    End If

                                                    .RunHours = JobReportNewEdit.RunHours
                                                    ' Sub-reports are always stored as planned job
                                                    ' reports, whatever the source of this dialog's
                                                    ' report.
                                                    .ReportSource = "Planned job"

                                                    .APNResult = JobReportNewEdit.APNResult
                                                    .APNValue = JobReportNewEdit.APNValue
                                                    ' APNCode is copied only for job numbers whose first
                                                    ' character is "A" or "M". All other sub-reports
                                                    ' keep the default APN code of a new
                                                    ' clsMALogReportItem.
                                                    Select Case .JobNumber.Substring(0, 1)
                                                        Case "A"
                                                            .APNCode = JobReportNewEdit.APNCode
                                                        Case "M"
                                                            .APNCode = JobReportNewEdit.APNCode
                                                    End Select

                                                    flagSubUpdated = .UpdateNew(False, "")
                                                End With
                                                ' SetDeleteEvent is called for each sub-report that
                                                ' saved with a positive result, using the loaded
                                                ' job's ItemStamp.
                                                If flagSubUpdated > 0 Then frmZALVINIA.SetDeleteEvent(job.ItemStamp)
                                            Next
                                        End If
                                    End If
                                Else ' IF NOT UPDATED

                                    XtraMessageBox.Show("Work order not reported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                        End Select


                    Case "Edit"
                        Select Case Me.flagEditReportSource
                            'EDIT REPORT FROM PLANNED JOB        
                            Case "Planned job"

                                ' These are the same advanced report checks as in the new planned
                                ' report path, and they block the save in the same way.
                                If JobReported.AdvancedReportItemStamp <> "" And JobReported.AdvancedReportType = "File" Then
                                    If JobReportNewEdit.AdvancedReport = "" Then
                                        Me.flagCanClose = False
                                        XtraMessageBox.Show("Advanced report not enclosed!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                End If
                                If JobReportNewEdit.AdvancedReportXml <> "" And JobReportNewEdit.AdvancedReportType = "Internal" Then
                                    If Me.funSaveAdvancedReportInternalChildData() = False Then
                                        Me.flagCanClose = False
                                        XtraMessageBox.Show("Advanced report not filled in properly. Date not selected", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End If
                                End If

                                If flagCanClose = True Then
                                    ' UpdateEdit writes the existing report row. flagUpdated stays
                                    ' 0 when a check cleared flagCanClose.
                                    flagUpdated = JobReportNewEdit.UpdateEdit(False, "")
                                End If

                                If flagUpdated = 1 Then

                                    ' On edit, an attachment is copied only when its file name
                                    ' differs from the ghost's, so a file that was already
                                    ' attached is not copied again. The exchange copy of the new
                                    ' report path is not made here.
                                    If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "File" And JobReportNewEdit.AdvancedReport <> JobReportNewEditGhost.AdvancedReport Then
                                        Dim Compl As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                                        Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, True)
                                    End If
                                    If JobReportNewEdit.ExternalReportFile <> "" And JobReportNewEdit.ExternalReportFile <> JobReportNewEditGhost.ExternalReportFile Then
                                        Dim Compl2 As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                                        Compl2.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, True)
                                    End If

                                    ' For jobs that need confirmation, the job counts as reported
                                    ' only once the report carries a confirm name. Removing the
                                    ' confirmation above sets IsReported back to False.
                                    If JobReported.IsConfirmRequired = True Then
                                        If JobReportNewEdit.LogConfirmName <> "" Then
                                            JobReported.IsReported = True
                                            flagEventMAreportConfirm = True ' Added to send message, to tell confirm user, that requires his confirm this job 
                                        Else
                                            JobReported.IsReported = False
                                        End If
                                    End If

                                    ' Only editing the job's last report moves the job's last
                                    ' report run hours and date. SetDueDatesHours runs after they
                                    ' are assigned.
                                    If JobReportNewEdit.IsLastReport = True Then
                                        JobReported.LastReportRunHours = JobReportNewEdit.RunHours
                                        JobReported.LastReportDate = JobReportNewEdit.DateTime
                                        JobReported.SetDueDatesHours(False)
                                    End If

                                    ' The job is saved on every successful edit, even when neither
                                    ' block above changed it. Here the third argument to
                                    ' UpdateEdit is True, whereas the new report path passes
                                    ' False.
                                    JobReported.UpdateEdit(False, "", True, False, False)

                                    ' SetDeleteEvent is called for the report's ItemStamp, not the
                                    ' job's. This happens only after the confirmed report and the
                                    ' job have both been saved.
                                    If flagEventMAreportConfirm = True Then
                                        'Status has changed, RECORD MANAGEMENT OF REPORTED JOB - user is asked for confirmation
                                        frmZALVINIA.SetDeleteEvent(JobReportNewEdit.ItemStamp)
                                    End If


                                Else ' IF NOT UPDATED

                                    XtraMessageBox.Show("Job report not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                                'EDIT REPORT FROM UNPLANNED JOB        
                            Case "Unplanned job"
                                ' As with new unplanned reports, no checks run and no job is
                                ' updated.
                                flagUpdated = JobReportNewEdit.UpdateEdit(False, "")

                                If flagUpdated = 1 Then

                                    'GUID of report is ItemStamp property of report 
                                    If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "File" And JobReportNewEdit.AdvancedReport <> JobReportNewEditGhost.AdvancedReport Then
                                        Dim Compl As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                                        Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, True)
                                    End If
                                    If JobReportNewEdit.ExternalReportFile <> "" And JobReportNewEdit.ExternalReportFile <> JobReportNewEditGhost.ExternalReportFile Then
                                        Dim Compl2 As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                                        Compl2.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, True)
                                    End If

                                Else ' IF NOT UPDATED
                                    XtraMessageBox.Show("Job report not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                                'EDIT REPORT FROM WORK ORDER 
                            Case "Work order"
                                ' This uses the same completion prompt as the new work order path.
                                ' The choice only reaches the work order if UpdateEdit succeeds.
                                If JobReportNewEdit.WorkOrderPercent <> 100 Then
                                    If XtraMessageBox.Show("Job reported in " & JobReportNewEdit.WorkOrderPercent & " %. Is work order completed ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        JobReportNewEdit.WorkOrderPercent = 100
                                        JobReportNewEdit.IsReportCompleted = True
                                        WorkOrderReported.PercentCompleted = 100
                                        WorkOrderReported.StatusCompletion = "Completed"
                                        WorkOrderReported.StatusGeneral = "Filed"
                                    Else
                                        JobReportNewEdit.IsReportCompleted = False
                                        WorkOrderReported.StatusCompletion = "Not completed"
                                        WorkOrderReported.StatusGeneral = "Sent"
                                    End If
                                End If

                                flagUpdated = JobReportNewEdit.UpdateEdit(False, "")

                                If flagUpdated = 1 Then

                                    'GUID of report is ItemStamp property of report 
                                    If JobReportNewEdit.AdvancedReport <> "" And JobReportNewEdit.AdvancedReportType = "File" And JobReportNewEdit.AdvancedReport <> JobReportNewEditGhost.AdvancedReport Then
                                        Dim Compl As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.AdvancedReport)
                                        Compl.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.AdvancedReport, True)
                                    End If
                                    If JobReportNewEdit.ExternalReportFile <> "" And JobReportNewEdit.ExternalReportFile <> JobReportNewEditGhost.ExternalReportFile Then
                                        Dim Compl2 As New IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path & JobReportNewEdit.ExternalReportFile)
                                        Compl2.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path & JobReportNewEdit.ExternalReportFile, True)
                                    End If

                                    ' The work order's percentage and statuses are taken from the
                                    ' edited report as in the new path. Related jobs are not
                                    ' offered for reporting on edit.
                                    WorkOrderReported.PercentCompleted = JobReportNewEdit.WorkOrderPercent

                                    If WorkOrderReported.PercentCompleted = 100 Then
                                        WorkOrderReported.StatusCompletion = "Completed"
                                        WorkOrderReported.StatusGeneral = "Filed"
                                    Else
                                        WorkOrderReported.StatusCompletion = "Not completed"
                                        WorkOrderReported.StatusGeneral = "Sent"
                                    End If

                                    WorkOrderReported.UpdateEdit(False, "")

                                Else ' IF NOT UPDATED

                                    XtraMessageBox.Show("Work order not reported.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                        End Select

                End Select

                ' The owner refresh runs whenever validation passed, even if the save failed or
                ' was blocked. Owner must have the type matching flagOpenFrom, because TryCast
                ' otherwise yields Nothing and the call fails.
                Select Case Me.flagOpenFrom
                    Case "JobNewEdit"
                        'RefreshData Command
                        TryCast(Me.Owner, dlgJobNewEdit).RefreshData()
                        ' After refreshing, the owner's job object is saved with UpdateEdit.
                        TryCast(Me.Owner, dlgJobNewEdit).JobEdited.UpdateEdit(False, "", False, False, False)
                    Case "WorkOrderNewEdit"
                        'RefreshData Command
                        TryCast(Me.Owner, dlgWorkOrderNewEdit).RefreshWorkOrderData()
                        ' The owner's work order header is likewise saved after its data is
                        ' reloaded.
                        TryCast(Me.Owner, dlgWorkOrderNewEdit).WorkOrderHeaderEdited.UpdateEdit(False, "")
                    Case "LogReports"
                        'RefreshData Command
                        TryCast(Me.Owner, frmLogReports).RefreshData(frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridLR").ItemKey, "Edit")
                    Case "Reminder"
                        'RefreshData Command
                        TryCast(Me.Owner, frmReminder).RefreshDataReports(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridReports").ItemKey, "Edit")
                    ' Nothing is refreshed when the dialog was opened from AlertControl.
                    Case "AlertControl"
                    Case "EventsManager"
                        ' Every open form captioned "Events" is reloaded. Each one must be a
                        ' frmEventsManager, or CType throws.
                        For i As Integer = 0 To Application.OpenForms.Count - 1
                            If Application.OpenForms(i).Text = "Events" Then
                                CType(Application.OpenForms(i), frmEventsManager).ReloadData()
                            End If
                        Next
                End Select

                ' The dialog closes only when no check blocked the save and the save returned
                ' exactly 1. Otherwise it stays open with its values, and the user can correct
                ' them and press OK again.
                If flagCanClose = True And flagUpdated = 1 Then Me.Close()

            Else
                ' Validation failed, so the dialog stays open and nothing is saved or refreshed.
                Me.flagCanClose = False
            End If
        Else
            Me.flagCanClose = True
            ' This branch is reached only in View mode. Setting flagUpdated to 1 matches the
            ' success value the save paths use.
            flagUpdated = 1
            Me.Close()
        End If
    End Sub


End Class
