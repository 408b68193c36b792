' Controls what happens when the form closes: FormClosing never cancels the close and shows
' SplashUpdated only when flagCanClose is True, then FormClosed stores the ManageFrame result in
' flagCanClose.
Imports DevExpress.XtraEditors
Partial Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub dlgOptions_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed fires after FormClosing, so this value is what the next FormClosing reads.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "Options", 1, "View")
    End Sub

    Private Sub dlgOptions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Both branches allow the close; the flag only decides whether the splash dialog is shown
        ' first.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub
End Class
