' Shows a dialog for adding or editing one port record held in a clsPort object, copying its
' values into DevExpress editors and, on OK, writing them back and saving. Load scales fonts for
' the screen DPI and fills the editors through procRefreshData. The OK button validates the three
' text fields, then calls UpdateNew or UpdateEdit depending on flagOpenMode, and on success marks
' the PortsManager list for refresh. The caller must set flagOpenMode and load PortEdited before
' showing the form, and flagCanClose decides whether closing shows the SplashUpdated dialog.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Public Class dlgPortNewEdit

    ''' <summary>
    ''' Reset to False on Load; the OK button sets it to True only after a successful save, so
    ''' FormClosing can tell a saved close from a cancelled one.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Compared with "New" and "Edit" in the OK handler; any other value skips saving and leaves
    ''' the result code at 0.
    ''' </summary>
    Public flagOpenMode As String

    Private VesselsConnectionString As String = ""

    ''' <summary>
    ''' Created empty in the constructor with the same connection string; the caller fills it before
    ''' showing the form for an edit, and it keeps the values written on OK.
    ''' </summary>
    Public PortEdited As clsPort

    Sub New(ByVal nVesselsConnectionString As String)

        'This call is required by the designer.
        InitializeComponent()

        VesselsConnectionString = nVesselsConnectionString

        PortEdited = New clsPort(VesselsConnectionString)

    End Sub
    ''' <summary>
    ''' On a close without a save the flag is False, so it is set True and the form simply closes;
    ''' after a successful OK the flag is already True and the SplashUpdated dialog is shown before
    ''' closing.
    ''' </summary>
    Private Sub dlgPortNewEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.flagCanClose = False Then
            Me.flagCanClose = True
            e.Cancel = False
            Exit Sub
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If

    End Sub

    Private Sub dlgPortNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim xGraphics As Graphics = Me.CreateGraphics

        ' At 96 DPI the fonts are left alone; at any other DPI each listed control's font is
        ' rescaled by 100 / DpiX, so at 120 DPI a 10 pt font becomes about 8.33 pt.
        If xGraphics.DpiX = 96.0F Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        Else

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / xGraphics.DpiX)
            ' The header font is rebuilt as bold explicitly, because a new Font made from only the
            ' family and size would lose the bold style.
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100.0F / xGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100.0F / xGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100.0F / xGraphics.DpiX)
            Me.dtpEUPortToDate.Font = New Font(Me.dtpEUPortToDate.Font.FontFamily, Me.dtpEUPortToDate.Font.Size * 100.0F / xGraphics.DpiX)
            Me.txtPortCountry.Font = New Font(Me.txtPortCountry.Font.FontFamily, Me.txtPortCountry.Font.Size * 100.0F / xGraphics.DpiX)
            Me.txtPortName.Font = New Font(Me.txtPortName.Font.FontFamily, Me.txtPortName.Font.Size * 100.0F / xGraphics.DpiX)
            Me.txtPrefix.Font = New Font(Me.txtPrefix.Font.FontFamily, Me.txtPrefix.Font.Size * 100.0F / xGraphics.DpiX)
            Me.chkEUPort.Font = New Font(Me.chkEUPort.Font.FontFamily, Me.chkEUPort.Font.Size * 100.0F / xGraphics.DpiX)
            Me.chkEUPortToDate.Font = New Font(Me.chkEUPortToDate.Font.FontFamily, Me.chkEUPortToDate.Font.Size * 100.0F / xGraphics.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        End If

        ' The Graphics object from CreateGraphics is only needed to read DpiX, so it is released
        ' here.
        xGraphics.Dispose()

        Me.flagCanClose = False

        ' The editors are filled only after flagCanClose has been reset, so the form always opens
        ' in the not-saved state.
        procRefreshData()

    End Sub

    Private Sub procRefreshData()

        ' Error marks from a previous validation are cleared first, so reopened data does not show
        ' stale errors.
        provErrEntry.ClearErrors()

        With Me.PortEdited

            Me.txtPortName.Text = .PortNameCommon
            Me.txtPortCountry.Text = .PortCountryCommon
            Me.txtPrefix.Text = .PrefixCommon
            Me.chkEUPort.Checked = .IsEUPortCommon
            ' Setting this check box also raises its CheckedChanged handler, which already copies
            ' the stored date; the branch below then sets the date again or clears it.
            Me.chkEUPortToDate.Checked = .IsEUPortToDateCommon
            If Me.chkEUPortToDate.Checked = True Then
                Me.dtpEUPortToDate.EditValue = .EUPortToDateCommon
            Else
                Me.dtpEUPortToDate.EditValue = Nothing
            End If

            ' Puts the cursor in the port name field so typing can begin straight away.
            Me.txtPortName.Select()
        End With

    End Sub

    Private Sub txtPortName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPortName.KeyPress

        ' Only control keys (such as Backspace), letters, digits and separator characters such as
        ' space get through; punctuation such as '-' or '.' is swallowed by marking the key as
        ' handled.
        If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPortName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPortName.Validating

        ' Marks the port name with an error when it is empty; the mark is read back later by
        ' funIsInvalidField.
        procValidateTxtNoEmptyDX(txtPortName, e.Cancel)

    End Sub

    Private Sub txtPortCountry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPortCountry.KeyPress

        ' Same key filter as the port name field.
        If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPortCountry_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPortCountry.Validating

        procValidateTxtNoEmptyDX(txtPortCountry, e.Cancel)

    End Sub

    Private Sub txtPrefix_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrefix.KeyPress

        ' Same key filter as the port name field.
        If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtPrefix_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrefix.Validating

        procValidateTxtNoEmptyDX(txtPrefix, e.Cancel)

    End Sub

    ''' <summary>
    ''' Checks the three required fields in a fixed order and stops at the first one that has an
    ''' error mark.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' Moving focus into each text box and then to btnHelp makes the text box raise its
        ' Validating event, which sets or clears its error mark before the check below reads it.
        txtPortName.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtPortName) = True Then Return False
        txtPortCountry.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtPortCountry) = True Then Return False
        txtPrefix.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtPrefix) = True Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Returns True when the error provider holds a non-empty message for the control. In that case
    ''' it shows the message and returns focus to the control so the user can correct it.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean

        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then

            XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "",
                                                                           MessageBoxButtons.OK,
                                                                           MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' An empty text, or a True flag passed in, sets the "empty field" error mark; otherwise the
    ''' mark is cleared. The flag is passed ByVal, so the caller's event argument keeps its own
    ''' value.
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
    ''' Closes without a save; flagCanClose is False here, so FormClosing skips the splash dialog.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        ' Stays 0 when validation fails or flagOpenMode matches neither case, which falls through
        ' to the "Database not updated" message below.
        Dim UpdateFlag As Integer = 0

        If funValidateControls() = True Then

            With Me.PortEdited

                .PortNameCommon = txtPortName.Text
                .PortCountryCommon = txtPortCountry.Text
                .PrefixCommon = txtPrefix.Text
                .IsEUPortCommon = chkEUPort.Checked
                .IsEUPortToDateCommon = chkEUPortToDate.Checked

                If .IsEUPortToDateCommon = True Then
                    ' The date is written only when the date check box is ticked; otherwise the
                    ' port keeps whatever date it already held.
                    .EUPortToDateCommon = dtpEUPortToDate.DateTime.Date
                End If

                Select Case flagOpenMode
                    Case "New"

                        ' A return of 1 means success. On success the new item's stamp becomes the
                        ' selected key of the ports list in the PortsManager frame, and that list
                        ' is flagged for refresh.
                        UpdateFlag = .UpdateNew(False, "")
                        If UpdateFlag = 1 Then
                            frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").MustRefresh = True
                        Else
                            ' On failure this message is shown first, and then the result-code
                            ' message below is shown as well.
                            XtraMessageBox.Show("Port not added.",
                                        "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").MustRefresh = False
                        End If
                    Case "Edit"

                        ' Uses the same result codes as UpdateNew: 1 for success, 0, -1 or -2 for
                        ' failure.
                        UpdateFlag = .UpdateEdit(False, "")

                        If UpdateFlag = 1 Then
                            frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Port not updated.",
                                        "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            frmZALVINIA.ZALVINIA.Frames("PortsManager").ItemSelectedKeys("lstPorts").MustRefresh = False
                        End If

                End Select

            End With

        End If

        ' Maps the save result to the outcome. Code 1 sets flagCanClose and closes, so FormClosing
        ' shows the splash dialog. Codes 0, -1 and -2 each show their own message and keep the
        ' form open for correction.
        Select Case UpdateFlag
            Case 1
                flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !",
                                            "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Case -1
                XtraMessageBox.Show("Port already exists. Database not updated",
                                            "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated",
                                            "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Dim frmHelpNew As frmHelp

        ' HelpFilesViewer chooses between the built-in help form and the system web browser; any
        ' other value does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"

                ' ManageFrame refuses a new Help frame when no more windows can be opened, which
                ' leads to the message in the Else branch.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    frmHelpNew = New frmHelp
                    frmHelpNew.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpNew.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                        Case "On-line"
                            ' When on-line help is configured but the internet test fails, the
                            ' help form is switched to the local server copy instead.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                frmHelpNew.HelpFilesLocation = "Local server"
                            Else
                                frmHelpNew.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set a help file name; any other language
                            ' leaves HelpFile unset on the help form.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpNew.HelpFile = "2210_PortsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpNew.HelpFile = "2210_PortsNewEditDeletePOL.html"
                            End Select

                        Case "Local server"
                            frmHelpNew.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpNew.HelpFile = "2210_PortsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpNew.HelpFile = "2210_PortsNewEditDeletePOL.html"
                            End Select

                    End Select

                    frmHelpNew.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.",
                                                   "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Process.Start hands the built address to the default browser;
                                ' there is no internet check on this path.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2210_PortsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2210_PortsNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local help directory is joined straight to the file name, so
                                ' it must already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2210_PortsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2210_PortsNewEditDeletePOL.html")
                        End Select

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Unticking the EU port box disables its panel and also clears the date option, so no date can
    ''' remain for a port that is not an EU port.
    ''' </summary>
    Private Sub chkEUPort_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkEUPort.CheckedChanged

        If Me.chkEUPort.Checked = True Then
            Me.panEUPort.Enabled = True
        Else
            Me.panEUPort.Enabled = False
            Me.chkEUPortToDate.Checked = False
            Me.dtpEUPortToDate.EditValue = Nothing
        End If

    End Sub

    Private Sub chkEUPortToDate_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkEUPortToDate.CheckedChanged

        If Me.chkEUPortToDate.Checked = True Then
            ' Ticking the box restores the date stored in PortEdited rather than today's date, so
            ' a port with no stored date shows that object's default value.
            dtpEUPortToDate.EditValue = PortEdited.EUPortToDateCommon
        Else
            Me.dtpEUPortToDate.EditValue = Nothing
        End If

    End Sub

End Class
