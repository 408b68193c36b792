' Edits one item of a task and writes the entered values back to the task objects held by the
' owning dlgTaskNewEdit. It works either on that owner's single task or, in series mode, on the
' same item of every task in the owner's series, calling Update on each task that is not new. On
' load the form scales fonts for the screen DPI, picks the spell-checker culture, fills the
' position and signature lookups from the database, copies the item's values into the controls and
' then decides which controls may change. procRefreshData must run before procSetUpButtons,
' because it may switch flagOpenMode to "View" when the task has not yet reached this item's
' stage. flagLoadingData brackets the loading so the signature handler leaves the stored mail
' address alone, and flagCanClose tells the closing handler whether OK was pressed.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports System.Globalization

''' <summary>
''' Shown as an owned dialog of dlgTaskNewEdit; the caller sets flagOpenMode, flagEditSerie,
''' flagTAItemCount, flagVesselsDatabaseConnectionString and Language before showing it, and every
''' refresh re-reads the owner's task objects through Me.Owner.
''' </summary>
Public Class dlgTaskItemNewEdit
    '
    '*** FLAGS ***
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' True only while procRefreshData copies the item into the controls, so that
    ''' cmbOwnerSignature_EditValueChanged does not replace the stored mail address with the one
    ''' looked up for the signature.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Compared against "New", "Edit" and "View"; procRefreshData can force it to "View", and
    ''' "View" makes OK close without writing anything and makes FormClosing skip its splash logic.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' False edits MyOwnerTask alone; True edits the same item position in every task of
    ''' MyOwnerTasksEdited, with the first task supplying the values shown.
    ''' </summary>
    Public flagEditSerie As Boolean = False
    Public flagTANumber As String
    Public flagTAItemItemStamp As String
    '
    Dim flagSequenceTaskItem As Integer
    ''' <summary>
    ''' Zero-based index of the edited item inside TAItems.TAItemsCollection; the same index is used
    ''' for the single task and for every task of a series.
    ''' </summary>
    Public flagTAItemCount As Integer
    ''' <summary>
    ''' When empty, the position and signature lookups keep their previous data source, and no user
    ''' lookup is made for the mail address.
    ''' </summary>
    Public flagVesselsDatabaseConnectionString As String
    ''' <summary>
    ''' Only "Polish" and "English" change the spell-checker culture; any other value keeps the
    ''' culture it already has.
    ''' </summary>
    Public Language As String
    '
    '*** MODULE VARIABLES ***
    Public MyOwnerTask As clsTAHeader
    ''' <summary>
    ''' SortedList orders tasks by key, so ElementAt(0) used throughout is the task with the lowest
    ''' key, and it alone supplies the displayed values and the SequenceActual used for status.
    ''' </summary>
    Public MyOwnerTasksEdited As New SortedList(Of String, clsTAHeader)
    Public MyOwnerFormDialog As dlgTaskNewEdit
    '
    Private Sub dlgTaskItemNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        '
        '*** FORM PROCEDURES ***
        '
        If flagOpenMode <> "View" Then
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters here: fonts are scaled and the culture is chosen before procRefreshData loads
    ''' the data and procSetUpButtons applies the access rules.
    ''' </summary>
    Private Sub dlgTaskItemNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        '*** FORM PROCEDURES ***
        '
        ' DPI adjustment
        '
        Dim g As Graphics = Me.CreateGraphics()
        '
        If g.DpiX = 96 Then
            '
            '100%
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            ' At the standard 96 DPI the sizes from the designer are kept and only the status
            ' label is made bold.
            lblTaskStatus.Font = New Font(lblTaskStatus.Font.FontFamily, lblTaskStatus.Font.Size, FontStyle.Bold)
        Else
            '125%
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            '
            cmbTaskOwnerPosition.Font = New Font(cmbTaskOwnerPosition.Font.FontFamily, cmbTaskOwnerPosition.Font.Size * 100 / g.DpiX)
            txtMailAddress.Font = New Font(txtMailAddress.Font.FontFamily, txtMailAddress.Font.Size * 100 / g.DpiX)
            cmbOwnerSignature.Font = New Font(cmbOwnerSignature.Font.FontFamily, cmbOwnerSignature.Font.Size * 100 / g.DpiX)
            txtTaskItemComments.Font = New Font(txtTaskItemComments.Font.FontFamily, txtTaskItemComments.Font.Size * 100 / g.DpiX)
            chkIsCompleted.Font = New Font(chkIsCompleted.Font.FontFamily, chkIsCompleted.Font.Size * 100 / g.DpiX)
            chkMailNotification.Font = New Font(chkMailNotification.Font.FontFamily, chkMailNotification.Font.Size * 100 / g.DpiX)
            dtpCompletionDate.Font = New Font(dtpCompletionDate.Font.FontFamily, dtpCompletionDate.Font.Size * 100 / g.DpiX)
            lblCompletedBy.Font = New Font(lblCompletedBy.Font.FontFamily, lblCompletedBy.Font.Size * 100 / g.DpiX)
            lblTaskRealizationKind.Font = New Font(lblTaskRealizationKind.Font.FontFamily, lblTaskRealizationKind.Font.Size * 100 / g.DpiX)
            lblTaskStatus.Font = New Font(lblTaskStatus.Font.FontFamily, lblTaskStatus.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            '
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was needed only to read DpiX and is released once the fonts are set.
        g.Dispose()
        '
        flagCanClose = False
        ' SpellCheckerPOL keeps its name but gets the English culture when Language is "English".
        Select Case Language
            Case "Polish"
                Dim culture As CultureInfo = New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture
            Case "English"
                Dim culture As CultureInfo = New CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
        End Select
        '
        Call procRefreshData()
    End Sub
    ''' <summary>
    ''' Copies the edited item into the controls; Me.Owner must be a dlgTaskNewEdit, because the
    ''' TryCast result is used without a check and the collection index flagTAItemCount must exist
    ''' in the task's items.
    ''' </summary>
    Private Sub procRefreshData()
        '
        '*** FORM PROCEDURES ***
        '
        flagLoadingData = True
        ' Clears error marks left by an earlier pass, since funIsInvalidField treats any stored
        ' error text as a failure.
        provErrEntry.ClearErrors()
        MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)
        '
        Call procRefreshCmbTaskOwnerPosition()
        '
        Select Case flagEditSerie
            Case False
                '
                ' *** EDIT SINGLE TASK ***
                '
                MyOwnerTask = MyOwnerFormDialog.TaskEdited
                ' MaxValue of today keeps the completion date from being set in the future.
                dtpCompletionDate.Properties.MaxValue = Date.Today
                ' Loads the signature list for the item's displayed position before
                ' cmbOwnerSignature receives the stored signature, so that value can be found in
                ' the list.
                Call procRefreshCmbTaskOwnerSignature(MyOwnerTask.TAItems.TAItemsCollection(flagTAItemCount).OwnerPositionDisplayed)
                '
                Dim TAItemEdited As clsTAItem = MyOwnerTask.TAItems.TAItemsCollection(flagTAItemCount)
                ' An item type outside these four leaves the label text and flagSequenceTaskItem
                ' as they were from the last load.
                Select Case TAItemEdited.Type
                    Case "FRM"
                        lblTaskRealizationKind.Text = "Creation"
                        flagSequenceTaskItem = 1
                    Case "TOO"
                        lblTaskRealizationKind.Text = "Realization"
                        flagSequenceTaskItem = 2
                    Case "CON"
                        lblTaskRealizationKind.Text = "Confirmation"
                        flagSequenceTaskItem = 3
                    Case "NOT"
                        lblTaskRealizationKind.Text = "Notification"
                        flagSequenceTaskItem = 3
                End Select
                ' Setting the position raises cmbTaskOwnerPosition_EditValueChanged, which reloads
                ' the signature list from the combo's displayed text before the signature is set
                ' on the next lines.
                cmbTaskOwnerPosition.EditValue = TAItemEdited.OwnerPosition
                lblTaskStatus.Text = TAItemEdited.Status
                cmbOwnerSignature.EditValue = TAItemEdited.OwnerSignature
                chkMailNotification.Checked = TAItemEdited.IsMailNotified
                txtMailAddress.Text = TAItemEdited.MailAddress
                ' Any status other than "Completed" shows the box unchecked and puts today's date
                ' in the picker, so a later tick starts from today.
                If TAItemEdited.Status = "Completed" Then
                    chkIsCompleted.Checked = True
                    dtpCompletionDate.DateTime = TAItemEdited.DateType
                Else
                    chkIsCompleted.Checked = False
                    dtpCompletionDate.DateTime = Date.Today
                End If
                ' Runs after chkIsCompleted is set, so the stored CompletedBy replaces whatever
                ' chkIsCompleted_CheckedChanged wrote into the label while the box changed.
                lblCompletedBy.Text = TAItemEdited.CompletedBy
                txtTaskItemComments.Text = TAItemEdited.Comments
                '
                TAItemEdited = Nothing
                ' Locks the item while the task sits between stages; with SequenceActual 2 and a
                ' CON item (stage 3), 2 > 1 and 2 < 3, so the form opens in view mode. At
                ' SequenceActual 1 the lock never applies, and a FRM item (stage 1) is never
                ' locked.
                If MyOwnerTask.SequenceActual > 1 AndAlso MyOwnerTask.SequenceActual < flagSequenceTaskItem Then
                    flagOpenMode = "View"
                    XtraMessageBox.Show(Me, "Task in realization. Edition not allowed yet.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Case True
                '
                ' *** EDIT SERIE OF TASKS ***
                '
                MyOwnerTasksEdited = MyOwnerFormDialog.TasksEdited
                dtpCompletionDate.Properties.MaxValue = Date.Today
                Call procRefreshCmbTaskOwnerSignature(MyOwnerTasksEdited.ElementAt(0).Value.TAItems.TAItemsCollection(flagTAItemCount).OwnerPositionDisplayed)
                '
                Dim TaskItemEdited As clsTAItem = MyOwnerTasksEdited.ElementAt(0).Value.TAItems.TAItemsCollection(flagTAItemCount)
                Select Case TaskItemEdited.Type
                    Case "FRM"
                        lblTaskRealizationKind.Text = "Creation"
                        flagSequenceTaskItem = 1
                    Case "TOO"
                        lblTaskRealizationKind.Text = "Realization"
                        flagSequenceTaskItem = 2
                    Case "CON"
                        lblTaskRealizationKind.Text = "Confirmation"
                        flagSequenceTaskItem = 3
                    Case "NOT"
                        lblTaskRealizationKind.Text = "Notification"
                        flagSequenceTaskItem = 3
                End Select
                cmbTaskOwnerPosition.EditValue = TaskItemEdited.OwnerPosition
                lblTaskStatus.Text = TaskItemEdited.Status
                cmbOwnerSignature.EditValue = TaskItemEdited.OwnerSignature
                chkMailNotification.Checked = TaskItemEdited.IsMailNotified
                txtMailAddress.Text = TaskItemEdited.MailAddress
                If TaskItemEdited.Status = "Completed" Then
                    chkIsCompleted.Checked = True
                    dtpCompletionDate.DateTime = TaskItemEdited.DateType
                Else
                    chkIsCompleted.Checked = False
                    dtpCompletionDate.DateTime = Date.Today
                End If
                lblCompletedBy.Text = TaskItemEdited.CompletedBy
                txtTaskItemComments.Text = TaskItemEdited.Comments
                '
                TaskItemEdited = Nothing
                ' Same stage lock as in single mode, judged only on the first task of the series.
                If MyOwnerTasksEdited.ElementAt(0).Value.SequenceActual > 1 AndAlso MyOwnerTasksEdited.ElementAt(0).Value.SequenceActual < flagSequenceTaskItem Then
                    flagOpenMode = "View"
                    XtraMessageBox.Show("Task in realization. Edition not allowed yet.")
                End If
        End Select
        ' Loading ends here, so later signature changes made by the user fill in the mail address
        ' again.
        flagLoadingData = False
        Call procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Sets which controls may change from the open mode and from who owns and opened the task and
    ''' the item; it reads the owner's data afresh, so it depends on procRefreshData having run and
    ''' possibly set "View".
    ''' </summary>
    Private Sub procSetUpButtons()
        '
        '*** FORM PROCEDURES ***
        '
        MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)
        '
        Select Case flagEditSerie
            Case False
                '
                ' *** EDIT SINGLE TASK ***
                '
                MyOwnerTask = MyOwnerFormDialog.TaskEdited
                ' Single mode handles only "Edit" and "View"; with "New" the controls keep the
                ' state they already had.
                Select Case flagOpenMode
                    Case "Edit"
                        ' When the task's owner position matches its opener position, every field
                        ' can be edited, with the mail address and completion date following their
                        ' check boxes.
                        If MyOwnerTask.OwnerPosition = MyOwnerTask.OpenerPosition Then
                            cmbTaskOwnerPosition.Enabled = True
                            cmbOwnerSignature.ReadOnly = False
                            chkMailNotification.Enabled = True
                            Select Case chkMailNotification.Checked
                                Case True
                                    txtMailAddress.ReadOnly = False
                                Case False
                                    txtMailAddress.ReadOnly = True
                            End Select
                            chkIsCompleted.Enabled = True
                            Select Case chkIsCompleted.Checked
                                Case True
                                    dtpCompletionDate.Enabled = True
                                Case False
                                    dtpCompletionDate.Enabled = False
                            End Select
                            txtTaskItemComments.ReadOnly = False
                        ElseIf MyOwnerTask.TAItems.TAItemsCollection(flagTAItemCount).OwnerPosition = MyOwnerTask.TAItems.TAItemsCollection(flagTAItemCount).OpenerPosition Then
                            cmbTaskOwnerPosition.Enabled = False
                            cmbOwnerSignature.ReadOnly = True
                            chkMailNotification.Enabled = False
                            txtMailAddress.ReadOnly = True
                            chkIsCompleted.Enabled = True
                            Select Case chkIsCompleted.Checked
                                Case True
                                    dtpCompletionDate.Enabled = True
                                Case False
                                    dtpCompletionDate.Enabled = False
                            End Select
                            txtTaskItemComments.ReadOnly = False
                        Else
                            cmbTaskOwnerPosition.Enabled = False
                            cmbOwnerSignature.ReadOnly = True
                            chkMailNotification.Enabled = False
                            txtMailAddress.ReadOnly = True
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        End If
                    Case "View"
                        cmbTaskOwnerPosition.Enabled = False
                        cmbOwnerSignature.ReadOnly = True
                        chkMailNotification.Enabled = False
                        txtMailAddress.ReadOnly = True
                        chkIsCompleted.Enabled = False
                        dtpCompletionDate.Enabled = False
                        txtTaskItemComments.ReadOnly = True
                End Select
            Case True
                '
                ' *** EDIT SERIE OF TASKS ***
                '
                MyOwnerTasksEdited = MyOwnerFormDialog.TasksEdited
                ' In series mode "New" and "Edit" apply the same rules, and completion and
                ' comments are always locked, so a series can only be reassigned and given
                ' notification settings, never completed here.
                Select Case flagOpenMode
                    Case "New"
                        ' Full owner editing requires the first task's owner position to match its
                        ' opener position.
                        If MyOwnerTasksEdited.ElementAt(0).Value.OwnerPosition = MyOwnerTasksEdited.ElementAt(0).Value.OpenerPosition Then
                            cmbTaskOwnerPosition.Enabled = True
                            cmbOwnerSignature.ReadOnly = False
                            chkMailNotification.Enabled = True
                            Select Case chkMailNotification.Checked
                                Case True
                                    txtMailAddress.ReadOnly = False
                                Case False
                                    txtMailAddress.ReadOnly = True
                            End Select
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        ElseIf MyOwnerTasksEdited.ElementAt(0).Value.TAItems.TAItemsCollection(flagTAItemCount).OwnerPosition = MyOwnerTasksEdited.ElementAt(0).Value.TAItems.TAItemsCollection(flagTAItemCount).OpenerPosition Then
                            cmbTaskOwnerPosition.Enabled = False
                            cmbOwnerSignature.ReadOnly = True
                            chkMailNotification.Enabled = False
                            txtMailAddress.ReadOnly = True
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        Else
                            cmbTaskOwnerPosition.Enabled = False
                            cmbOwnerSignature.ReadOnly = True
                            chkMailNotification.Enabled = False
                            txtMailAddress.ReadOnly = True
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        End If
                    Case "Edit"
                        If MyOwnerTasksEdited.ElementAt(0).Value.OwnerPosition = MyOwnerTasksEdited.ElementAt(0).Value.OpenerPosition Then
                            cmbTaskOwnerPosition.Enabled = True
                            cmbOwnerSignature.ReadOnly = False
                            chkMailNotification.Enabled = True
                            Select Case chkMailNotification.Checked
                                Case True
                                    txtMailAddress.ReadOnly = False
                                Case False
                                    txtMailAddress.ReadOnly = True
                            End Select
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        ElseIf MyOwnerTasksEdited.ElementAt(0).Value.TAItems.TAItemsCollection(flagTAItemCount).OwnerPosition = MyOwnerTasksEdited.ElementAt(0).Value.TAItems.TAItemsCollection(flagTAItemCount).OpenerPosition Then
                            cmbTaskOwnerPosition.Enabled = False
                            cmbOwnerSignature.ReadOnly = True
                            chkMailNotification.Enabled = False
                            txtMailAddress.ReadOnly = True
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        Else
                            cmbTaskOwnerPosition.Enabled = False
                            cmbOwnerSignature.ReadOnly = True
                            chkMailNotification.Enabled = False
                            txtMailAddress.ReadOnly = True
                            chkIsCompleted.Enabled = False
                            dtpCompletionDate.Enabled = False
                            txtTaskItemComments.ReadOnly = True
                        End If
                    Case "View"
                        cmbTaskOwnerPosition.Enabled = False
                        cmbOwnerSignature.ReadOnly = True
                        chkMailNotification.Enabled = False
                        txtMailAddress.ReadOnly = True
                        chkIsCompleted.Enabled = False
                        dtpCompletionDate.Enabled = False
                        txtTaskItemComments.ReadOnly = True
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Fills the position lookup from the database and puts an Administrator entry at index 0, so
    ''' it appears first even though it is not read from the list source.
    ''' </summary>
    Private Sub procRefreshCmbTaskOwnerPosition()
        '
        '*** FORM PROCEDURES ***
        '
        If flagVesselsDatabaseConnectionString <> "" Then
            Dim lsPosition As New clsPositionList(flagVesselsDatabaseConnectionString)
            Dim Admin As New clsPosition
            Admin.PositionPolish = "Administrator"
            Admin.PositionEnglish = "Administrator"
            Admin.Prefix = "AD"
            lsPosition.Insert(0, Admin)
            Me.cmbTaskOwnerPosition.Properties.DataSource = lsPosition
        End If
    End Sub
    ''' <summary>
    ''' nPosition is the displayed position text, not the stored position value; both callers pass
    ''' display text (OwnerPositionDisplayed or the combo's Text).
    ''' </summary>
    Private Sub procRefreshCmbTaskOwnerSignature(nPosition As String)
        '
        '*** FORM PROCEDURES ***
        '
        If flagVesselsDatabaseConnectionString <> "" Then
            Dim lsUser As New clsUserList(nPosition, flagVesselsDatabaseConnectionString)
            Me.cmbOwnerSignature.Properties.DataSource = lsUser
        End If
    End Sub
    '
    Private Sub chkIsCompleted_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsCompleted.CheckedChanged
        '
        '*** CONTROL PROCEDURES ***
        '
        Select Case chkIsCompleted.Checked
            ' Ticking the box records the item's OpenerSignature as the person completing it and
            ' opens the date picker; unticking clears both.
            Case True
                dtpCompletionDate.Enabled = True
                ' Chooses the first task of the series or the single task, then reads the same
                ' item index; MyOwnerTask or MyOwnerTasksEdited must already be filled by
                ' procRefreshData.
                lblCompletedBy.Text = If(flagEditSerie, MyOwnerTasksEdited.ElementAt(0).Value, MyOwnerTask).TAItems.TAItemsCollection(flagTAItemCount).OpenerSignature
            Case False
                dtpCompletionDate.Enabled = False
                lblCompletedBy.Text = ""
        End Select
    End Sub
    Private Sub chkMailNotification_CheckedChanged(sender As Object, e As EventArgs) Handles chkMailNotification.CheckedChanged
        '
        '*** CONTROL PROCEDURES ***
        '
        Select Case chkMailNotification.Checked
            ' The mail address is editable only while notification is on; turning it off keeps the
            ' text but makes it read-only.
            Case True
                txtMailAddress.ReadOnly = False
            Case False
                txtMailAddress.ReadOnly = True
        End Select
    End Sub
    Private Sub cmbTaskOwnerPosition_SelectedIndexChanged(sender As Object, e As EventArgs)
        '
        '*** CONTROL PROCEDURES ***
        '
        Select Case flagOpenMode
            Case "New"
                chkIsCompleted.Checked = False
                chkIsCompleted.Enabled = False
                dtpCompletionDate.Enabled = False
                txtTaskItemComments.Text = ""
                txtTaskItemComments.ReadOnly = True
            Case Else
                Select Case flagEditSerie
                    Case True
                        chkMailNotification.Checked = False
                        chkMailNotification.Enabled = False
                        txtMailAddress.Text = ""
                        txtMailAddress.Enabled = False
                        chkIsCompleted.Enabled = False
                        dtpCompletionDate.Enabled = False
                        txtTaskItemComments.Text = ""
                        txtTaskItemComments.ReadOnly = True
                    Case False
                        Select Case cmbTaskOwnerPosition.Text
                            Case ""
                                chkMailNotification.Checked = False
                                chkMailNotification.Enabled = False
                                txtMailAddress.Text = ""
                                txtMailAddress.Enabled = False
                                chkIsCompleted.Checked = False
                                chkIsCompleted.Enabled = False
                                dtpCompletionDate.Enabled = False
                                txtTaskItemComments.Text = ""
                                txtTaskItemComments.ReadOnly = True
                            Case "None"
                                chkMailNotification.Checked = False
                                chkMailNotification.Enabled = False
                                txtMailAddress.Text = ""
                                txtMailAddress.Enabled = False
                                chkIsCompleted.Checked = True
                                chkIsCompleted.Enabled = False
                                dtpCompletionDate.Enabled = False
                                txtTaskItemComments.Text = "N/A"
                                txtTaskItemComments.ReadOnly = True
                            Case Else
                                chkMailNotification.Enabled = True
                                txtMailAddress.Enabled = True
                                chkIsCompleted.Checked = False
                                chkIsCompleted.Enabled = True
                                dtpCompletionDate.Enabled = True
                                txtTaskItemComments.Text = ""
                                txtTaskItemComments.ReadOnly = False
                        End Select
                End Select
        End Select
    End Sub
    '
    '*** DATA VERIFICATION PROCEDURES ***
    '
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean
        '
        '*** FORM PROCEDURES ***
        '
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Marks the text box in provErrEntry when it is empty and clears the mark otherwise;
    ''' funIsInvalidField later reads this mark to decide whether the field passes.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)
        '
        '*** DATA VERIFICATION PROCEDURES
        '
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty check for a lookup, judged on its displayed text, so a value that shows no text
    ''' counts as empty.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(myCmbGrid As LookUpEdit, cancel_event As Boolean)
        '
        '*** DATA VERIFICATION PROCEDURES
        '
        If myCmbGrid.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myCmbGrid, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmbGrid, "")
        End If
    End Sub
    '
    Private Function funValidateControls() As Boolean
        '
        '*** CONTROL VALIDATION PROCEDURES ***
        '
        cmbTaskOwnerPosition.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbTaskOwnerPosition) Then Return False
        ' The mail address is required only while notification is ticked, matching
        ' txtMailAddress_Validating.
        If chkMailNotification.Checked = True Then
            txtMailAddress.Focus()
            btnHelp.Focus()
            If funIsInvalidField(txtMailAddress) Then Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Leaving the position lookup empty stores an error that blocks OK through
    ''' funValidateControls.
    ''' </summary>
    Private Sub cmbTaskOwnerPosition_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmbTaskOwnerPosition.Validating
        Call procValidateCmbGridNoEmptyDX(cmbTaskOwnerPosition, e.Cancel)
    End Sub
    ''' <summary>
    ''' With notification off, the mail field is not checked and any earlier error mark on it stays
    ''' as it was.
    ''' </summary>
    Private Sub txtMailAddress_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles txtMailAddress.Validating
        If chkMailNotification.Checked = True Then
            Call procValidateTxtNoEmptyDX(txtMailAddress, e.Cancel)
        End If
    End Sub
    '
    ' *** COMMAND BUTTONS ***
    '
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        '
        '*** COMMAND BUTTON PROCEDURES ***
        '
        If flagOpenMode <> "View" Then
            If Not funValidateControls() Then
                Exit Sub
            End If
            Select Case flagEditSerie
                Case True
                    '
                    ' *** EDIT SERIE OF TASKS ***
                    '
                    For i As Integer = 0 To (MyOwnerTasksEdited.Count - 1)
                        Dim TaskItemEditedCollection As clsTAItem = MyOwnerTasksEdited.ElementAt(i).Value.TAItems.TAItemsCollection(flagTAItemCount)
                        '
                        TaskItemEditedCollection.OwnerPositionDisplayed = cmbTaskOwnerPosition.Text
                        ' Position and signature are both written as the stored value and as the
                        ' displayed text; Convert.ToString turns an empty signature into an empty
                        ' string.
                        TaskItemEditedCollection.OwnerPosition = cmbTaskOwnerPosition.EditValue.ToString
                        TaskItemEditedCollection.OwnerSignature = Convert.ToString(cmbOwnerSignature.EditValue)
                        TaskItemEditedCollection.IsMailNotified = chkMailNotification.Checked
                        TaskItemEditedCollection.MailAddress = txtMailAddress.Text
                        ' A completed item stores the picker's date with the time part removed;
                        ' otherwise status follows the first task's SequenceActual, 1 giving
                        ' "Project" and 2 giving "In progress", and any other stage leaves the
                        ' status as it was.
                        If chkIsCompleted.Checked Then
                            TaskItemEditedCollection.Status = "Completed"
                            TaskItemEditedCollection.DateType = dtpCompletionDate.DateTime.Date
                        Else
                            Select Case MyOwnerTasksEdited.ElementAt(0).Value.SequenceActual
                                Case 1
                                    TaskItemEditedCollection.Status = "Project"
                                Case 2
                                    TaskItemEditedCollection.Status = "In progress"
                            End Select
                        End If
                        TaskItemEditedCollection.CompletedBy = lblCompletedBy.Text
                        TaskItemEditedCollection.Comments = txtTaskItemComments.Text
                        ' Tasks flagged IsNew are changed only in memory here; the rest are
                        ' written to the database through Update at once.
                        If MyOwnerTasksEdited.ElementAt(i).Value.IsNew = False Then
                            Call MyOwnerTasksEdited.ElementAt(i).Value.Update(frmZALVINIA.ZALVINIA.DBSystem, True, "")
                        End If
                        TaskItemEditedCollection = Nothing
                    Next
                    ' Setting flagCanClose before Close makes FormClosing show SplashUpdated.
                    flagCanClose = True
                    Me.Close()
                Case False
                    '
                    ' *** EDIT SINGLE TASK ***
                    '
                    Dim TaskEditedCollection As clsTAItem = MyOwnerTask.TAItems.TAItemsCollection(flagTAItemCount)
                    '
                    TaskEditedCollection.OwnerPositionDisplayed = cmbTaskOwnerPosition.Text
                    TaskEditedCollection.OwnerPosition = cmbTaskOwnerPosition.EditValue.ToString
                    TaskEditedCollection.OwnerSignature = Convert.ToString(cmbOwnerSignature.EditValue)
                    TaskEditedCollection.IsMailNotified = chkMailNotification.Checked
                    TaskEditedCollection.MailAddress = txtMailAddress.Text
                    If chkIsCompleted.Checked Then
                        TaskEditedCollection.Status = "Completed"
                        TaskEditedCollection.DateType = dtpCompletionDate.DateTime.Date
                    Else
                        ' Status for an unfinished item comes from the task's own SequenceActual,
                        ' as in series mode.
                        Select Case MyOwnerTask.SequenceActual
                            Case 1
                                TaskEditedCollection.Status = "Project"
                            Case 2
                                TaskEditedCollection.Status = "In progress"
                        End Select
                    End If
                    TaskEditedCollection.CompletedBy = lblCompletedBy.Text
                    TaskEditedCollection.Comments = txtTaskItemComments.Text
                    If Not MyOwnerTask.IsNew Then
                        Call MyOwnerTask.Update(frmZALVINIA.ZALVINIA.DBSystem, True, "")
                    End If
                    flagCanClose = True
                    Me.Close()
                    '
                    TaskEditedCollection = Nothing
            End Select
        Else
            flagCanClose = True
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Leaves flagCanClose False, so the closing handler closes without the splash, and nothing is
    ''' written because only OK copies values back.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        '
        '*** COMMAND BUTTON PROCEDURES ***
        '
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the help page for this dialog either in the application's help window or in the
    ''' default web browser, in English or Polish according to the main form's settings.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        '
        '*** COMMAND BUTTON PROCEDURES ***
        '
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may open; when it refuses, the
                ' user is told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp As New frmHelp
                    frmHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                frmHelp.HelpFilesLocation = "On-line"
                            Else
                                frmHelp.HelpFilesLocation = "Local server"
                            End If
                            ' A help language other than English or Polish leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "5200_TasksNewEditDelete.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "5200_TasksNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' The browser path does not test the connection and opens the on-line or local
                ' file directly.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/" + "5200_TasksNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/" + "5200_TasksNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5200_TasksNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5200_TasksNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Changing the position reloads the signature list for the newly displayed position text; this
    ''' also runs when procRefreshData sets the position.
    ''' </summary>
    Private Sub cmbTaskOwnerPosition_EditValueChanged(sender As Object, e As EventArgs) Handles cmbTaskOwnerPosition.EditValueChanged
        '
        '*** COMMAND BUTTON PROCEDURES ***
        '
        Call procRefreshCmbTaskOwnerSignature(cmbTaskOwnerPosition.Text)
    End Sub
    ''' <summary>
    ''' The second button of the lookup (index 1) clears the position; the empty value then reloads
    ''' signatures for an empty position and fails validation on OK.
    ''' </summary>
    Private Sub cmbTaskOwnerPosition_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbTaskOwnerPosition.ButtonClick
        '
        '*** COMMAND BUTTON PROCEDURES ***
        '
        If e.Button.Index = 1 Then
            Me.cmbTaskOwnerPosition.EditValue = ""
        End If
    End Sub
    ''' <summary>
    ''' Outside loading, choosing a signature loads that user from the database and replaces the
    ''' mail address with the user's own; during loading the stored address is kept.
    ''' </summary>
    Private Sub cmbOwnerSignature_EditValueChanged(sender As Object, e As EventArgs) Handles cmbOwnerSignature.EditValueChanged
        '
        ' *** FORM PROCEDURES ***
        '
        If flagLoadingData = False Then
            Dim User As clsUser = New clsUser(flagVesselsDatabaseConnectionString)
            User.LoadBySignature(Convert.ToString(cmbOwnerSignature.EditValue))
            txtMailAddress.Text = User.MailAddress
        End If
    End Sub
End Class
