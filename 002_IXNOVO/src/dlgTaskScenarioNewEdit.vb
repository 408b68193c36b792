' Lets the user name and describe a task scenario and store it, either editing an existing record
' for the scenarios manager or saving a new one whose details are taken from the owning task
' dialog. Load scales fonts for the screen DPI, sets the spell checker culture and calls
' procRefreshData, which fills the text boxes from TaskScenarioEdited. OK validates the name
' through the error provider, copies name and description into TaskScenarioEdited, calls
' UpdateEdit or UpdateNew and reports the returned code. Only a result of 1 closes the form from
' OK. flagCanClose is shared by Load, OK and FormClosing to decide whether the update splash
' appears on closing.
Imports DevExpress.XtraEditors

Public Class dlgTaskScenarioNewEdit
    ''' <summary>
    ''' Reset to False in Load; OK sets it True after a successful store so FormClosing shows
    ''' SplashUpdated, and a close attempt that finds it False sets it True without showing the
    ''' splash.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' The code compares this with "View", "Save" and "Edit"; in "Save" mode the scenario details
    ''' come from the owner dialog and the record is stored with UpdateNew.
    ''' </summary>
    Public flagOpenMode As String ' "View" / "Edit" / "New" /
    ''' <summary>
    ''' Picks the branch in cbtOK_Click: "TasksScenariosManager" always calls UpdateEdit, while
    ''' "TaskNewEdit" then branches again on flagOpenMode.
    ''' </summary>
    Public flagOpenFrom As String = "TasksScenariosManager"
    Public Language As String
    ''' <summary>
    ''' The record shown and stored by the dialog; OK writes the text box values back into it before
    ''' calling its update methods.
    ''' </summary>
    Public TaskScenarioEdited As New clsTaskScenario
    ''' <summary>
    ''' Assigned from Me.Owner in the "Save" paths, so in that mode the dialog must be shown with a
    ''' dlgTaskNewEdit as owner.
    ''' </summary>
    Public MyOwnerFormDialog As dlgTaskNewEdit

    ''' <summary>
    ''' In "View" mode the close always goes ahead untouched; otherwise the close is never
    ''' cancelled, and the flag only decides whether SplashUpdated is shown modally first.
    ''' </summary>
    Private Sub dlgTaskScenarioNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'is object not closed automatic
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
                Exit Sub
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    Private Sub dlgTaskScenarioNewEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'to establish font size of the form
        Dim gfx As Graphics = CreateGraphics()

        ' At 96 DPI the designed sizes are kept; otherwise each size is multiplied by 100/DpiX, so
        ' at 120 DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
        If gfx.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / gfx.DpiX)
            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / gfx.DpiX, FontStyle.Bold)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / gfx.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / gfx.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        gfx.Dispose()
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        flagCanClose = False 'FirstEstablishing

        ' Any language other than these two leaves the spell checker culture as it was.
        Select Case Language
            Case "Polish"
                Dim PolishCulture As New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = PolishCulture
            Case "English"
                Dim EnglishCulture As New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = EnglishCulture
        End Select
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        procRefreshData()
    End Sub
    Private Sub procRefreshData()
        Dim ValidEntry As Boolean = True
        provErrEntry.ClearErrors()

        ' In "Save" mode the current state of the owner task is captured into the scenario before
        ' display, so the read-only details box shows what will be stored.
        If flagOpenMode = "Save" Then ' has been selected new and under indication current scenario will be saved
            MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)
            ' For a series only the first entry of TasksEdited supplies the scenario; otherwise
            ' the single TaskEdited does.
            If MyOwnerFormDialog.flagEditSerie Then
                If MyOwnerFormDialog.flagEditSerie = ValidEntry Then
                    TaskScenarioEdited.ScenarioDetails = MyOwnerFormDialog.TasksEdited.ElementAt(0).Value.SaveScenario
                End If
            Else
                TaskScenarioEdited.ScenarioDetails = MyOwnerFormDialog.TaskEdited.SaveScenario()
            End If
            ' The displayed text is rebuilt from the freshly saved details, so both fields stay
            ' consistent.
            TaskScenarioEdited.ScenarioDetailsDisplayed = TaskScenarioEdited.GetScenarioDetailsDisplayed
        End If

        With TaskScenarioEdited
            txtTaskScenarioName.Text = .ScenarioName
            txtTaskScenarioDescription.Text = .ScenarioDescription
            txtScenarioDetailsDisplayed.Text = .ScenarioDetailsDisplayed
            ' Puts the caret in the name box, the only field that is validated.
            txtTaskScenarioName.Select()
        End With

    End Sub
    Private Function funValidateControls() As Boolean

        ' Moving focus into the name box and then away to the help button makes the name box raise
        ' Validating, which sets or clears its error text before the check below.
        txtTaskScenarioName.Focus()
        btnHelp.Focus() ' To trigger validation

        If funIsInvalidField(txtTaskScenarioName) Then
            Return False
        End If
        Return True
    End Function
    Function funIsInvalidField(ValidatedControl As Windows.Forms.Control) As Boolean
        ' The error text length is read as a Boolean, so any non-empty message counts as invalid
        ' and an empty one as valid.
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The only effect is the error text left on the provider; funIsInvalidField later reads it to
    ''' decide whether OK may proceed.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same rule as procValidateTxtNoEmptyDX, but for a MemoEdit.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Sub txtTaskScenarioName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaskScenarioName.Validating
        procValidateTxtNoEmptyDX(txtTaskScenarioName, e.Cancel)
    End Sub
    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        ' rsUpdated starts at 0, so if validation fails, or no branch below stores anything, the
        ' final Select shows the "Database not updated" message.
        Dim ValidEntry As Boolean = True
        Dim rsUpdated As Integer = 0
        If funValidateControls() Then
            With TaskScenarioEdited ' as reference
                .ScenarioName = txtTaskScenarioName.Text
                .ScenarioDescription = txtTaskScenarioDescription.Text

                Select Case flagOpenFrom
                    Case "TasksScenariosManager"
                        rsUpdated = .UpdateEdit(False, "")
                        If rsUpdated = 1 Then
                            ' After a successful edit the manager grid is told which item to
                            ' reselect and to reload; on failure MustRefresh is cleared so the
                            ' grid is not reloaded.
                            frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys("dbgTasksScenarios").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys("dbgTasksScenarios").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Task scenario not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys("dbgTasksScenarios").MustRefresh = False
                        End If
                    Case "TaskNewEdit"
                        Select Case flagOpenMode
                            Case "Save"
                                ' The scenario details are captured again at OK time, so changes
                                ' made in the owner dialog since Load are included in the stored
                                ' record.
                                MyOwnerFormDialog = TryCast(Me.Owner, dlgTaskNewEdit)

                                If MyOwnerFormDialog.flagEditSerie Then
                                    If MyOwnerFormDialog.flagEditSerie = ValidEntry Then
                                        TaskScenarioEdited.ScenarioDetails = MyOwnerFormDialog.TasksEdited.ElementAt(0).Value.SaveScenario
                                    End If
                                Else
                                    TaskScenarioEdited.ScenarioDetails = MyOwnerFormDialog.TaskEdited.SaveScenario
                                End If

                                ' UpdateNew inserts a new record, while "Edit" below updates the
                                ' existing one through UpdateEdit.
                                rsUpdated = .UpdateNew(False, "")
                                If rsUpdated <> 1 Then
                                    XtraMessageBox.Show("Task scenario not saved.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Case "Edit"
                                rsUpdated = .UpdateEdit(False, "")
                                If rsUpdated = 1 Then
                                    frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys("dbgTasksScenarios").ItemKey = .ItemStamp
                                    frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys("dbgTasksScenarios").MustRefresh = True
                                Else
                                    XtraMessageBox.Show("Task scenario not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    frmZALVINIA.ZALVINIA.Frames("TasksScenariosManager").ItemSelectedKeys("dbgTasksScenarios").MustRefresh = False
                                End If
                        End Select
                End Select
            End With
        End If
        ' Return codes from UpdateEdit and UpdateNew: 1 stored, 0 not updated, -1 scenario already
        ' exists, -2 record missing or duplicate; only 1 closes the dialog.
        Select Case rsUpdated
            Case 1 '  option was saved or updated
                flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1
                XtraMessageBox.Show("Task scenario already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                XtraMessageBox.Show("Record not exists or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        ' flagCanClose was reset in Load, so Cancel closes without the update splash unless an
        ' earlier close attempt already set it.
        Me.Close()
    End Sub
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        ' "Help viewer" opens the in-program help form, "Web browser" hands the page to the
        ' default program; any other setting does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another Help window may be opened; if not, the user
                ' is told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim ChildForm As New IXNOVO.frmHelp()
                    ChildForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    ChildForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' With no internet connection the on-line setting falls back to the
                            ' local help folder for this window only.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                ChildForm.HelpFilesLocation = "On-line"
                            Else
                                ChildForm.HelpFilesLocation = "Local server"
                            End If
                            ' A help language other than English or Polish leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ChildForm.HelpFile = "5900_TaskScenarioNewEdit.html"
                                Case "Polish"
                                    ChildForm.HelpFile = "5900_TaskScenarioNewEditPOL.html"
                            End Select
                        Case "Local server"
                            ChildForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ChildForm.HelpFile = "5900_TaskScenarioNewEdit.html"
                                Case "Polish"
                                    ChildForm.HelpFile = "5900_TaskScenarioNewEditPOL.html"
                            End Select
                    End Select

                    ChildForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' Here there is no connection test or fallback; the page address is built directly
            ' from the configured on-line or local directory.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5900_TaskScenarioNewEdit.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5900_TaskScenarioNewEditPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5900_TaskScenarioNewEdit.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5900_TaskScenarioNewEditPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
