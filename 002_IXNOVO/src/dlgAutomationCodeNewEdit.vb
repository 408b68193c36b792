' Edits one automation-code object in a dialog that runs in "New", "Edit" or "View" mode. The
' constructor stores the object, connection string, mode and caller name; Load fills the two text
' boxes from the object and sets read-only state from the mode. OK validates the code field
' through the error provider, copies both texts back into the object and saves it as an insert or
' an update. After a successful save it records the saved ItemStamp as the selected key of the
' manager's grid and asks the owner form to refresh.
Imports System.ComponentModel
Imports DevExpress.XtraSpellChecker

Public Class dlgAutomationCodeNewEdit
    ''' <summary>
    ''' Set True at the start of the constructor and cleared only at the end of Load, so it is True
    ''' while the controls are being filled.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Read by FormClosing to choose the closing path; OK sets it True before closing, and
    ''' FormClosed overwrites it with the frame manager's result.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Dim VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' The same object the caller passed in; OK writes the entered text into it before saving.
    ''' </summary>
    Dim AutomationCodeEdited As IXNOVO.clsMAAutomationCode
    Public Sub New(ByRef relAutomationCodeEdited As IXNOVO.clsMAAutomationCode, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString
        AutomationCodeEdited = relAutomationCodeEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' The spell checker culture follows the application language; for any language other than
        ' Polish or English it keeps its designer value.
        Dim CultureInfo As Globalization.CultureInfo
        Select Case My.Forms.frmZALVINIA.ZALVINIA.SystemLanguage
            Case "Polish"
                CultureInfo = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = CultureInfo
            Case "English"
                CultureInfo = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = CultureInfo
        End Select
    End Sub

    Private Sub dlgAutomationCodeNewEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A 96 DPI screen is the normal font size; at any other DPI each listed font is scaled by
        ' 100 / DpiX.
        Dim g As Graphics = Me.CreateGraphics()
        If g.DpiX = 96 Then 'If screen font size is normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            txtAutomationCode.Font = New Font(txtAutomationCode.Font.FontFamily, txtAutomationCode.Font.Size, FontStyle.Bold)
        Else 'If screen font size is larger than normal (125% or 150%)
            ' For example, at 120 DPI (125%) a 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            txtAutomationCode.Font = New Font(txtAutomationCode.Font.FontFamily, txtAutomationCode.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100 / g.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        g.Dispose()

        ' Restores the saved size before data is loaded; SaveFormSize in FormClosed stores it
        ' again.
        GetFormSize(Me, True)

        ' The fields must be filled before procSetUpButtons, which reads the code for the window
        ' title.
        procGetAutomationCodeData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    Private Sub dlgAutomationCodeNewEdit_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Repaints the main form whenever this dialog loses focus.
        My.Forms.frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgAutomationCodeNewEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SaveFormSize(Me, Nothing)
        ' Reports the close of the "AUTODLG" frame to the main form's frame manager with the same
        ' count and open mode, and keeps its result in flagCanClose.
        flagCanClose = My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Close", "AUTODLG", 1, flagOpenMode)
    End Sub

    Private Sub dlgAutomationCodeNewEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' In View mode the close goes ahead with no extra step.
        If flagOpenMode = "View" Then Exit Sub
        ' When flagCanClose is still False (Cancel, or the title-bar close), it is set True and
        ' the close goes ahead; when OK already set it True, the SplashUpdated dialog is shown
        ' modally first.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            My.Forms.SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub procGetAutomationCodeData()
        With AutomationCodeEdited
            txtAutomationCode.Text = .AutomationCode
            txtRemarks.Text = .AutomationCodeDescription
        End With
    End Sub

    Private Sub procSetUpButtons()
        ' Title example: code "ABC" in Edit mode gives "Automation code: ABC - [Edit]".
        Me.Text = "Automation code: " & AutomationCodeEdited.AutomationCode & " - [" & flagOpenMode & "]"
        ' Both fields start editable, so any mode other than "View" leaves them editable.
        txtAutomationCode.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                txtAutomationCode.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                txtAutomationCode.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "View"
                txtAutomationCode.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Returns True when the error provider holds a non-empty message for the control; it shows
    ''' that message, puts focus back on the control and lets the caller stop.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & _
            provErrEntry.GetError(ValidatedControl).ToString, "Info", _
            MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' An empty text sets the error message; a non-empty one clears it to "". funIsInvalidField
        ' reads this message later.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub txtAutomationCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAutomationCode.Validating
        ' Records the empty-field state on the error provider each time the code box is validated.
        Call procValidateTxtNoEmptyDX(txtAutomationCode, e.Cancel)
    End Sub

    Private Sub txtAutomationCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutomationCode.KeyPress
        ' Only letters and control keys such as Backspace reach the code box; digits, spaces and
        ' punctuation are discarded.
        If Char.IsControl(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus into the code box and then away to the Help button raises its Validating
        ' event, so the error provider is up to date before it is checked.
        txtAutomationCode.Focus()
        btnHelp.Focus()

        ' Only the code field is checked; the remarks may be empty.
        If funIsInvalidField(txtAutomationCode) Then Return False

        Return True
    End Function

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The help window opens only if the frame manager allows another "Help" frame;
                ' otherwise a message is shown.
                If My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp1 As New frmHelp()
                    frmHelp1.HelpDirectoryOnLine = "http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp1.HelpDirectoryLocal = My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when the connection test
                            ' fails.
                            If Not My.Forms.frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                frmHelp1.HelpFilesLocation = "Local server"
                            Else
                                frmHelp1.HelpFilesLocation = "On-line"
                            End If
                            ' Language picks the English or Polish page; any other language leaves
                            ' HelpFile unset.
                            Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp1.HelpFile = "8700_AutomationCodesNewEditDelete.html"
                                Case "Polish"
                                    frmHelp1.HelpFile = "8700_AutomationCodesNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHelp1.HelpFilesLocation = "Local server"
                            Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp1.HelpFile = "8700_AutomationCodesNewEditDelete.html"
                                Case "Polish"
                                    frmHelp1.HelpFile = "8700_AutomationCodesNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHelp1.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            ' In browser mode the page is passed to Process.Start, which opens it with the
            ' system's default handler; no connection test is made.
            Case "Web browser"
                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8700_AutomationCodesNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8700_AutomationCodesNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8700_AutomationCodesNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8700_AutomationCodesNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        ' Closes with flagCanClose unchanged, so FormClosing takes its not-yet-closable path.
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        ' View mode saves nothing and only closes.
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
            Exit Sub
        End If
        ' On a failed check the dialog stays open with focus on the bad field.
        If Not funValidateControls() Then
            flagCanClose = False
            Exit Sub
        End If

        With AutomationCodeEdited
            ' Both texts are written into the object before saving, so the object holds the
            ' entered values even when the save fails.
            .AutomationCode = txtAutomationCode.Text
            .AutomationCodeDescription = txtRemarks.Text

            Select Case flagOpenMode
                Case "New"
                    ' A new code is inserted only if IsAutomationCode finds no existing one;
                    ' UpdateNew returning 1 counts as success.
                    If Not .IsAutomationCode(.AutomationCode, VesselsConnectionString) Then
                        If .UpdateNew(False, "") = 1 Then
                            ' Storing ItemStamp as the grid's selected key lets the manager select
                            ' the saved row when it refreshes.
                            My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("AutomationCodesManager").ItemSelectedKeys.Item("gridAutomationCodes").ItemKey = .ItemStamp
                            Select Case flagOpenFrom
                                Case "AutomationCodesManager"
                                    ' The owner is cast to the manager form only when the dialog
                                    ' was opened from it; with an empty caller name no refresh is
                                    ' made.
                                    Call CType(Me.Owner, frmAutomationCodesManager).RefreshData(My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("AutomationCodesManager").ItemSelectedKeys.Item("gridAutomationCodes").ItemKey, flagOpenMode)
                                Case ""
                            End Select
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Automation code not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        End If
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Automation code already exists.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Exit Sub
                    End If
                Case "Edit"
                    ' UpdateEdit returning 1 counts as success; any other value keeps the dialog
                    ' open after the message.
                    If .UpdateEdit(False, "") = 1 Then
                        ' Same selection and refresh step as for a new code, so the edited row is
                        ' selected in the grid.
                        My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("AutomationCodesManager").ItemSelectedKeys.Item("gridAutomationCodes").ItemKey = .ItemStamp
                        Select Case flagOpenFrom
                            Case "AutomationCodesManager"
                                Call CType(Me.Owner, frmAutomationCodesManager).RefreshData(My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("AutomationCodesManager").ItemSelectedKeys.Item("gridAutomationCodes").ItemKey, flagOpenMode)
                            Case ""
                        End Select
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("Automation code not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Exit Sub
                    End If
            End Select
        End With

        ' Not reached after the "already exists" and "not added/updated" messages, so the dialog
        ' stays open in those cases.
        flagCanClose = True
        ' Closing with flagCanClose True makes FormClosing show the SplashUpdated dialog.
        Me.Close()
    End Sub
End Class
