''' <summary>
''' A dialog that shows one port object and lets the user edit or only view its name, country,
''' prefix and EU-port dates. The constructor stores the port, open mode and requested position.
''' Load then scales fonts for the screen DPI, places the form, copies the port's values into the
''' controls, and locks or unlocks them by mode. Key filters and Validating handlers keep the text
''' boxes to letters, digits and separators and mark empty fields on the error provider.
''' funIsInvalidField reports those marks, and the EU checkboxes clear the dependent date when
''' unticked.
''' </summary>
Public Class popPortCommon
    ''' <summary>
    ''' Load resets this to False. The first close after that flips it to True without showing the
    ''' splash dialog.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String

    Private VesselsConnectionString As String = ""

    Private X As Integer
    Private Y As Integer

    Public PortEdited As clsPort

    Public Sub New(ByVal nPortEdited As clsPort, ByVal nVesselsConnectionString As String, ByVal nOpenMode As String, ByVal nOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)

        InitializeComponent()
        X = nX
        Y = nY

        VesselsConnectionString = nVesselsConnectionString
        PortEdited = nPortEdited
        flagOpenMode = nOpenMode

    End Sub

    ''' <summary>
    ''' Closing is never cancelled. SplashUpdated is shown only when the flag was already True on
    ''' entry, for example after a caller sets the public field.
    ''' </summary>
    Private Sub popPortCommon_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub popPortCommon_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim g As Graphics = Me.CreateGraphics
        ' At 96 DPI the designer sizes are kept. Otherwise font sizes are multiplied by 100/DpiX,
        ' so a 9 pt font at 120 DPI becomes 9 * 100 / 120 = 7.5 pt.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)


            Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxGeneral.AppearanceCaption.Font.FontFamily, Me.gboxGeneral.AppearanceCaption.Font.Size * 100 / g.DpiX, System.Drawing.FontStyle.Bold)

            Me.dtpEUPortToDate.Font = New Font(Me.dtpEUPortToDate.Font.FontFamily, Me.dtpEUPortToDate.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If

        ' The Graphics object from CreateGraphics is only needed for its DPI values, so it is
        ' released before the form is positioned.
        g.Dispose()
        SetFormLocation(Me, X, Y)

        Me.flagCanClose = False

        ' Data is loaded before the mode is applied, so the title can use the port name already in
        ' PortEdited.
        Call procRefreshData()
        Call procSetUpButtons()

    End Sub

    Private Sub procRefreshData()
        ' Error marks left from an earlier display are cleared, so funIsInvalidField starts clean.
        Me.provErrEntry.Clear()

        With PortEdited
            Me.txtPortName.Text = .PortNameCommon
            Me.txtPortCountry.Text = .PortCountryCommon
            Me.txtPrefix.Text = .PrefixCommon
            Me.chkEUPort.Checked = .IsEUPortCommon
            Me.chkEUPortToDate.Checked = .IsEUPortToDateCommon
            ' The stored date is shown only when the to-date flag is set, and the picker is left
            ' empty otherwise.
            If Me.chkEUPortToDate.Checked = True Then
                Me.dtpEUPortToDate.EditValue = .EUPortToDateCommon
            Else
                Me.dtpEUPortToDate.EditValue = Nothing
            End If


            Me.txtPortName.Select()
        End With
    End Sub

    Private Sub procSetUpButtons()

        ' The title shows the name and mode, for example "Port: X - [Edit]".
        Me.Text = "Port: " & PortEdited.PortNameCommon & " - " & "[" & flagOpenMode & "]"

        ' Every control is unlocked first, so any mode other than "View", including unknown
        ' strings, leaves the form editable.
        Me.txtPortName.ReadOnly = False
        Me.txtPortCountry.ReadOnly = False
        Me.txtPrefix.ReadOnly = False
        Me.chkEUPort.Enabled = True
        Me.chkEUPortToDate.Enabled = True
        Me.dtpEUPortToDate.Properties.ReadOnly = False

        Select Case flagOpenMode
            Case "New"
                Me.txtPortName.ReadOnly = False
                Me.txtPortCountry.ReadOnly = False
                Me.txtPrefix.ReadOnly = False
                Me.chkEUPort.Enabled = True
                Me.chkEUPortToDate.Enabled = True
                Me.dtpEUPortToDate.Properties.ReadOnly = False
            Case "Edit"
                Me.txtPortName.ReadOnly = False
                Me.txtPortCountry.ReadOnly = False
                Me.txtPrefix.ReadOnly = False
                Me.chkEUPort.Enabled = True
                Me.chkEUPortToDate.Enabled = True
                Me.dtpEUPortToDate.Properties.ReadOnly = False
            Case "View"
                Me.txtPortName.ReadOnly = True
                Me.txtPortCountry.ReadOnly = True
                Me.txtPrefix.ReadOnly = True
                Me.chkEUPort.Enabled = False
                Me.chkEUPortToDate.Enabled = False
                Me.dtpEUPortToDate.Properties.ReadOnly = True
        End Select

    End Sub


    Private Sub txtPortName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPortName.KeyPress
        ' Control characters such as Backspace still pass, and so do letters, digits and space
        ' separators. Punctuation such as '-' or '.' is discarded by setting Handled.
        If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPortCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPortCountry.KeyPress
        If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPrefix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrefix.KeyPress
        If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPortName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPortName.Validating
        Dim tmpTextBox As TextBox
        tmpTextBox = CType(sender, TextBox)
        ' An empty box gets an error mark on the provider. The handler never sets e.Cancel, so
        ' focus can still leave the box.
        Call procValidateTxtNoEmpty(tmpTextBox, e.Cancel)
    End Sub
    Private Sub txtPortCountry_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPortCountry.Validating
        Dim tmpTextBox As TextBox
        tmpTextBox = CType(sender, TextBox)
        Call procValidateTxtNoEmpty(tmpTextBox, e.Cancel)
    End Sub
    Private Sub txtPrefix_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrefix.Validating
        Dim tmpTextBox As TextBox
        tmpTextBox = CType(sender, TextBox)
        Call procValidateTxtNoEmpty(tmpTextBox, e.Cancel)
    End Sub

    ''' <summary>
    ''' Returns False when the control has no error text. Otherwise it shows the error text after
    ''' the fixed prefix, with no space between them, moves focus back to the control and returns
    ''' True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Windows.Forms.Control) As Boolean
        Dim MessText As String = ""
        If Me.provErrEntry.GetError(ValidatedControl).Length = 0 Then
            Return False
        Else
            MessText = "Improper data entry !"
            MessText = MessText & Me.provErrEntry.GetError(ValidatedControl).ToString

            DevExpress.XtraEditors.XtraMessageBox.Show(MessText, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
    End Function
    ''' <summary>
    ''' The outcome is kept only as error text on the provider. An empty string clears the mark for
    ''' that box.
    ''' </summary>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub chkEUPort_CheckedChanged(sender As Object, e As EventArgs) Handles chkEUPort.CheckedChanged
        If chkEUPort.Checked = True Then
            Me.panEUPort.Enabled = True
        Else
            ' Unticking also unticks the to-date box, which raises its own handler and empties the
            ' date picker a second time.
            Me.panEUPort.Enabled = False
            Me.chkEUPortToDate.Checked = False
            Me.dtpEUPortToDate.EditValue = Nothing
        End If
    End Sub
    Private Sub chkEUPortToDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkEUPortToDate.CheckedChanged
        If chkEUPortToDate.Checked = True Then
            ' Ticking restores the date stored in PortEdited rather than any date typed earlier in
            ' the picker. This handler also runs when procRefreshData sets Checked.
            Me.dtpEUPortToDate.EditValue = PortEdited.EUPortToDateCommon
        Else
            Me.dtpEUPortToDate.EditValue = Nothing
        End If
    End Sub

End Class
