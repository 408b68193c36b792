' Lets the user move a part under a different component number. On Load the current number of the
' edited clsMAComponent is split at its last "-" into an editable text prefix and a numeric
' suffix. Key filtering, the Validating handlers and a TextChanged range check record problems in
' provErrEntry, and the OK button reads those errors before acting. OK then checks that the prefix
' names a component in use and that the new full number is free, writes the owner and the new
' number back, and closes. flagCanClose decides whether closing shows SplashUpdated.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository


Public Class dlgPartNumberChange

#Region "Formload/FormClosing"

    ''' <summary>
    ''' Set to True only by the OK path before Close, so FormClosing can tell a confirmed close from
    ''' a plain one.
    ''' </summary>
    Dim flagCanClose As Boolean = False
    ''' <summary>
    ''' Stays True from before InitializeComponent until the end of Load, so the suffix TextChanged
    ''' handler sets no range errors while the designer and Load are filling in values.
    ''' </summary>
    Dim flagLoadingData As Boolean = False

    ''' <summary>
    ''' The component whose number is being changed; ComponentNumberOwner is set on this same object
    ''' when OK succeeds.
    ''' </summary>
    Private PartEdited As clsMAComponent
    Private Vessel As clsVessel
    Public Sub New(ByRef ComponentEdited As clsMAComponent, relVessel As clsVessel)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        PartEdited = ComponentEdited
        Vessel = relVessel

    End Sub

    ''' <summary>
    ''' SaveFormSize is paired with the GetFormSize call made in Load.
    ''' </summary>
    Private Sub dlgPartNumberChange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgPartNumberChange_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close that did not come through OK (Cancel or the window's close button) just sets the
        ' flag and closes; a close after a successful OK shows SplashUpdated first. Both branches
        ' allow the close.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgPartNumberChange_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim DPIgr As Drawing.Graphics
        DPIgr = Me.CreateGraphics()
        ' Above 96 DPI, each font is scaled by 100/DpiX; for example, a 9 pt font at 120 DPI
        ' becomes 9 * 100 / 120 = 7.5 pt. At exactly 96 DPI the fonts are left as designed.
        If DPIgr.DpiX = 96 Then ' No need for changes
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / DPIgr.DpiX)

            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / DPIgr.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / DPIgr.DpiX)
            txtComponentNumberPrefix.Font = New System.Drawing.Font(txtComponentNumberPrefix.Font.FontFamily, txtComponentNumberPrefix.Font.Size * 100 / DPIgr.DpiX)
            spinComponentNumberSufix.Font = New System.Drawing.Font(spinComponentNumberSufix.Font.FontFamily, spinComponentNumberSufix.Font.Size * 100 / DPIgr.DpiX)
            txtOLDComponentNumber.Font = New System.Drawing.Font(txtOLDComponentNumber.Font.FontFamily, txtOLDComponentNumber.Font.Size * 100 / DPIgr.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        DPIgr.Dispose()

        GetFormSize(Me, True)

        ' With "12.3-7", the old box shows "12.3-7", the prefix becomes "12.3-" and the spin gets
        ' 7.
        txtOLDComponentNumber.Text = PartEdited.ComponentNumber
        txtComponentNumberPrefix.Text = funGetComponentNumberPrefix(PartEdited.ComponentNumber, True)
        spinComponentNumberSufix.Value = funGetComponentNumberSufix(PartEdited.ComponentNumber, True)

        ' flagLoadingData is cleared only after the values are set, so loading them raises no
        ' range error.
        procSetUpButtons()
        flagLoadingData = False
    End Sub
#End Region

#Region "Procedures"

    ''' <summary>
    ''' Returns the text up to and including the last "-", or the last "." when IsPart is False. A
    ''' number with no separator comes back whole, and an empty number returns the marker "Err0Len".
    ''' </summary>
    Private Function funGetComponentNumberPrefix(ComponentNumber As String, IsPart As Boolean) As String
        Dim ComponentNumberPrefix As String = ""
        If Not ComponentNumber.Length = 0 Then
            If IsPart Then
                For i = ComponentNumber.Length - 1 To 0 Step -1
                    If ComponentNumber.Substring(i, 1) = "-" Then
                        ComponentNumberPrefix = ComponentNumber.Substring(0, i + 1)
                        Exit For
                    End If
                Next
            Else
                For i = ComponentNumber.Length - 1 To 0 Step -1
                    If ComponentNumber.Substring(i, 1) = "." Then
                        ComponentNumberPrefix = ComponentNumber.Substring(0, i + 1)
                        Exit For
                    End If
                Next
            End If
            If ComponentNumberPrefix = "" Then
                ComponentNumberPrefix = ComponentNumber
            End If
        Else
            ComponentNumberPrefix = "Err0Len"
        End If

        Return ComponentNumberPrefix
    End Function

    ''' <summary>
    ''' Converts the text after the last "-" (or "." when IsPart is False) with CInt. It returns -1
    ''' when there is no separator and 0 for an empty number; for example, "12.3-7" gives 7.
    ''' </summary>
    Private Function funGetComponentNumberSufix(ComponentNumber As String, IsPart As Boolean) As Integer
        Dim ComponentNumberSufix As Integer = -1
        ' Work on sufix number
        If Not ComponentNumber.Length = 0 Then
            If IsPart Then
                For i = ComponentNumber.Length - 1 To 0 Step -1
                    If ComponentNumber.Substring(i, 1) = "-" Then
                        ComponentNumberSufix = CInt(ComponentNumber.Substring(i + 1, ComponentNumber.Length - (i + 1)))
                        Exit For
                    End If
                Next
            Else
                For i = ComponentNumber.Length - 1 To 0 Step -1
                    If ComponentNumber.Substring(i, 1) = "." Then
                        ComponentNumberSufix = CInt(ComponentNumber.Substring(i + 1, ComponentNumber.Length - (i + 1)))
                        Exit For
                    End If
                Next
            End If
            If ComponentNumberSufix = -1 Then
                ComponentNumberSufix = -1
            End If
        Else
            ComponentNumberSufix = 0
        End If

        Return ComponentNumberSufix
    End Function

    Private Sub spinComponentNumberSufix_TextChanged(sender As Object, e As EventArgs) Handles spinComponentNumberSufix.TextChanged
        ' Gives live range feedback on every edit once loading is finished; clearing the message
        ' with an empty string is what funIsInvalidField treats as valid.
        If Not flagLoadingData Then
            If spinComponentNumberSufix.Value >= spinComponentNumberSufix.Properties.MinValue And spinComponentNumberSufix.Value <= spinComponentNumberSufix.Properties.MaxValue Then
                provErrEntry.SetError(spinComponentNumberSufix, "")
            Else
                provErrEntry.SetError(spinComponentNumberSufix, "Value out of range! " + spinComponentNumberSufix.Properties.MinValue.ToString + " to " + spinComponentNumberSufix.Properties.MaxValue.ToString)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the error stored for the control, focuses the control, and returns True. An empty
    ''' error string counts as valid.
    ''' </summary>
    Function funIsInvalidField(ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length = 0 Then
            funIsInvalidField = False
        Else
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ValidatedControl.Focus()
            funIsInvalidField = True
        End If
    End Function

    Private Sub spinComponentNumberSufix_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles spinComponentNumberSufix.Validating
        procValidateSpinInRangeDX(spinComponentNumberSufix, e.Cancel)
    End Sub

    Private Sub txtComponentNumberPrefix_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtComponentNumberPrefix.KeyPress
        ' Only control keys, digits, "." and "-" reach the prefix box, so a typed prefix can only
        ' contain digits and separators.
        If (Char.IsControl(e.KeyChar) = False) And (Char.IsDigit(e.KeyChar) = False) And (Char.ToString(e.KeyChar) <> ".") And (Char.ToString(e.KeyChar) <> "-") Then
            ' Reject input
            e.Handled = True
        Else
            ' Allow input
        End If
    End Sub

    Private Sub txtComponentNumberPrefix_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtComponentNumberPrefix.Validating
        procValidateTxtComponentNumber(txtComponentNumberPrefix, e.Cancel)
    End Sub

    ''' <summary>
    ''' cancel_event is passed ByVal, so the outcome reaches the rest of the form only through the
    ''' provErrEntry message that funIsInvalidField reads later.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As DevExpress.XtraEditors.SpinEdit, ByVal cancel_event As Boolean)
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(mySpin, "Value out of range!")
        Else
            provErrEntry.SetError(mySpin, "")
        End If
    End Sub

    ''' <summary>
    ''' A prefix passes only when it is non-empty and ends with "-"; for example, "12.3-" passes,
    ''' while "12.3." and "12.3" both get "Improper number!". cbtOK_Click relies on this when it
    ''' cuts off the last character.
    ''' </summary>
    Private Sub procValidateTxtComponentNumber(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If Not cancel_event Then
            ' last character
            If myTextBox.Text.Substring(myTextBox.Text.Length - 1, 1) = "." Then
                cancel_event = True
            End If
        End If
        If Not cancel_event Then
            If myTextBox.Text.Substring(myTextBox.Text.Length - 1, 1) <> "-" Then
                cancel_event = True
            End If
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Improper number!")
        Else
            provErrEntry.SetError(myTextBox, "")

        End If
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus in and out of each editor lets its Validating handler refresh provErrEntry
        ' before that control's error is read.
        spinComponentNumberSufix.Focus()
        txtComponentNumberPrefix.Focus()

        If funIsInvalidField(spinComponentNumberSufix) Then Return False
        txtComponentNumberPrefix.Focus()
        spinComponentNumberSufix.Focus()
        If funIsInvalidField(txtComponentNumberPrefix) Then Return False
        Return True
    End Function

    Private Sub procSetUpButtons()
        ' A prefix box that starts read-only becomes editable only if GetAccessGranted allows the
        ' current user's access level. A box that is already editable is left as it is.
        If txtComponentNumberPrefix.Properties.ReadOnly = True Then txtComponentNumberPrefix.Properties.ReadOnly = Not GetAccessGranted("PartNumberChange", "ComponentNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub

#End Region

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        If Not funValidateControls() Then Exit Sub
        ' With prefix "12.3-", IsFreeNumber is first called with "12.3". That number must not be
        ' free, meaning a component to move the part under exists. The full "12.3-7" must then be
        ' free before anything is written.
        If PartEdited.IsFreeNumber(txtComponentNumberPrefix.Text.Substring(0, txtComponentNumberPrefix.Text.Length - 1)) = False Then
            If PartEdited.IsFreeNumber(txtComponentNumberPrefix.Text + spinComponentNumberSufix.Text) Then
                PartEdited.ComponentNumberOwner = txtComponentNumberPrefix.Text.Substring(0, txtComponentNumberPrefix.Text.Length - 1)
                ' This expects the dialog to have been shown with a dlgComponentNewEdit as its
                ' Owner; the new full number is written into that form's prefix box.
                TryCast(Me.Owner, dlgComponentNewEdit).txtComponentNumberPrefix.Text = txtComponentNumberPrefix.Text + spinComponentNumberSufix.Text
                ' Setting the flag before Close makes FormClosing show SplashUpdated for this
                ' confirmed change.
                flagCanClose = True
                Me.Close()
            Else
                XtraMessageBox.Show("Part number already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            XtraMessageBox.Show("Component to move part does not exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' flagCanClose is still False here, so FormClosing closes without SplashUpdated and
        ' nothing on PartEdited is changed.
        Me.Close()
    End Sub
End Class
