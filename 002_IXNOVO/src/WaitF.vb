''' <summary>
''' The wait form that SplashScreenManager.ShowForm shows while a window loads its data. It shows
''' the "Please Wait" caption and "Loading ..." description of its base.
''' </summary>
Public Class WaitF
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
End Class
