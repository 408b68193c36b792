' Form whose group box custom buttons show the WaitF wait form and then close it at once; the
' constructor only runs the designer's InitializeComponent.
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonsPanelControl
Public Class A_Templates
    Private Sub gboxX_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Select Case e.Button.Properties.VisibleIndex
            Case 0
            Case 1
        End Select
        Dim splashScreenManager1 As New DevExpress.XtraSplashScreen.SplashScreenManager
        ' ShowForm and CloseForm are shared calls on the splash manager, so the wait form is
        ' visible only between these two lines.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
    End Sub
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

End Class
