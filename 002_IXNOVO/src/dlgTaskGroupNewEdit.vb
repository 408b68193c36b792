' Provides a dialog that creates or edits one task group, built on DevExpress editors. On load it
' scales fonts for the screen DPI and fills the controls from TaskGroupEdited, picking single or
' common group mode by the length of its number. Validating handlers record empty-field errors in
' an error provider, and OK forces those handlers to run, copies the fields back and saves through
' UpdateNew or UpdateEdit depending on flagOpenMode. A successful save marks the tasks groups
' manager list for refresh and selection of the saved item. The help button opens either an
' internal help window or the system browser, following the main form's help settings.
Imports DevExpress.XtraEditors

Public Class dlgTaskGroupNewEdit

    ''' <summary>
    ''' Chooses what FormClosing does: while False a close just goes through, and OK sets it True
    ''' after a successful save so that close shows SplashUpdated first.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Read by OK: "New" saves through UpdateNew, "Edit" through UpdateNew's counterpart
    ''' UpdateEdit; any other value saves nothing and leaves the result at 0.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Record shown by procRefreshData on load and overwritten from the text fields by OK before
    ''' saving.
    ''' </summary>
    Public TaskGroupEdited As New clsTaskGroup

    Private Sub dlgTaskGroupNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Neither branch cancels the close. A False flag is set True and the form closes with no
        ' splash.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgTaskGroupNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim grafx As Graphics = Me.CreateGraphics()
        ' At 96 DPI fonts are left alone. Otherwise each font is scaled by 100 / DpiX: at 120 DPI
        ' a 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
        If grafx.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / grafx.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / grafx.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / grafx.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / grafx.DpiX)
            Me.cmbTaskGroupType.Font = New Font(Me.cmbTaskGroupType.Font.FontFamily, Me.cmbTaskGroupType.Font.Size * 100 / grafx.DpiX)
            Me.txtTaskGroupNo.Font = New Font(Me.txtTaskGroupNo.Font.FontFamily, Me.txtTaskGroupNo.Font.Size * 100 / grafx.DpiX)
            Me.txtTaskGroupName.Font = New Font(Me.txtTaskGroupName.Font.FontFamily, Me.txtTaskGroupName.Font.Size * 100 / grafx.DpiX)
            Me.txtTaskGroupDescription.Font = New Font(Me.txtTaskGroupDescription.Font.FontFamily, Me.txtTaskGroupDescription.Font.Size * 100 / grafx.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        grafx.Dispose()
        ' Reset so a close without a successful save skips the splash.
        Me.flagCanClose = False
        Me.procRefreshData()
    End Sub

    Private Sub cmbTaskGroupType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaskGroupType.SelectedIndexChanged
        ' Switching the type clears the number and description. A single group takes up to two
        ' digits and a description; a common group takes one digit and no description.
        Select Case Me.cmbTaskGroupType.Text
            Case "Single group"
                Me.txtTaskGroupNo.Properties.MaxLength = 2
                Me.txtTaskGroupNo.Text = ""
                Me.txtTaskGroupDescription.Enabled = True
                Me.txtTaskGroupDescription.Text = ""
            Case "Common group"
                Me.txtTaskGroupNo.Properties.MaxLength = 1
                Me.txtTaskGroupNo.Text = ""
                Me.txtTaskGroupDescription.Enabled = False
                Me.txtTaskGroupDescription.Text = ""
        End Select
    End Sub

    Private Sub procRefreshData()
        Me.provErrEntry.ClearErrors()

        With Me.TaskGroupEdited
            ' The stored number's length selects the mode: 0 (a new record) and 2 give single
            ' group, 1 gives common group. Other lengths match no case, so the controls keep their
            ' designer values. The text fields are filled after the type, so any clearing done by
            ' the type-change handler comes before they get their values.
            Select Case .TaskNo.Length
                Case 0
                    Me.cmbTaskGroupType.Text = "Single group"
                    Me.txtTaskGroupNo.Properties.MaxLength = 2
                    Me.txtTaskGroupDescription.Enabled = True
                    Me.txtTaskGroupNo.Text = .TaskNo
                    Me.txtTaskGroupName.Text = .TaskName
                    Me.txtTaskGroupDescription.Text = .TaskDescription
                Case 1
                    Me.cmbTaskGroupType.Text = "Common group"
                    Me.txtTaskGroupNo.Properties.MaxLength = 1
                    Me.txtTaskGroupDescription.Enabled = False
                    Me.txtTaskGroupNo.Text = .TaskNo
                    Me.txtTaskGroupName.Text = .TaskName
                    Me.txtTaskGroupDescription.Text = .TaskDescription
                Case 2
                    Me.cmbTaskGroupType.Text = "Single group"
                    Me.txtTaskGroupNo.Properties.MaxLength = 2
                    Me.txtTaskGroupDescription.Enabled = True
                    Me.txtTaskGroupNo.Text = .TaskNo
                    Me.txtTaskGroupName.Text = .TaskName
                    Me.txtTaskGroupDescription.Text = .TaskDescription
            End Select

            Me.txtTaskGroupNo.Select()
        End With
    End Sub

    Private Sub txtTaskGroupNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTaskGroupNo.KeyPress
        ' Lets only digits and control keys such as Backspace reach the number field.
        If Not (Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txtTaskGroupNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTaskGroupNo.Validating
        ' Only an error-provider entry is set here. funIsInvalidField reads that entry later.
        Me.procValidateTxtNoEmptyDX(Me.txtTaskGroupNo, e.Cancel)
    End Sub

    Private Sub txtTaskGroupName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTaskGroupName.Validating
        Me.procValidateTxtNoEmptyDX(Me.txtTaskGroupName, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus into each field and then to the help button makes the field's Validating
        ' handler run, so its error entry is current even if the user never touched it. The number
        ' is checked before the name, and the first invalid field stops the check.
        Me.txtTaskGroupNo.Focus()
        Me.btnHelp.Focus()
        If Me.funIsInvalidField(Me.txtTaskGroupNo) Then Return False

        Me.txtTaskGroupName.Focus()
        Me.btnHelp.Focus()
        If Me.funIsInvalidField(Me.txtTaskGroupName) Then Return False

        Return True
    End Function

    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' A field counts as invalid when its error-provider text is non-empty. The message appends
        ' that text, and focus goes back to the field.
        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' The error is set when the text is empty or the passed flag is already True; otherwise it
        ' is cleared with an empty string.
        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Closing here normally skips the splash because flagCanClose is still False. The manager
        ' list is refreshed afterwards either way.
        Me.Close()
        frmTasksGroupsManager.procRefreshData()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Stays 0 if validation fails or flagOpenMode is neither case, so the "Database not
        ' updated !" message below still appears.
        Dim Result As Integer = 0

        If Me.funValidateControls() Then
            With Me.TaskGroupEdited
                .TaskNo = Me.txtTaskGroupNo.Text
                .TaskName = Me.txtTaskGroupName.Text
                .TaskDescription = Me.txtTaskGroupDescription.Text

                Select Case Me.flagOpenMode
                    Case "New"
                        Result = .UpdateNew(False, "")

                        ' A result of 1 means saved. The manager's list is told to refresh and to
                        ' select the item by ItemStamp. Any other result sets MustRefresh to False
                        ' after an information message.
                        If Result = 1 Then
                            frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Task group not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh = False
                        End If
                    Case "Edit"
                        Result = .UpdateEdit(False, "")

                        If Result = 1 Then
                            frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Task group not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("TasksGroupsManager").ItemSelectedKeys("lstTasksGroups").MustRefresh = False
                        End If
                End Select
            End With
        End If

        ' Result codes: 1 closes the dialog with the splash, 0 means nothing was written, -1 means
        ' the group already exists, -2 means the record is missing or duplicated. A failed save
        ' therefore shows two messages: the information above and the matching one here.
        Select Case Result
            Case 1
                ' Must be set before Close so FormClosing takes the splash branch.
                Me.flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1
                XtraMessageBox.Show("Task group already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                XtraMessageBox.Show("Record not exists or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim ActiveHelp As frmHelp

        ' "Help viewer" opens an internal frmHelp window if ManageFrame allows another one. "Web
        ' browser" hands a web address or local path to the system through Process.Start.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If Not frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ActiveHelp = New frmHelp
                    ActiveHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    ActiveHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when
                            ' TestInternetConnection fails.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                ActiveHelp.HelpFilesLocation = "Local server"
                            Else
                                ActiveHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set a help file. For any other language
                            ' HelpFile is left unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ActiveHelp.HelpFile = "5500_TasksGroupsNewEditDelete.html"
                                Case "Polish"
                                    ActiveHelp.HelpFile = "5500_TasksGroupsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            ActiveHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    ActiveHelp.HelpFile = "5500_TasksGroupsNewEditDelete.html"
                                Case "Polish"
                                    ActiveHelp.HelpFile = "5500_TasksGroupsNewEditDeletePOL.html"
                            End Select
                    End Select

                    ActiveHelp.Show()
                End If
            Case "Web browser"
                ' The browser path uses the same file names as the viewer, joined to either the
                ' on-line directory or the local directory. Unmatched location or language values
                ' open nothing.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5500_TasksGroupsNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5500_TasksGroupsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5500_TasksGroupsNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5500_TasksGroupsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
