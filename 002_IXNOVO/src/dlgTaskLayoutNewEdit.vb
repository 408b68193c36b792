' Dialog that creates or edits a task layout, a record with group, name, description and a
' settings string holding receiver and notification counts and two flags. On load it scales fonts
' for the screen DPI, picks the spell-check culture, fills the group list from the TasksGroups
' table and copies TaskLayoutEdited into the controls. Choosing a group renumbers the layout and
' sets confirmation and notification defaults from the group's number. OK validates each control
' through the error provider, writes the values back into TaskLayoutEdited and saves through
' UpdateNew or UpdateEdit depending on flagOpenMode, then marks the manager grid for refresh.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class dlgTaskLayoutNewEdit
    ''' <summary>
    ''' Read in FormClosing to decide whether SplashUpdated is shown; Load resets it to False and a
    ''' successful save sets it to True.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected to be "New" or "Edit"; any other value makes OK save nothing and report that the
    ''' database was not updated.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Only "Polish" and "English" change the spell checker culture; other values leave it as
    ''' designed.
    ''' </summary>
    Public Language As String
    ''' <summary>
    ''' True while procRefreshData copies stored values into the controls, so the group change
    ''' handler does not renumber the layout.
    ''' </summary>
    Private flagLoadingData As Boolean
    ''' <summary>
    ''' Load displays what this object holds, and OK writes the edited values back into it and saves
    ''' through it.
    ''' </summary>
    Public TaskLayoutEdited As New clsTaskLayout

    ''' <summary>
    ''' When flagCanClose is False the close goes ahead without the splash, and the flag becomes
    ''' True; when it is True (after a successful save) SplashUpdated is shown modally before
    ''' closing.
    ''' </summary>
    Private Sub dlgTaskLayoutNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgTaskLayoutNewEdit_Load(sender As System.Object, e As EventArgs) Handles Me.Load
        ' The DPI is read from a temporary Graphics object, which is disposed once the fonts are
        ' set.
        Dim objGraphics As System.Drawing.Graphics = Me.CreateGraphics()

        ' At 96 DPI fonts keep their designed sizes and only the number label is made bold.
        If objGraphics.DpiX = 96 Then
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            lblTaskLayoutNumber.Font = New Font(lblTaskLayoutNumber.Font.FontFamily, lblTaskLayoutNumber.Font.Size, FontStyle.Bold)
        Else
            ' Each font is resized to size * 100 / DpiX, so a 9 pt font at 120 DPI becomes 9 * 100
            ' / 120 = 7.5 pt. Header, group box caption and number label also get bold style.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size) * 100 / objGraphics.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size) * 100 / objGraphics.DpiX, FontStyle.Bold)
            gboxTaskLayout.AppearanceCaption.Font = New Font(gboxTaskLayout.AppearanceCaption.Font.FontFamily, (gboxTaskLayout.AppearanceCaption.Font.Size) * 100 / objGraphics.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size) * 100 / objGraphics.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size) * 100 / objGraphics.DpiX)
            cmbTaskGroupName.Font = New Font(cmbTaskGroupName.Font.FontFamily, (cmbTaskGroupName.Font.Size) * 100 / objGraphics.DpiX)
            chkConfirmationRequired.Font = New Font(chkConfirmationRequired.Font.FontFamily, (chkConfirmationRequired.Font.Size) * 100 / objGraphics.DpiX)
            chkPrivateTask.Font = New Font(chkPrivateTask.Font.FontFamily, (chkPrivateTask.Font.Size) * 100 / objGraphics.DpiX)
            txtNumberOfNotifications.Font = New Font(txtNumberOfNotifications.Font.FontFamily, (txtNumberOfNotifications.Font.Size) * 100 / objGraphics.DpiX)
            txtNumberOfReceivers.Font = New Font(txtNumberOfReceivers.Font.FontFamily, (txtNumberOfReceivers.Font.Size) * 100 / objGraphics.DpiX)
            txtTaskLayoutDescription.Font = New Font(txtTaskLayoutDescription.Font.FontFamily, (txtTaskLayoutDescription.Font.Size) * 100 / objGraphics.DpiX)
            txtTaskLayoutName.Font = New Font(txtTaskLayoutName.Font.FontFamily, (txtTaskLayoutName.Font.Size) * 100 / objGraphics.DpiX)
            lblTaskLayoutNumber.Font = New Font(lblTaskLayoutNumber.Font.FontFamily, (lblTaskLayoutNumber.Font.Size) * 100 / objGraphics.DpiX, FontStyle.Bold)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, (LabelControl1.Font.Size) * 100 / objGraphics.DpiX)

            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        objGraphics.Dispose()

        ' Cleared so that closing with Cancel or the window button skips the SplashUpdated dialog.
        flagCanClose = False

        'Selecting language for spell checking
        Select Case Language
            Case "Polish"
                Dim SpellCheckingCultureInfo As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = SpellCheckingCultureInfo
            Case "English"
                Dim SpellCheckingCultureInfo As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = SpellCheckingCultureInfo
        End Select
        ' Runs after the culture is set, so the copied text is spell-checked in the chosen
        ' language.
        procRefreshData()
    End Sub

    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cbtCancel.Click
        ' The manager list is refreshed after this dialog is closed, so it is reloaded even when
        ' nothing was saved.
        Me.Close()
        frmTaskLayoutManager.procRefreshData()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cbtOK.Click
        'function updates database on SQL server
        Dim NewApprovalNumberCalculated As String = ""
        Dim intRecordsNo As Integer = 0
        ' Holds the settings that TaskLayoutToString packs into TaskString; CreatorsNumber is
        ' always set to 1.
        Dim TaskLayout As New structTaskLayoutFromString

        'Validating input data
        If funValidateControls() = False Then
            ' funValidateControls has already shown the message and focused the first control that
            ' failed.
            Exit Sub
        End If

        With TaskLayoutEdited
            .TaskName = txtTaskLayoutName.Text
            .TaskDescription = txtTaskLayoutDescription.Text
            TaskLayout.CreatorsNumber = 1
            ' Val reads the leading digits, so "12" gives 12 and an empty field gives 0, which is
            ' rejected below. Name and description have already been written into TaskLayoutEdited
            ' when this check exits.
            TaskLayout.ReceiversNumber = CInt(Val(txtNumberOfReceivers.Text))
            If TaskLayout.ReceiversNumber = 0 Then
                XtraMessageBox.Show("Number of persons for realization must be specified !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            TaskLayout.NotificationsNumber = CInt(Val(txtNumberOfNotifications.Text))
            TaskLayout.Confirmation = chkConfirmationRequired.Checked
            TaskLayout.PrivateTask = chkPrivateTask.Checked
            ' A notification count is required only while the field is enabled, which depends on
            ' the second digit of the group number.
            If txtNumberOfNotifications.Enabled = True Then
                If TaskLayout.NotificationsNumber = 0 Then
                    XtraMessageBox.Show("Number of persons for notification must be specified !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            ' The settings are serialized just before saving, so UpdateNew and UpdateEdit store
            ' the current check boxes and counts.
            .TaskString = .TaskLayoutToString(TaskLayout)
            Select Case flagOpenMode
                Case "New"
                    ' A return of 1 means one record was written. The new ItemStamp then becomes
                    ' the selected key of the manager grid, so that row can be selected again
                    ' after the refresh.
                    intRecordsNo = .UpdateNew(False, NewApprovalNumberCalculated)
                    If intRecordsNo = 1 Then
                        frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = .ItemStamp
                        frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").MustRefresh = True
                    Else
                        ' On failure this message is followed by the result-code message below, so
                        ' the user sees two boxes.
                        XtraMessageBox.Show("Task layout not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").MustRefresh = False
                    End If
                Case "Edit"
                    intRecordsNo = .UpdateEdit(False, NewApprovalNumberCalculated)
                    If intRecordsNo = 1 Then
                        frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").ItemKey = .ItemStamp
                        frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").MustRefresh = True
                    Else
                        XtraMessageBox.Show("Task layout not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmZALVINIA.ZALVINIA.Frames("TasksLayoutsManager").ItemSelectedKeys("dbgTasksLayouts").MustRefresh = False
                    End If
            End Select
        End With
        ' Only a result of 1 closes the dialog, with flagCanClose True so the splash is shown. 0,
        ' -1 and -2 keep the dialog open with a message, and any other value shows nothing.
        Select Case intRecordsNo
            Case 1
                flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1
                XtraMessageBox.Show("Task layout already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                XtraMessageBox.Show("Record not exists or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    Private Sub procRefreshData()
        Dim TaskLayoutDetails As New structTaskLayoutFromString

        ' Clears errors left over from an earlier validation pass, so they do not block the next
        ' OK.
        provErrEntry.ClearErrors()

        flagLoadingData = True
        ' The group list is filled before the group text is set, so the stored group name can
        ' match an item.
        procRefreshCmbTasksGroups()
        With TaskLayoutEdited
            cmbTaskGroupName.Text = .TaskGroupName
            lblTaskLayoutNumber.Text = .TaskNo
            txtTaskLayoutName.Text = .TaskName
            txtTaskLayoutDescription.Text = .TaskDescription
            ' The detail fields are filled after the group name, so the stored counts and flags
            ' replace any defaults set by the group change handler.
            TaskLayoutDetails = .TaskLayoutFromString(.TaskString)
            txtNumberOfReceivers.Text = TaskLayoutDetails.ReceiversNumber.ToString
            txtNumberOfNotifications.Text = TaskLayoutDetails.NotificationsNumber.ToString
            chkConfirmationRequired.Checked = TaskLayoutDetails.Confirmation
            chkPrivateTask.Checked = TaskLayoutDetails.PrivateTask
        End With
        flagLoadingData = False
    End Sub

    Private Sub procRefreshCmbTasksGroups()
        Dim SQLquery As String
        Dim mySqlConnection As SqlConnection
        Dim mySqlCommand As SqlCommand
        Dim myReader As SqlDataReader
        Dim ConnString As String

        ' With no connection string the list is left as it is and no query is run.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then
            Exit Sub
        End If

        'Connecting to SQL server
        ConnString = frmZALVINIA.ZALVINIA.VesselsConnectionString
        mySqlConnection = New SqlConnection(ConnString)
        SQLquery = "SELECT * FROM TasksGroups"
        mySqlCommand = New SqlCommand(SQLquery, mySqlConnection)
        Try
            mySqlConnection.Open()
            myReader = mySqlCommand.ExecuteReader
            ' The list is cleared only after the connection opens; a failed open keeps the
            ' previous items.
            cmbTaskGroupName.Properties.Items.Clear()
            Do While myReader.Read
                If Not (myReader("TaskNo") Is DBNull.Value) Then
                    ' Rows whose TaskNo is one character long are skipped, so "1" is left out and
                    ' "12" is listed. A row with a null TaskName still adds an empty entry.
                    If myReader("TaskNo").ToString.Length <> 1 Then
                        If myReader("TaskName") Is DBNull.Value Then
                            cmbTaskGroupName.Properties.Items.Add("")
                        Else
                            cmbTaskGroupName.Properties.Items.Add(myReader("TaskName").ToString)
                        End If
                    End If
                End If
            Loop
            myReader.Close()
            mySqlConnection.Close()
        Catch myException As Exception
            ' Any database error is shown to the user and leaves the list empty or partly filled.
            mySqlConnection.Close()
            XtraMessageBox.Show(myException.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when provErrEntry holds an error for the control, after showing that error text
    ''' and moving focus back to the control; otherwise returns False.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        funIsInvalidField = False

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then 'if error then show message, set focus and flag as invalid
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True 'if invalid then exit function
        End If
    End Function

    ''' <summary>
    ''' Marks an empty text field with an error on provErrEntry and clears the error otherwise. The
    ''' result is kept only in the error provider, which funIsInvalidField reads later.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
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
    ''' Same check as for text fields, applied to the group combo.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Same check as for text fields, applied to the multi-line description.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus into a control and then to btnHelp raises that control's Validating event,
        ' which refreshes its provErrEntry error before it is checked. Controls are checked in
        ' order name, description, group, receivers, notifications, and the first failure stops
        ' the check.
        txtTaskLayoutName.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtTaskLayoutName) Then
            Return False
        End If
        txtTaskLayoutDescription.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtTaskLayoutDescription) Then
            Return False
        End If
        cmbTaskGroupName.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbTaskGroupName) Then
            Return False
        End If
        txtNumberOfReceivers.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtNumberOfReceivers) Then
            Return False
        End If
        txtNumberOfNotifications.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtNumberOfNotifications) Then
            Return False
        End If
        Return True
    End Function

    Private Sub txtNumberOfReceivers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumberOfReceivers.KeyPress
        ' Only digits and control keys such as Backspace are accepted, so the counts are typed as
        ' whole numbers.
        If Char.IsControl(e.KeyChar) = False And Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNumberOfReceivers_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtNumberOfReceivers.Validating
        ' Runs the empty-field check; the error it sets is what funValidateControls looks for.
        procValidateTxtNoEmptyDX(txtNumberOfReceivers, e.Cancel)
    End Sub

    Private Sub txtNumberOfNotifications_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumberOfNotifications.KeyPress
        ' Same digit-only filter as the receivers field.
        If Char.IsControl(e.KeyChar) = False And Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNumberOfNotifications_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtNumberOfNotifications.Validating
        ' Runs the empty-field check even while the field is disabled and forced to "0" by the
        ' group.
        procValidateTxtNoEmptyDX(txtNumberOfNotifications, e.Cancel)
    End Sub

    Private Sub txtTaskLayoutName_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtTaskLayoutName.Validating
        ' Runs the empty-field check for the layout name.
        procValidateTxtNoEmptyDX(txtTaskLayoutName, e.Cancel)
    End Sub

    Private Sub txtTaskLayoutDescription_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles txtTaskLayoutDescription.Validating
        ' Runs the empty-field check for the description.
        procValidateMemoNoEmptyDX(txtTaskLayoutDescription, e.Cancel)
    End Sub

    Private Sub cmbTaskGroupName_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles cmbTaskGroupName.Validating
        ' Runs the empty-field check for the group name.
        procValidateCmbNoEmptyDX(cmbTaskGroupName, e.Cancel)
    End Sub

    Private Sub cmbTaskGroupName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmbTaskGroupName.SelectedIndexChanged
        ' Renumbering happens only for a user's choice; during procRefreshData the stored TaskNo
        ' is kept.
        If flagLoadingData = False Then
            TaskLayoutEdited.SetTaskLayoutNumber(cmbTaskGroupName.Text)
            lblTaskLayoutNumber.Text = TaskLayoutEdited.TaskNo
        End If

        ' The first digit of TaskGroupNumber sets the confirmation rule: "1" clears and locks the
        ' check box, "2" checks it and leaves it editable. For group number "21", confirmation is
        ' on and notifications are off. TaskGroupNumber needs at least two characters for the
        ' second Substring call.
        Select Case TaskLayoutEdited.TaskGroupNumber.Substring(0, 1)
            Case "1"
                chkConfirmationRequired.Checked = False
                chkConfirmationRequired.Enabled = False
            Case "2"
                chkConfirmationRequired.Checked = True
                chkConfirmationRequired.Enabled = True
        End Select

        ' The second digit sets notifications: "1" forces "0" and disables the field so OK skips
        ' the count check, "2" suggests 1 and allows editing. Other digits leave both controls
        ' unchanged.
        Select Case TaskLayoutEdited.TaskGroupNumber.Substring(1, 1)
            Case "1"
                txtNumberOfNotifications.Text = "0"
                txtNumberOfNotifications.Enabled = False
            Case "2"
                txtNumberOfNotifications.Text = "1"
                txtNumberOfNotifications.Enabled = True
        End Select
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' "Help viewer" opens an in-app help frame and "Web browser" starts the system handler.
        ' Any other setting does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another Help frame may be opened; a False result
                ' shows the window-limit message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim NewHelp As New frmHelp
                    NewHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    NewHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local help files when
                            ' TestInternetConnection fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                NewHelp.HelpFilesLocation = "Local server"
                            Else
                                NewHelp.HelpFilesLocation = "On-line"
                            End If
                            ' The file name picks the English or Polish page. An unknown
                            ' HelpLanguage leaves HelpFile unset on the viewer.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    NewHelp.HelpFile = "5700_TasksLayoutsNewEditDelete.html"
                                Case "Polish"
                                    NewHelp.HelpFile = "5700_TasksLayoutsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            NewHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    NewHelp.HelpFile = "5700_TasksLayoutsNewEditDelete.html"
                                Case "Polish"
                                    NewHelp.HelpFile = "5700_TasksLayoutsNewEditDeletePOL.html"
                            End Select
                    End Select
                    NewHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The address is built from HelpDirectoryOnLine with a scheme and
                                ' host prefix. The local branch below appends the file name
                                ' directly to HelpDirectoryLocal, so that path must end with a
                                ' separator.
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/5700_TasksLayoutsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/5700_TasksLayoutsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5700_TasksLayoutsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "5700_TasksLayoutsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

End Class
