' Drives a dialog that creates or edits one position record with Polish and English names and a
' prefix. On load it scales fonts for the screen DPI and copies PositionEdited into the three text
' boxes. OK checks each box through the error provider, writes the text back into PositionEdited,
' and calls UpdateNew or UpdateEdit depending on flagOpenMode. It then records the result in the
' positions manager frame's selection state and maps the returned code to a close or a message.
' The help button opens the positions help page in the built-in viewer or a web browser.
Imports DevExpress.XtraEditors

Public Class dlgPositionNewEdit
    ''' <summary>
    ''' Reset to False on load and set True by a successful OK, so FormClosing can tell a saving
    ''' close from any other close.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected to be "New" or "Edit"; with any other value, OK saves nothing and reports that the
    ''' database was not updated.
    ''' </summary>
    Public flagOpenMode As String
    Public PositionEdited As New clsPosition

    Private Sub dlgPositionNewEdit_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both branches allow the close; only a close that follows a successful OK shows the modal
        ' update splash first.
        If Not (flagCanClose) Then
            flagCanClose = True   'only for first time
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)   'show update splash
            e.Cancel = False     'so then can close dialog and splash screen together
        End If
    End Sub

    Private Sub dlgPositionNewEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Dim MyGraphics As Graphics = Me.CreateGraphics()   'to check resolution (dpi settings)
        ' At 96 DPI the fonts are kept; otherwise each size is multiplied by 100/DpiX, so at 120
        ' DPI a 10 pt font becomes 10*100/120 ≈ 8.33 pt.
        If MyGraphics.DpiX = 96.0 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog   'standard resolution
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / MyGraphics.DpiX)  'all fonts setup
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / MyGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / MyGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / MyGraphics.DpiX)
            Me.txtPositionPolish.Font = New Font(Me.txtPositionPolish.Font.FontFamily, Me.txtPositionPolish.Font.Size * 100 / MyGraphics.DpiX)
            Me.txtPositionEnglish.Font = New Font(Me.txtPositionEnglish.Font.FontFamily, Me.txtPositionEnglish.Font.Size * 100 / MyGraphics.DpiX)
            Me.txtPrefix.Font = New Font(Me.txtPrefix.Font.FontFamily, Me.txtPrefix.Font.Size * 100 / MyGraphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        MyGraphics.Dispose()
        flagCanClose = False

        procRefreshData()

    End Sub

    Private Sub procRefreshData()

        ' Clears error marks from earlier validation, then shows whatever PositionEdited holds
        ' when the form loads.
        Me.provErrEntry.ClearErrors()
        With PositionEdited
            Me.txtPositionPolish.Text = .PositionPolish
            Me.txtPositionEnglish.Text = .PositionEnglish
            Me.txtPrefix.Text = .Prefix
        End With
        Me.txtPositionPolish.Select()

    End Sub

    Private Sub txtPositionPolish_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPositionPolish.KeyPress
        ' Keeps control keys such as Backspace, letters, digits and separators such as space;
        ' punctuation like '-' or '.' is swallowed. The same filter is used for all three boxes.
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsLetterOrDigit(e.KeyChar)) And Not (Char.IsSeparator(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPositionPolish_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPositionPolish.Validating
        ' Validating only sets or clears the provider message; funValidateControls later reads
        ' that message to decide whether the field passes.
        procValidateTxtNoEmptyDX(Me.txtPositionPolish, e.Cancel)
    End Sub
    Private Sub txtPositionEnglish_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPositionEnglish.KeyPress
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsLetterOrDigit(e.KeyChar)) And Not (Char.IsSeparator(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPositionEnglish_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPositionEnglish.Validating
        procValidateTxtNoEmptyDX(Me.txtPositionEnglish, e.Cancel)
    End Sub


    Private Sub txtPrefix_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPrefix.KeyPress
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsLetterOrDigit(e.KeyChar)) And Not (Char.IsSeparator(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPrefix_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrefix.Validating
        procValidateTxtNoEmptyDX(Me.txtPrefix, e.Cancel)
    End Sub


    Private Function funValidateControls() As Boolean

        ' Moving focus into a box and then onto the help button makes the box lose focus, which
        ' fires its Validating handler and refreshes its error text before it is checked. The
        ' boxes are checked in order, and the first invalid one stops the check.
        Me.txtPositionPolish.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtPositionPolish) Then Return False
        Me.txtPositionEnglish.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtPositionEnglish) Then Return False
        Me.txtPrefix.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtPrefix) Then Return False
        Return True

    End Function


    ''' <summary>
    ''' A field is invalid when the error provider holds a non-empty message for it; the message is
    ''' shown and focus goes back to that control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        'checks changes of DXErrorProvider
        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" + Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        'validating for no empty TextBox 
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtCancel.Click
        ' After closing, the manager form is asked to reload its data; flagCanClose is still False
        ' here, so no splash is shown.
        Me.Close()
        frmPositionsManager.procRefreshData()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtOK.Click
        ' Stays 0 when validation fails or flagOpenMode matches no case, so the final Select then
        ' reports "Database not updated".
        Dim FlagUpdate As Integer = 0
        If Me.funValidateControls Then
            With PositionEdited
                .PositionPolish = Me.txtPositionPolish.Text
                .PositionEnglish = Me.txtPositionEnglish.Text
                .Prefix = Me.txtPrefix.Text
                Select Case flagOpenMode
                    Case "New"
                        ' Return codes handled below: 1 success, 0 not updated, -1 already exists,
                        ' -2 missing record or duplicate. Any other code shows no message and
                        ' leaves the dialog open.
                        FlagUpdate = .UpdateNew(False, "")   'update position
                        If FlagUpdate = 1 Then
                            ' Stores the saved item's stamp as the selected key of the manager's
                            ' position list and marks that list for refresh.
                            frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").MustRefresh = True
                        Else
                            ' A failed save shows this message and then a second one from the
                            ' code-specific Select below.
                            XtraMessageBox.Show("Position not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").MustRefresh = False
                        End If
                    Case "Edit"
                        FlagUpdate = .UpdateEdit(False, "")
                        If FlagUpdate = 1 Then
                            frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Position not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames("PositionsManager").ItemSelectedKeys("lstPositions").MustRefresh = False
                        End If
                End Select
            End With
        End If

        Select Case FlagUpdate
            Case 1  'correct update
                ' Setting the flag before Close makes FormClosing show the update splash.
                flagCanClose = True 'can close this form
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1
                XtraMessageBox.Show("Position already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                XtraMessageBox.Show("Record not exists or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        ' The configured viewer decides between the internal help form and the system browser.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame refuses the open when no further help window is allowed, and the
                ' user is told so.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim HelpViewer As New frmHelp
                    HelpViewer.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpViewer.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server copy when the
                            ' connection test fails.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                HelpViewer.HelpFilesLocation = "Local server"
                            Else
                                HelpViewer.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish choose a file; any other language leaves
                            ' HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpViewer.HelpFile = "2500_Positions.html"
                                Case "Polish"
                                    HelpViewer.HelpFile = "2500_PositionsPOL.html"
                            End Select
                        Case "Local server"
                            HelpViewer.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpViewer.HelpFile = "2500_Positions.html"
                                Case "Polish"
                                    HelpViewer.HelpFile = "2500_PositionsPOL.html"
                            End Select
                    End Select
                    HelpViewer.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2500_Positions.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2500_PositionsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is joined directly to the file name, so it
                                ' must already end with a path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2500_Positions.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2500_PositionsPOL.html")

                        End Select
                End Select

        End Select
    End Sub

End Class
