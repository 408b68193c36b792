''' <summary>
''' Lets the user replace an address's number with a new one. On load it scales fonts for screens
''' not at 96 DPI, restores the saved window size and shows the current number. The new-number box
''' accepts only numeric and control keystrokes, and its Validating handler records an error message
''' in the error provider. OK reads that error, then asks the edited address through IsAddress about
''' the new number; if IsAddress returns False, it writes the number, has the owning
''' dlgAddressNewEdit refresh and flag the change, then closes. The closing handler uses
''' flagCanClose to decide whether SplashUpdated is shown, and the window size is saved once the
''' form has closed.
''' </summary>
Public Class dlgAddressNumberChange

    ''' <summary>
    ''' FormClosing reads this flag. A close while it is False (Cancel or the title bar) only sets
    ''' it and closes, while OK sets it True first so that its close shows SplashUpdated.
    ''' </summary>
    Private flagCanClose As Boolean = False

    Private AddressEdited As clsMAAddress

    Private Vessel As clsVessel


    ''' <summary>
    ''' Stores the address to edit and the vessel, and resets flagCanClose so each new dialog starts
    ''' on the plain-close path.
    ''' </summary>
    Public Sub New(ByRef relAddressEdited As clsMAAddress, ByVal relVessel As clsVessel)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        flagCanClose = False

        ' Add any initialization after the InitializeComponent() call.
        AddressEdited = relAddressEdited

        Vessel = relVessel

    End Sub


    Private Sub dlgAddressNumberChange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        '------------------------------------------------------------------------------------------------------------
        'Salva le dimensioni della finestra - (26/03/2007)
        '------------------------------------------------------------------------------------------------------------
        modCom.SaveFormSize(Me, Nothing)

    End Sub

    ''' <summary>
    ''' Never cancels the close; it only decides whether SplashUpdated is shown modally over this
    ''' dialog first.
    ''' </summary>
    Private Sub dlgAddressNumberChange_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgAddressNumberChange_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' serve per il settaggio della form in base al DPI dello schermo
        ' ----------------------------------------------------------------------------------------------
        Dim grass As Graphics = Me.CreateGraphics()

        ' At the usual 96 DPI only the border style changes and fonts keep their designer sizes.
        If grass.DpiX = 96 Then ' impostazione usuale

            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        Else

            ' At other DPIs each font size is multiplied by 100 / DpiX. For example, at 120 DPI a
            ' 10-point font becomes 10 * 100 / 120, about 8.3 points, and every control listed
            ' below gets the same scaling.
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / grass.DpiX)

            Me.cbtOK.Font = New Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / grass.DpiX)
            Me.cbtCancel.Font = New Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / grass.DpiX)

            Me.txtNEWAddressNumber.Font = New Drawing.Font(Me.txtNEWAddressNumber.Font.FontFamily, Me.txtNEWAddressNumber.Font.Size * 100 / grass.DpiX)
            Me.txtOLDAddressNumber.Font = New Drawing.Font(Me.txtOLDAddressNumber.Font.FontFamily, Me.txtOLDAddressNumber.Font.Size * 100 / grass.DpiX)

            Me.LabelControl1.Font = New Drawing.Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / grass.DpiX)
            Me.LabelControl2.Font = New Drawing.Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / grass.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog

        End If

        ' The Graphics object was only needed to read DpiX and is released here.
        grass.Dispose()

        '------------------------------------------------------------------------------------------------------------
        'Carica le dimensioni della finestra - (26/03/2007)
        '------------------------------------------------------------------------------------------------------------
        modCom.GetFormSize(Me, True)

        ' Shows the current number for reference; only the new-number box is validated.
        txtOLDAddressNumber.Text = AddressEdited.VOYAddressNumber


    End Sub

    ''' <summary>
    ''' Char.IsNumber also accepts other Unicode numeric characters, and control keys such as
    ''' Backspace pass through so editing still works.
    ''' </summary>
    Private Sub txtNEWAddressNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNEWAddressNumber.KeyPress
        ' Permetti solo numeri o tasti di controllo.
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsNumber(e.KeyChar)) Then
            ' Annulla la pressione del tasto
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' A non-empty error string counts as True in the If. The message appends that string, and
    ''' focus returns to the control so the user can correct it.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If Me.provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Sets "Numeric values only !" when IsNumeric fails, an empty box included, and clears the
    ''' error otherwise, so funIsInvalidField sees the result of the last validation.
    ''' </summary>
    Private Sub procValidateTxtNumberDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If


    End Sub

    Private Function funValidateControls() As Boolean

        ' Moving focus into and then out of the new-number box makes its Validating handler run,
        ' which refreshes the error provider before it is read below.
        Me.txtNEWAddressNumber.Focus()
        Me.txtOLDAddressNumber.Focus()


        If funIsInvalidField(Me.txtNEWAddressNumber) Then Return False


        Return True

    End Function

    Private Sub txtNEWAddressNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtNEWAddressNumber.Validating
        procValidateTxtNumberDX(Me.txtNEWAddressNumber, e.Cancel)
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        '------------------------------------------------------------------------------------------------------------
        'Verifica la validità dei dati in entrata - (27/03/2007)
        '------------------------------------------------------------------------------------------------------------
        If Not funValidateControls() Then Exit Sub

        ' If IsAddress returns True, the warning says the number exists and the dialog stays open
        ' for another try.
        If Not AddressEdited.IsAddress(Me.txtNEWAddressNumber.Text) Then
            AddressEdited.VOYAddressNumber = Me.txtNEWAddressNumber.Text


            ' The owner is expected to be the dlgAddressNewEdit that opened this dialog; it
            ' refreshes its displayed number, and its flag records the change.
            TryCast(Me.Owner, dlgAddressNewEdit).RefreshNumber()

            TryCast(Me.Owner, dlgAddressNewEdit).flagAddressNumberChanged = True

            ' Setting the flag before Close sends FormClosing into the branch that shows
            ' SplashUpdated.
            flagCanClose = True
            Me.Close()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Address number already exists.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Closes with flagCanClose still False, so nothing is written and no splash appears.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        '------------------------------------------------------------------------------------------------------------
        'Clean up
        '------------------------------------------------------------------------------------------------------------

        Me.Close()


    End Sub

End Class
