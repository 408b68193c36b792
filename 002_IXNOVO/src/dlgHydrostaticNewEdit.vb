' Adds or edits one hydrostatic record of a vessel: draft, density, V, D and comments. A
' clsHydrostatic object is created in the constructor and copied into the text boxes at Load. When
' OK is pressed, each numeric box is checked through its Validating handler and the error
' provider, and the object is then filled back from the boxes. flagOpenMode, read at Load and on
' OK, decides whether the draft box is editable and whether UpdateNew or UpdateEdit writes the
' record. After a write that returns 1, the vessel's HydrostaticsManager frame is told which grid
' item to select and to refresh, and flagCanClose makes FormClosing show SplashUpdated.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Public Class dlgHydrostaticNewEdit

    ''' <summary>
    ''' Set True by cbtOK just before closing after a successful write. When the form closes while
    ''' it is True, FormClosing shows SplashUpdated. Load resets it to False.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Compared only with "New" and "Edit". Any other value leaves the draft editable and makes OK
    ''' write nothing, so the write result stays 0.
    ''' </summary>
    Public flagOpenMode As String
    '-------------------------------------------------
    Private VesselIMONo As String = ""
    Private VesselConnectionString As String = ""
    '-------------------------------------------------
    Public HydrostaticEdited As clsHydrostatic

    ''' <summary>
    ''' The connection string is passed only to the new clsHydrostatic. The boxes show whatever
    ''' object is in the public HydrostaticEdited field when the form loads, so a caller can fill or
    ''' replace that object after construction.
    ''' </summary>
    Public Sub New(ByVal nVesselIMONo As String, ByVal nVesselConnectionString As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.VesselConnectionString = nVesselConnectionString
        Me.VesselIMONo = nVesselIMONo
        HydrostaticEdited = New clsHydrostatic(Me.VesselConnectionString)

    End Sub

    ''' <summary>
    ''' Closing is never cancelled here; the flag only decides whether SplashUpdated is shown.
    ''' Cancel and the window's close box leave the flag False, so the first branch runs.
    ''' </summary>
    Private Sub dlgHydrostaticNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            ' Reached when cbtOK has set the flag after a write that returned 1.
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgHydrostaticNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load

        'ORIGINAL DPI. DEVELOPMENT MONITOR
        Dim formGraphics As Graphics = Me.CreateGraphics
        ' At 96 DPI the designer fonts are kept. Otherwise each listed font is scaled by 100/DpiX;
        ' at 120 DPI, for example, a 10 pt font becomes 10*100/120 ≈ 8.33 pt.
        If formGraphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            'dpi<>96. SCALING FONTS
            Me.Font = New Font(Me.Font.FontFamily, CSng(Me.Font.Size * 100 / formGraphics.DpiX))
            ' The header is rebuilt in bold. The other rebuilt fonts get the regular style,
            ' because no style is passed.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, CSng(lblHeader.Font.Size * 100 / formGraphics.DpiX), FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, CSng(cbtOK.Font.Size * 100 / formGraphics.DpiX))
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, CSng(cbtCancel.Font.Size * 100 / formGraphics.DpiX))
            txtComments.Font = New Font(txtComments.Font.FontFamily, CSng(txtComments.Font.Size * 100 / formGraphics.DpiX))
            txtDraft.Font = New Font(txtDraft.Font.FontFamily, CSng(txtDraft.Font.Size * 100 / formGraphics.DpiX))
            txtDensity.Font = New Font(txtDensity.Font.FontFamily, CSng(txtDensity.Font.Size * 100 / formGraphics.DpiX))
            txtV.Font = New Font(txtV.Font.FontFamily, CSng(txtV.Font.Size * 100 / formGraphics.DpiX))
            txtD.Font = New Font(txtD.Font.FontFamily, CSng(txtD.Font.Size * 100 / formGraphics.DpiX))

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        formGraphics.Dispose()
        flagCanClose = False
        ' Fills the boxes and puts the cursor in the draft box; in Edit mode the draft box is made
        ' read-only afterwards.
        Call procRefreshData()
        procSetUpButtons()

    End Sub

    Private Sub procSetUpButtons()
        ' The write messages treat a repeated draft as a duplicate, so in Edit mode the draft is
        ' kept fixed while the other values change.
        If flagOpenMode = "Edit" Then
            Me.txtDraft.ReadOnly = True
        End If
    End Sub

    Private Sub procRefreshData()
        ' Clears marks left by any earlier validation, so the freshly loaded values start with no
        ' errors.
        provErrEntry.ClearErrors()
        With HydrostaticEdited
            ' Draft, V and D show two decimals and density shows three; for example, 7.5 shows as
            ' "7.50" and 1.025 as "1.025". The decimal separator follows the current culture.
            txtDraft.Text = .Draft.ToString("F2")
            txtDensity.Text = .Density.ToString("F3")
            txtV.Text = .V.ToString("F2")
            txtD.Text = .D.ToString("F2")
            txtComments.Text = .Comments

            txtDraft.Select()
        End With
    End Sub

    ''' <summary>
    ''' Drops letters and symbols such as '+'. Digits, control keys such as backspace and Ctrl+V,
    ''' and punctuation such as '.', ',' and '-' pass through. Text that still isn't a number, like
    ''' "1..2", is caught by the Validating handlers.
    ''' </summary>
    Private Sub txtBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDraft.KeyPress, txtDensity.KeyPress, txtV.KeyPress, txtD.KeyPress
        'ALLOWS ONLY NUMBERS, PUNCTUATION AND CONTROL KEYS
        If Not Char.IsControl(e.KeyChar) And Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsPunctuation(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The bounds are passed as strings so the shared routine can also accept "n" for no bound;
    ''' here the draft must lie between 0 and 12 inclusive.
    ''' </summary>
    Private Sub txtDraft_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDraft.Validating
        procValidateTxtNumericInRangeDX(txtDraft, e.Cancel, "0", "12")
    End Sub

    Private Sub txtDensity_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDensity.Validating
        ' Density must lie between 0 and 1.06 inclusive.
        procValidateTxtNumericInRangeDX(txtDensity, e.Cancel, "0", "1.06")
    End Sub

    Private Sub txtV_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtV.Validating
        ' V and D share the same range, 0 to 30000.
        procValidateTxtNumericInRangeDX(txtV, e.Cancel, "0", "30000")
    End Sub

    Private Sub txtD_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtD.Validating
        procValidateTxtNumericInRangeDX(txtD, e.Cancel, "0", "30000")
    End Sub

    ''' <summary>
    ''' The outcome is kept only as a message on provErrEntry, with an empty message meaning valid;
    ''' funIsInvalidField reads it later. cancel_event arrives holding the event's current Cancel
    ''' value.
    ''' </summary>
    Private Sub procValidateTxtNumericInRangeDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean, ByVal myMinValue As String, ByVal myMaxValue As String)
        ' IsNumeric is checked first, so StrToSng only ever receives numeric text.
        If Not IsNumeric(myTextBox.Text) Then cancel_event = True
        If cancel_event = True Then
            Me.provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            ' AndAlso binds tighter than OrElse, so this reads as (minimum check) OrElse (maximum
            ' check), and a bound of "n" skips its side. For example, density "1.10" fails against
            ' "1.06" and gets "Values outside range: 0 and 1.06", while "1.06" itself passes.
            If (myMinValue <> "n") AndAlso (StrToSng(myTextBox.Text) < StrToSng(myMinValue)) _
            OrElse (myMaxValue <> "n") AndAlso (StrToSng(myTextBox.Text) > StrToSng(myMaxValue)) Then
                Me.provErrEntry.SetError(myTextBox, "Values outside range: " & myMinValue & " and " & myMaxValue)
            Else
                ' An empty message marks the box valid; funIsInvalidField tests only its length.
                Me.provErrEntry.SetError(myTextBox, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the control carries an error, shows it, moves focus there and returns True. The message
    ''' length is converted to a Boolean, so zero length means valid.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If Me.provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Each box is focused and then left for btnHelp, so its Validating handler runs even if the
    ''' user never visited it. The boxes are checked in the order Draft, Density, V, D, and the
    ''' first invalid one returns False.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        'OBLIGATORY CONTROLS
        txtDraft.Focus()
        btnHelp.Focus()   'necessary when cbtOK.causesvalidation for validated_textboxes
        If funIsInvalidField(txtDraft) Then Return False

        txtDensity.Focus()
        btnHelp.Focus()   'necessary when cbtOK.causesvalidation for validated_textboxes
        If funIsInvalidField(txtDensity) Then Return False

        txtV.Focus()
        btnHelp.Focus()   'necessary when cbtOK.causesvalidation for validated_textboxes
        If funIsInvalidField(txtV) Then Return False

        txtD.Focus()
        btnHelp.Focus()   'necessary when cbtOK.causesvalidation for validated_textboxes
        If funIsInvalidField(txtD) Then Return False
        '-----------------------------------------------------------------
        Return True

    End Function

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub


    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        'UpdateDB :
        ' Zero = NothingWrite
        ' 1    = Addition
        ' -1   = doublon
        Dim intWriteResult As Integer = 0

        ' The result stays 0 when validation fails or flagOpenMode matches neither case, so the
        ' Select below then also shows "Database not updated !".
        If funValidateControls() = True Then

            ' The text values are assigned directly and converted implicitly to the property types
            ' under the current culture.
            With HydrostaticEdited
                '-------------------------------------------------------------------------
                .Draft = txtDraft.Text
                .Density = txtDensity.Text
                .V = txtV.Text
                .D = txtD.Text
                .Comments = txtComments.Text


                'UPDATES DATA
                '-------------------------------------------------------------------------------
                Select Case flagOpenMode

                    Case "New"
                        ' The result drives both this branch and the Select below. A -1, for
                        ' example, shows the "already in database" note here and then "Draft
                        ' already exists".
                        intWriteResult = .UpdateNew(False, "")
                        If intWriteResult = 1 Then
                            ' The vessel's manager frame receives the new record's ItemStamp as
                            ' the dbgHydrostatics key to select, and MustRefresh tells it to
                            ' reload the grid.
                            frmZALVINIA.ZALVINIA.Frames(Me.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(Me.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Hydrostatic data not added. Draft already in database.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(Me.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").MustRefresh = False
                        End If

                    Case "Edit"
                        ' Any result other than 1, such as -2, shows "not updated" here and then
                        ' the matching message from the Select below.
                        intWriteResult = .UpdateEdit(False, "")
                        If intWriteResult = 1 Then
                            frmZALVINIA.ZALVINIA.Frames(Me.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(Me.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Hydrostatic data not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(Me.VesselIMONo & "HydrostaticsManager").ItemSelectedKeys("dbgHydrostatics").MustRefresh = False
                        End If
                End Select
            End With

        End If

        ' Only 1 closes the dialog. 0, -1 and -2 keep it open with the entered values, and any
        ' other result shows nothing and leaves it open.
        Select Case intWriteResult
            Case 1
                ' Correct writing
                flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1
                XtraMessageBox.Show("Draft already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Dim demFrmZALVINIAHelp As frmHelp

        ' Viewer settings other than "Help viewer" and "Web browser" do nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame must allow a new help window; otherwise the user is told no more
                ' windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    demFrmZALVINIAHelp = New frmHelp
                    demFrmZALVINIAHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    demFrmZALVINIAHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    '---------------------------------------------------
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' The help viewer falls back to the local server when no internet
                            ' connection is found; the web browser branch makes no such check.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                demFrmZALVINIAHelp.HelpFilesLocation = "Local server"
                            Else
                                demFrmZALVINIAHelp.HelpFilesLocation = "On-line"
                            End If
                            '-------------------------------------
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                ' Languages other than English and Polish leave HelpFile unset.
                                Case "English"
                                    demFrmZALVINIAHelp.HelpFile = "3950_DailyReportHydrostaticsNewEditDelete.html"
                                Case "Polish"
                                    demFrmZALVINIAHelp.HelpFile = "3950_DailyReportHydrostaticsNewEditDeletePOL.html"
                            End Select

                        Case "Local server"
                            demFrmZALVINIAHelp.HelpFilesLocation = "Local server"
                            '---------------------------------------------------
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    demFrmZALVINIAHelp.HelpFile = "3950_DailyReportHydrostaticsNewEditDelete.html"
                                Case "Polish"
                                    demFrmZALVINIAHelp.HelpFile = "3950_DailyReportHydrostaticsNewEditDeletePOL.html"
                            End Select
                    End Select

                    ' Shown modeless, so the dialog stays usable while the help is open.
                    demFrmZALVINIAHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3950_DailyReportHydrostaticsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3950_DailyReportHydrostaticsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The directory and file name are joined with nothing between
                                ' them, so HelpDirectoryLocal must end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3950_DailyReportHydrostaticsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3950_DailyReportHydrostaticsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select

    End Sub

End Class
