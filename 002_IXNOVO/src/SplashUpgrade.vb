''' <summary>
''' Versions overview: shown after the station was upgraded to a newer program version, and from
''' Help, Versions overview. It tells the version now installed.
''' </summary>
Public Class SplashUpgrade

    Private Sub SplashUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            lblInfo.Text = .Title & ControlChars.Lf & ControlChars.Lf &
                           "Installed version: " & .Version.Major.ToString & "." & .Version.Minor.ToString
        End With
    End Sub

End Class
