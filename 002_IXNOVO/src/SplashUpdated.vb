''' <summary>
''' Short notice, shown modally after a record is saved, that the data were updated. It closes
''' itself after a moment (or on a click), so the dialog that showed it can go on closing.
''' </summary>
Public Class SplashUpdated

    Private Sub SplashUpdated_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The default instance is shown again after each save, so the timer starts anew each time.
        timClose.Stop()
        timClose.Start()
    End Sub

    Private Sub timClose_Tick(sender As Object, e As EventArgs) Handles timClose.Tick
        timClose.Stop()
        Me.Close()
    End Sub

    Private Sub lblUpdated_Click(sender As Object, e As EventArgs) Handles lblUpdated.Click
        timClose.Stop()
        Me.Close()
    End Sub

End Class
