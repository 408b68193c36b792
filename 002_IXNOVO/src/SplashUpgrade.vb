''' <summary>
''' Versions overview: shown after the station was upgraded to a newer program version, and from
''' Help, Versions overview. It tells the version now installed, in the About window's frame.
''' </summary>
Public Class SplashUpgrade
    Inherits Splash

    Private Sub SplashUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Versions overview"
        With My.Application.Info
            lblInfo.Text = .Title & ControlChars.Lf & ControlChars.Lf &
                           "Installed version: " & .Version.Major.ToString & "." & .Version.Minor.ToString
        End With
    End Sub

End Class
