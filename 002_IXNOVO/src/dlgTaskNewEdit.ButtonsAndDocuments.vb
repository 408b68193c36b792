' Handles the task dialog's action buttons, its in-progress animation timer and its document and
' enclosure buttons. Each action works either on one task, TaskEdited, or, when flagEditSerie is
' True, on every task of a series held in TasksEdited. It turns the integer codes returned by the
' task methods into message boxes. After a successful action the handlers call procRefreshData and
' then procSetUpButtons with the keys selected in the items, enclosures and documents grids. Those
' keys come from the frame "TADLGSerie" for a series, or from "TADLG" plus
' flagOwnerVesselItemStamp for a single task. The OK handler also uses flagOpenFrom to decide
' which caller's grid is marked for refresh and whether the dialog closes.
Imports DevExpress.XtraEditors

Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Buttons"
    ''' <summary>
    ''' Saves the form's values into the task or tasks, then reports the outcome according to the
    ''' caller named in flagOpenFrom. In View mode nothing is saved: the form is allowed to close
    ''' and is closed at once, before any result handling.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        ' -3 means no save has run. Example: three checked vessels whose updates return 1, 0, 1
        ' leave ResultOK at 1, then 0, then still 0, so "Database not updated !" is shown.
        Dim ResultOK As Integer = -3
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
            Exit Sub
        Else
            ' If validation fails, ResultOK stays -3, which no case below handles, so no message
            ' appears and the form stays open.
            If Me.funValidateControls Then
                Select Case flagEditSerie
                    Case True
                        ' Counted in a separate first pass because the clipping text set below
                        ' depends on the total before any task is updated.
                        Dim VesselChecked As Integer = 0
                        Dim MoreThanOneVesselChecked As Boolean = False
                        For I = 0 To Me.cmbVessels.Properties.Items.Count - 1
                            If Me.cmbVessels.Properties.Items.Item(I).CheckState = CheckState.Checked Then VesselChecked += 1
                        Next
                        If VesselChecked > 1 Then MoreThanOneVesselChecked = True
                        For I = 0 To Me.cmbVessels.Properties.Items.Count - 1
                            If Me.cmbVessels.Properties.Items.Item(I).CheckState = CheckState.Checked Then
                                ' The checked item's Value is the vessel IMO, which serves as the
                                ' key into TasksEdited, so each checked vessel gets its own task
                                ' object.
                                Dim aVesselIMO As String = DirectCast(Me.cmbVessels.Properties.Items.Item(I), DevExpress.XtraEditors.Controls.ListBoxItem).Value.ToString
                                With Me.TasksEdited.Item(aVesselIMO)
                                    .Title = Me.txtTaskTitle.Text
                                    .Description = Me.txtTaskDescription.Text
                                    ' Any urgency text other than these two leaves IsUrgent as it
                                    ' was.
                                    Select Case Me.cmbTaskUrgency.Text
                                        Case "Urgent" : .IsUrgent = True
                                        Case "Not urgent" : .IsUrgent = False
                                    End Select
                                    .IsPrivate = Me.chkIsTaskPrivate.Checked
                                    ' .Date drops the time of day from the date editors, here and
                                    ' for the due date.
                                    .DateCreated = Me.dtpTaskCreatedDate.DateTime.Date
                                    .DateDue = Me.dtpTaskDueDate.DateTime.Date
                                    ' Clipping is set only when more than one vessel is checked.
                                    ' It is the created date as CStr renders it, then " - ", then
                                    ' the title; with a single vessel the existing clipping is
                                    ' kept.
                                    If MoreThanOneVesselChecked Then .Clipping = CStr(.DateCreated) & " - " & .Title
                                    ' The first failing vessel's result is kept; otherwise the
                                    ' last checked vessel's result reaches the message switch below.
                                    Dim ResultVessel As Integer = .Update(frmZALVINIA.ZALVINIA.DBSystem, True, "")
                                    If ResultOK = -3 OrElse ResultOK = 1 Then ResultOK = ResultVessel
                                End With
                            End If
                        Next
                        ' Switching to Edit mode happens before the result is examined, so the
                        ' dialog is in Edit mode even when the update failed.
                        flagOpenMode = "Edit"
                        procRefreshData(False, True)
                        ' The series dialog keeps its grid selections under the fixed frame key
                        ' "TADLGSerie".
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey,
                                         frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                         frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    ' Single task: the same fields are written except Clipping, and Update gets
                    ' False where the series branch passes True.
                    Case False
                        With Me.TaskEdited
                            .Title = Me.txtTaskTitle.Text
                            .Description = Me.txtTaskDescription.Text
                            Select Case Me.cmbTaskUrgency.Text
                                Case "Urgent" : .IsUrgent = True
                                Case "Not urgent" : .IsUrgent = False
                            End Select
                            .IsPrivate = Me.chkIsTaskPrivate.Checked
                            .DateCreated = Me.dtpTaskCreatedDate.DateTime.Date
                            .DateDue = Me.dtpTaskDueDate.DateTime.Date
                            ResultOK = .Update(frmZALVINIA.ZALVINIA.DBSystem, False, "")
                        End With
                        flagOpenMode = "Edit"
                        procRefreshData(False, True)
                        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                End Select
            End If
        End If
        ' Every non-View path reaches this point. A result of -3, from failed validation or no
        ' checked vessel, matches no case and does nothing. The failure cases show a message and
        ' set MustRefresh to False, leaving the dialog open.
        Select Case flagOpenFrom
            Case "TasksManager"
                ' From the tasks manager, success only marks its task grid for refresh and allows
                ' closing; the form is not closed here.
                Select Case ResultOK
                    Case 1
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh = True
                        Me.flagCanClose = True
                    Case 0
                        XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh = False
                    Case -1
                        XtraMessageBox.Show("Task with specified number already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh = False
                    Case -2
                        XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("TasksManager").ItemSelectedKeys("dbgTasks").MustRefresh = False
                End Select
            Case "Reminder"
                Select Case ResultOK
                    Case 1
                        ' The reminder frame is keyed by "REMIND" plus the same owner stamp used
                        ' for the task dialog frames, and on success the dialog closes.
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = True
                        Me.flagCanClose = True
                        Me.Close()
                    Case 0
                        XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = False
                    Case -1
                        XtraMessageBox.Show("Task with specified number already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = False
                    Case -2
                        XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = False
                End Select
            Case "EventsManager"
                Select Case ResultOK
                    Case 1
                        ' Every open form titled "Events" is cast to frmEventsManager and
                        ' reloaded. An exception from the cast or the reload is caught and
                        ' ignored, so the loop continues and the dialog still closes.
                        For I = 0 To System.Windows.Forms.Application.OpenForms.Count - 1
                            Try
                                If System.Windows.Forms.Application.OpenForms(I).Text = "Events" Then
                                    DirectCast(System.Windows.Forms.Application.OpenForms(I), frmEventsManager).ReloadData()
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                        Me.flagCanClose = True
                        Me.Close()
                    Case 0
                        XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = False
                    Case -1
                        XtraMessageBox.Show("Task with specified number already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = False
                    Case -2
                        XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        frmZALVINIA.ZALVINIA.Frames("REMIND" & flagOwnerVesselItemStamp).ItemSelectedKeys("gridTasks").MustRefresh = False
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' After a Yes, forwards the single task or every task of the series and maps the return code
    ''' to a message. Codes 0 to -4 each have their own message, and a No only reports that nothing
    ''' was forwarded.
    ''' </summary>
    Private Sub cbtTaskForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtTaskForward.Click
        ' -5 survives only for an empty series, where the loop does not run; no case shows
        ' anything for it.
        Dim ResultForward As Integer = -5
        If XtraMessageBox.Show("Forward task to realization ? It may take few seconds if some e-mails will be sending.", "",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Select Case flagEditSerie
                Case True
                    For I = 0 To Me.TasksEdited.Count - 1
                        ' Every task is forwarded; the first failing return value, or else the
                        ' last one, decides the message.
                        Dim ResultTask As Integer = Me.TasksEdited.ElementAt(I).Value.ForwardToRealization(frmZALVINIA.ZALVINIA.DBSystem)
                        ' Example: results 1, -2, 0 give 1, then -2, then -2 kept, so the message
                        ' about the confirmation user is shown.
                        If I = 0 OrElse ResultForward = 1 Then ResultForward = ResultTask
                    Next
                Case False
                    ResultForward = Me.TaskEdited.ForwardToRealization(frmZALVINIA.ZALVINIA.DBSystem)
            End Select
            Select Case ResultForward
                ' Refresh and button set-up run only when the combined result is 1. After any
                ' failure the grids are left as they were, even if earlier tasks of the series
                ' returned 1.
                Case 1
                    procRefreshData(False, True)
                    Select Case flagEditSerie
                        Case True
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey,
                                             frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                             frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                        Case False
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                             frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                             frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    End Select
                Case 0
                    XtraMessageBox.Show("Save task before forwarding.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case -1
                    XtraMessageBox.Show("Not all users for realization were defined properly.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case -2
                    XtraMessageBox.Show("User for confirmation must be defined.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case -3
                    XtraMessageBox.Show("Not all users for notification were defined properly.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case -4
                    XtraMessageBox.Show("Undefined error.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Else
            XtraMessageBox.Show("Task not forwarded.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' After a Yes, opens dlgTaskSendBack modally in BackToOwner mode. Once it closes, the handler
    ''' reads this form's flagSendBackToOwnerResultIsSent and the reason in
    ''' flagSendBackToOwnerResultSentReason. BackToOwner runs only when that flag is True.
    ''' </summary>
    Private Sub cbtTaskBackToOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtTaskBackToOwner.Click
        ' -1 is left only when the series is empty. Only codes 1 and 0 are handled below, so any
        ' other code shows no message.
        Dim ResultBackToOwner As Integer = -1
        If XtraMessageBox.Show("Send back to task owner ? It may take few seconds if some e-mails will be sending.", "",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim dlgTS As New dlgTaskSendBack
            dlgTS.Owner = Me
            dlgTS.flagSendingBackMode = "BackToOwner"
            dlgTS.Language = Vessel.VesselStatus.DBLanguage
            dlgTS.ShowDialog()
            Select Case flagSendBackToOwnerResultIsSent
                Case True
                    Select Case flagEditSerie
                        Case True
                            For I = 0 To Me.TasksEdited.Count - 1
                                ' The same reason goes to every task in the series. The first
                                ' failing return value, or else the last one, decides the message.
                                Dim ResultTask As Integer = Me.TasksEdited.ElementAt(I).Value.BackToOwner(frmZALVINIA.ZALVINIA.DBSystem, flagSendBackToOwnerResultSentReason)
                                If I = 0 OrElse ResultBackToOwner = 1 Then ResultBackToOwner = ResultTask
                            Next
                        Case False
                            ResultBackToOwner = Me.TaskEdited.BackToOwner(frmZALVINIA.ZALVINIA.DBSystem, flagSendBackToOwnerResultSentReason)
                    End Select
                    Select Case ResultBackToOwner
                        Case 1
                            procRefreshData(False, True)
                            Select Case flagEditSerie
                                Case True
                                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                                Case False
                                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                            End Select
                        Case 0
                            XtraMessageBox.Show("Save task before sending back.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                Case False
                    XtraMessageBox.Show("Task not sent back to owner. Operatin canceled by user.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        Else
            XtraMessageBox.Show("Task not sent back to owner.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the send-back-to-owner handler in BackToRealization mode, reading
    ''' flagSendBackToRealizationResultIsSent and its reason after the modal dialog closes.
    ''' </summary>
    Private Sub cbtBackToRealization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtBackToRealization.Click
        Dim ResultBackToRealization As Integer = -1
        If XtraMessageBox.Show("Send back to realization ? It may take few seconds if some e-mails will be sending.", "",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim dlgTS As New dlgTaskSendBack
            dlgTS.Owner = Me
            dlgTS.flagSendingBackMode = "BackToRealization"
            dlgTS.Language = Vessel.VesselStatus.DBLanguage
            dlgTS.ShowDialog()
            Select Case flagSendBackToRealizationResultIsSent
                Case True
                    Select Case flagEditSerie
                        Case True
                            For I = 0 To Me.TasksEdited.Count - 1
                                Dim ResultTask As Integer = Me.TasksEdited.ElementAt(I).Value.BackToRealization(frmZALVINIA.ZALVINIA.DBSystem, flagSendBackToRealizationResultSentReason)
                                ' The first result is always taken; after that only a 1 is
                                ' overwritten. Example: 1, 1, 0 ends at 0 and shows the save-first
                                ' message.
                                If I = 0 OrElse ResultBackToRealization = 1 Then ResultBackToRealization = ResultTask
                            Next
                        Case False
                            ResultBackToRealization = Me.TaskEdited.BackToRealization(frmZALVINIA.ZALVINIA.DBSystem, flagSendBackToRealizationResultSentReason)
                    End Select
                    Select Case ResultBackToRealization
                        Case 1
                            procRefreshData(False, True)
                            Select Case flagEditSerie
                                Case True
                                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                                Case False
                                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                                     frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                            End Select
                        ' As in the owner path, only 1 and 0 are handled; other codes show
                        ' nothing.
                        Case 0
                            XtraMessageBox.Show("Save task before sending back.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                Case False
                    XtraMessageBox.Show("Task not sent back to realization. Operatin canceled by user.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        Else
            XtraMessageBox.Show("Task not sent back to realization.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
#Region "Controls"
    ''' <summary>
    ''' Animates the status picture of task item rows. Each tick puts the same imlInProgress frame
    ''' into every row whose TaskItemStatus text is "In progress", then advances to the next frame.
    ''' </summary>
    Private Sub timInProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timInProgress.Tick
        With Me
            ' The loop variable is the form field flagInProgressRow, so after each tick it holds
            ' the grid's row count.
            For .flagInProgressRow = 0 To .dbgTaskItems.Rows.Count - 1
                If .dbgTaskItems.Rows(.flagInProgressRow).Cells("TaskItemStatus").Value.ToString = "In progress" Then .dbgTaskItems.Rows(.flagInProgressRow).Cells("StatusPicture").Value = .imlInProgress.Images(.flagInProgressPicture)
            Next
            .flagInProgressPicture += 1
            ' Frames cycle through indexes 0 to 7, so imlInProgress needs at least eight images.
            ' After frame 7 the index becomes 8 and is reset to 0.
            If .flagInProgressPicture = 8 Then .flagInProgressPicture = 0
        End With
    End Sub
#End Region
#Region "Enclosures and documents"
    Private Sub cbtNewEnclosure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNewEnclosure.Click
        procNewEnclosure()
    End Sub
    ''' <summary>
    ''' Opens the enclosure dialog in New mode with an empty enclosure stamp, then refreshes the
    ''' data and sets up the buttons whatever the dialog did.
    ''' </summary>
    Private Sub procNewEnclosure()
        Dim dlg As New dlgTaskEnclosureNewEdit
        dlg.flagOpenMode = "New"
        dlg.flagTAEnclosureItemStamp = ""
        Select Case flagEditSerie
            Case True
                ' A series has no single task number, so the dialog gets the placeholder
                ' "******-TA-****" together with flagEditSerie = True; a single task passes its
                ' own TANumber.
                dlg.flagTANumber = "******-TA-****"
                dlg.flagEditSerie = True
                dlg.Owner = Me
            Case False
                dlg.flagTANumber = TaskEdited.TANumber
                dlg.Owner = Me
        End Select
        dlg.ShowDialog()
        procRefreshData(True, True)
        Select Case flagEditSerie
            Case True
                ' The selected keys are read after the refresh, from the series frame or the
                ' owner-stamped frame to match the edit mode.
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case False
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                                 frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select
    End Sub
    Private Sub cbtNewDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtNewDocument.Click
        procNewDocument()
    End Sub
    ''' <summary>
    ''' Unlike the enclosure path, this one has no series branch: it always uses TaskEdited and the
    ''' "TADLG" plus owner stamp frame. The dialog gets the mode, the task, the currently selected
    ''' document key and the vessel.
    ''' </summary>
    Private Sub procNewDocument()
        Dim dlg As New dlgTaskDocumentNewEdit("New", Me.TaskEdited,
                                               frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey,
                                               Me.Vessel)
        ' Shown with this form as owner. Afterwards the data and buttons are refreshed regardless
        ' of the dialog's result.
        dlg.ShowDialog(Me)
        procRefreshData(True, True)
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
    End Sub

    Private Sub cbtEditDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtEditDocument.Click
        procEditDocument()
    End Sub
    ''' <summary>
    ''' Same flow as procNewDocument but in Edit mode, so the selected document key names the
    ''' document being edited.
    ''' </summary>
    Private Sub procEditDocument()
        Dim dlg As New dlgTaskDocumentNewEdit("Edit", Me.TaskEdited,
                                               frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey,
                                               Me.Vessel)
        dlg.ShowDialog(Me)
        procRefreshData(True, True)
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
    End Sub

    Private Sub cbtDeleteDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtDeleteDocument.Click
        procDeleteDocument()
    End Sub
    ''' <summary>
    ''' Deletes the document whose key is selected in the documents grid of the "TADLG" plus owner
    ''' stamp frame, after a Yes. A No only shows "Document not deleted.".
    ''' </summary>
    Private Sub procDeleteDocument()
        Dim ResultDelete As Integer = -5
        If XtraMessageBox.Show("Delete selected document?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' A document flagged IsNew is only dropped from the in-memory collection, with
            ' Remove's Boolean mapped to 1 or 0. A stored document goes through UpdateDelete
            ' instead.
            If TaskEdited.TADocuments.TADocumentsCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey).IsNew = True Then
                Select Case Me.TaskEdited.TADocuments.TADocumentsCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    Case True
                        ResultDelete = 1
                    Case False
                        ResultDelete = 0
                End Select
            Else
                ' The message below follows UpdateDelete's code. The entry is dropped from the
                ' collection only when UpdateDelete succeeds.
                ResultDelete = TaskEdited.TADocuments.TADocumentsCollection.Item(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey).UpdateDelete(False, "")
                If ResultDelete = 1 Then Me.TaskEdited.TADocuments.TADocumentsCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            End If
            Select Case ResultDelete
                ' Codes -2 and -1 show no message and leave the grids untouched.
                Case -2
                Case -1
                Case 0
                    XtraMessageBox.Show("Document not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case 1
                    XtraMessageBox.Show("Document deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The selected key is cleared before refreshing, so procSetUpButtons receives
                    ' an empty document key rather than the deleted one.
                    frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey = ""
                    procRefreshData(True, True)
                    procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey,
                         frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                ' -3 gets the same message as 0, while -4 is reported as a connection error.
                Case -3
                    XtraMessageBox.Show("Document not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -4
                    XtraMessageBox.Show("Connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        Else
            XtraMessageBox.Show("Document not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Like the other document buttons, the click handler only calls the matching proc.
    ''' </summary>
    Private Sub cbtViewDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtViewDocument.Click
        procViewDocument()
    End Sub
#End Region
End Class
