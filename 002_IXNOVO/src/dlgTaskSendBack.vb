' Collects a reason for sending a task back and hands the result to the owning dlgTaskNewEdit
' dialog. Load scales fonts for the screen DPI, picks the spell checker culture, and then takes
' the owner reference. OK first forces the reason box through its Validating handler, which
' records an empty-field error on provErrEntry. Only when no error is recorded does it write the
' sent flag and reason into the owner's fields for the current mode and close. Cancel writes a
' cleared result for the same mode.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Public Class dlgTaskSendBack
    ''' <summary>
    ''' Only the exact strings "BackToOwner" and "BackToRealization" touch the owner; any other
    ''' value makes OK and Cancel just close.
    ''' </summary>
    Public flagSendingBackMode As String  'BackToOwner equals 'przesuniecie do wlasciciela', 'BackToRealization' equals przeniesienie do realizacji
    Public Language As String 'from settings
    Public MyOwnerFormDialog As dlgTaskNewEdit
    Private Sub procRefreshData()
        provErrEntry.ClearErrors() 'Clears all validation errors  		
        ' The form must be shown with a dlgTaskNewEdit as its Owner, because OK and Cancel write
        ' their results into this reference.
        MyOwnerFormDialog = Me.Owner
    End Sub
    Private Sub dlgTaskSendBack_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Xgr As Graphics
        Xgr = Me.CreateGraphics

        ' At 96 DPI only the border style changes; other DPIs shrink fonts before the same border
        ' style is set.
        If Xgr.DpiX = 96 Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Scales by 100 over DpiX, so at 120 DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
            Font = New Font(Font.FontFamily, Font.Size * 100 / Xgr.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / Xgr.DpiX, System.Drawing.FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / Xgr.DpiX)

            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / Xgr.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        End If

        Xgr.Dispose()

        ' Any other Language value leaves the spell checker culture as designed.
        Select Case Language
            Case "Polish"
                Dim cultureInfo As New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = cultureInfo
            Case "English"
                Dim cultureInfo As New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = cultureInfo
        End Select


        procRefreshData()
    End Sub


    ''' <summary>
    ''' Returns True when provErrEntry holds an error text for the control, after showing that text
    ''' and moving focus back to the control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "",
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' An empty memo records an error message; non-empty text clears any earlier error for it.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")    'methods for validating controls (uses information from object that raise event)
        End If
    End Sub

    Private Sub txtTaskSendingBackReason_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTaskSendingBackReason.Validating
        procValidateMemoNoEmptyDX(txtTaskSendingBackReason, e.Cancel)
    End Sub
    Private Function funValidateControls() As Boolean
        ' Moving focus onto the reason box and then away to btnHelp fires its Validating event, so
        ' the error check below sees current text.
        Me.txtTaskSendingBackReason.Focus()
        Me.btnHelp.Focus()  '<---- for validating of last repository or updated getTextColumnEditBox()
        If funIsInvalidField(Me.txtTaskSendingBackReason) Then Return False

        Return True
    End Function
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        'w samych textbox nie wazne jest ktory
        If funValidateControls() Then
            Select Case flagSendingBackMode
                Case "BackToOwner"
                    ' The owner reads these fields after this dialog closes; the reason is the
                    ' memo text.
                    MyOwnerFormDialog.flagSendBackToOwnerResultIsSent = True
                    MyOwnerFormDialog.flagSendBackToOwnerResultSentReason = txtTaskSendingBackReason.Text
                Case "BackToRealization"
                    MyOwnerFormDialog.flagSendBackToRealizationResultIsSent = True
                    MyOwnerFormDialog.flagSendBackToRealizationResultSentReason = txtTaskSendingBackReason.Text
            End Select


            Me.Close()
        End If

    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Select Case flagSendingBackMode
            Case "BackToOwner"
                ' Cancel resets the owner's result for the active mode so an earlier OK is not
                ' kept.
                MyOwnerFormDialog.flagSendBackToOwnerResultIsSent = False
                MyOwnerFormDialog.flagSendBackToOwnerResultSentReason = ""
            Case "BackToRealization"
                MyOwnerFormDialog.flagSendBackToRealizationResultIsSent = False
                MyOwnerFormDialog.flagSendBackToRealizationResultSentReason = ""
        End Select

        Me.Close()
    End Sub


End Class
