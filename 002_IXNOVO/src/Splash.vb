''' <summary>
''' The About window (Help, About): the program's title, version and copyright.
''' </summary>
Public Class Splash

    Private Sub Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            lblInfo.Text = .Title & ControlChars.Lf & ControlChars.Lf &
                           "Version " & .Version.Major.ToString & "." & .Version.Minor.ToString & ControlChars.Lf &
                           .Copyright
        End With
    End Sub

End Class
