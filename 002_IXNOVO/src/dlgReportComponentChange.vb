' Lets the user replace the component number on an existing job report item for a vessel. The
' constructor keeps the report item and vessel. Load scales fonts for screen DPI, restores the
' form size and shows the current number. OK validates the new number, looks the component up and
' writes its number and title back to the report item before saving it. flagCanClose decides
' whether closing shows SplashUpdated, and only a successful OK sets it before the form closes.
Imports DevExpress.XtraEditors
Public Class dlgReportComponentChange
    Private flagCanClose As Boolean = False
    Private JobReportEdited As clsMALogReportItem
    Private Vessel As clsVessel

    Public Sub New(ByRef EditedJobReport As clsMALogReportItem, relVessel As clsVessel)
        flagCanClose = False
        InitializeComponent()
        flagCanClose = False
        JobReportEdited = EditedJobReport
        Vessel = relVessel
    End Sub
    Private Sub dlgReportComponentChange_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
    End Sub
    ''' <summary>
    ''' When flagCanClose is still False, as after Cancel or the window's close box, the form closes
    ''' without showing the splash. Only the OK path reaches SplashUpdated.
    ''' </summary>
    Private Sub dlgReportComponentChange_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
            Exit Sub
        End If
        SplashUpdated.ShowDialog(Me)
        e.Cancel = False
    End Sub

    Private Sub dlgReportComponentChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g As Graphics = CreateGraphics()
        Dim dpiX = g.DpiX
        ' At 96 DPI the fonts stay as designed. Otherwise each size becomes Size*100/DpiX, so a
        ' 9pt font at 120 DPI becomes 7.5pt.
        If dpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / g.DpiX)
            Me.txtNEWComponentNumber.Font = New Font(Me.txtNEWComponentNumber.Font.FontFamily, Me.txtNEWComponentNumber.Font.Size * 100 / g.DpiX)
            Me.txtOLDComponentNumber.Font = New Font(Me.txtOLDComponentNumber.Font.FontFamily, Me.txtOLDComponentNumber.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        g.Dispose()
        GetFormSize(Me, True)
        txtOLDComponentNumber.Text = JobReportEdited.ComponentNumber
    End Sub
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean
        ' A non-empty error text from the provider counts as True, so any error message blocks the
        ' entry and puts focus back on that control.
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
            Exit Sub
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Function funValidateControls() As Boolean
        ' Moving focus from the new-number box to the old one makes the new box raise Validating.
        ' That sets its provider error before funIsInvalidField reads it.
        txtNEWComponentNumber.Focus()
        txtOLDComponentNumber.Focus()
        If funIsInvalidField(txtNEWComponentNumber) Then Return False

        Return True
    End Function
    Private Sub txtNEWComponentNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNEWComponentNumber.KeyPress
        ' Only control keys, digits and punctuation get through, so letters and spaces are
        ' rejected as they are typed.
        If Not Char.IsControl(e.KeyChar) And Not Char.IsNumber(e.KeyChar) And Not Char.IsPunctuation(e.KeyChar) Then e.Handled = True
    End Sub
    Private Sub txtNEWComponentNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNEWComponentNumber.Validating
        Call procValidateTxtNoEmptyDX(txtNEWComponentNumber, e.Cancel)
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        If funValidateControls() = False Then
            Exit Sub
        End If
        If JobReportEdited.IsComponent(txtNEWComponentNumber.Text) Then
            ' The number is checked with IsComponent first. The component is then loaded through
            ' the vessel's connection strings and language so that its stored number and title are
            ' copied.
            Dim ComponentTarget As New clsMAComponent(txtNEWComponentNumber.Text, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            JobReportEdited.ComponentNumber = ComponentTarget.ComponentNumber
            JobReportEdited.ComponentTitle = ComponentTarget.ComponentTitleUni
            JobReportEdited.UpdateEdit(False, "")
            ' The flag is set before Close so that FormClosing shows SplashUpdated for this save.
            flagCanClose = True
            Me.Close()
        Else
            XtraMessageBox.Show("Component number not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
End Class
