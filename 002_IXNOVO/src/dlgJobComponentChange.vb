' Dialog for switching the maintenance job it receives to a different component number, and
' updating that job's log report items to match. The constructor keeps the job and vessel. Load
' scales fonts for the screen DPI and shows the current component number. OK first validates the
' new-number field through the error provider. It then checks that the number is a known
' component, stores that component's item stamp on the job, and saves the job. Next it rewrites
' and saves each log report item for the job, then refreshes the owning job dialog and marks it as
' changed.
Imports DevExpress.XtraEditors

Public Class dlgJobComponentChange

    ''' <summary>
    ''' Read by FormClosing to choose between a plain close and one that first shows the update
    ''' splash; set True only by OK after a successful change or by the first plain close.
    ''' </summary>
    Private flagCanClose As Boolean = False
    ''' <summary>
    ''' The job whose component is replaced; its UpdateEdit call saves the change.
    ''' </summary>
    Private JobComponentEdited As clsMAJob
    Private Vessel As clsVessel

    Public Sub New(ByRef JobEdited As clsMAJob, ByVal relVessel As clsVessel)
        Call Me.InitializeComponent()
        Me.flagCanClose = False
        JobComponentEdited = JobEdited
        Vessel = relVessel

    End Sub

    ''' <summary>
    ''' Stores the form size; Load restores it through GetFormSize.
    ''' </summary>
    Private Sub dlgJobComponentChange_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SaveFormSize(Me, Nothing)
    End Sub

    Private Sub dlgJobComponentChange_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close with the flag False, such as Cancel or the window's close box, just sets the
        ' flag and lets the form close without the splash.
        If Me.flagCanClose = False Then
            Me.flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgJobComponentChange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objGraphics As Graphics = Me.CreateGraphics

        ' Only at 96 DPI are fonts left as designed; otherwise each size is scaled by 100/DpiX, so
        ' a 9 pt font at 120 DPI becomes 9 × 100 / 120 = 7.5 pt.
        If (objGraphics.DpiX = 96) Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / objGraphics.DpiX)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / objGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / objGraphics.DpiX)
            Me.txtNEWComponentNumber.Font = New Font(Me.txtNEWComponentNumber.Font.FontFamily, Me.txtNEWComponentNumber.Font.Size * 100 / objGraphics.DpiX)
            Me.txtOLDComponentNumber.Font = New Font(Me.txtOLDComponentNumber.Font.FontFamily, Me.txtOLDComponentNumber.Font.Size * 100 / objGraphics.DpiX)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If

        objGraphics.Dispose()
        Call GetFormSize(Me, True)
        Me.txtOLDComponentNumber.Text = JobComponentEdited.ComponentNumber
    End Sub

    Private Sub txtNEWComponentNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNEWComponentNumber.KeyPress
        ' Only control keys such as Backspace, digits and punctuation reach the box; letters and
        ' spaces are swallowed.
        If (Char.IsControl(e.KeyChar) = False) And (Char.IsNumber(e.KeyChar) = False) And (Char.IsPunctuation(e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' The error provider returns an empty string when no error is set, so any text means the
        ' last validation flagged this control.
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' An empty box sets the error text that funIsInvalidField later reports; any text clears
        ' it.
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")

        Else
            provErrEntry.SetError(myTextBox, "")

        End If
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus off the new-number box raises its Validating event, so the error check
        ' below sees a fresh result.
        Me.txtNEWComponentNumber.Focus()
        Me.txtOLDComponentNumber.Focus()
        If funIsInvalidField(Me.txtNEWComponentNumber) = True Then
            Return False
        End If

        Return True
    End Function

    Private Sub txtNEWComponentNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNEWComponentNumber.Validating
        Call procValidateTxtNoEmptyDX(txtNEWComponentNumber, e.Cancel)
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        Dim newComponent As clsMAComponent
        Dim mylogrepItemList As clsMALogReportItemList
        Dim loopItem As New Integer


        If funValidateControls() = False Then
            Exit Sub
        End If

        ' An unknown number only shows a message, and the dialog stays open for another try.
        If JobComponentEdited.IsComponent(Me.txtNEWComponentNumber.Text) = True Then

            ' The component is loaded with the job's own connection strings and the vessel's
            ' database language, so its ItemStamp matches what the job stores.
            newComponent = New clsMAComponent(Me.txtNEWComponentNumber.Text, JobComponentEdited.ConnectionString, False, JobComponentEdited.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            JobComponentEdited.ComponentItemStamp = newComponent.ItemStamp
            JobComponentEdited.UpdateEdit(False, "", False, False, False)

            'LogReportItem component update
            mylogrepItemList = New clsMALogReportItemList("", JobComponentEdited.JobNumber, Vessel, False)

            ' Every log report item found for the job number gets the new number and title and is
            ' saved one by one; if there are none, the loop does nothing.
            For loopItem = 0 To mylogrepItemList.Count - 1
                mylogrepItemList.Item(loopItem).ComponentNumber = newComponent.ComponentNumber
                mylogrepItemList.Item(loopItem).ComponentTitle = newComponent.ComponentTitleUni
                mylogrepItemList.Item(loopItem).UpdateEdit(False, "")
            Next

            ' The owner is refreshed first and then flagged, so it can tell that the component was
            ' replaced.
            TryCast(Me.Owner, dlgJobNewEdit).RefreshData()

            TryCast(Me.Owner, dlgJobNewEdit).flagComponentChanged = True

            ' With the flag set, FormClosing shows the update splash before the form closes.
            Me.flagCanClose = True
            Me.Close()
        Else
            XtraMessageBox.Show("Component number not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
End Class
