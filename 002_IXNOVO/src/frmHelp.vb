''' <summary>
''' Shows a help page in an embedded web browser, building the address from public fields that must
''' be set before the form is shown. Loading restores the saved size and position; closing saves
''' them and reports the Help view's closure to the main form's frame manager. The back and forward
''' buttons follow the browser's history, and the print button opens its print dialog.
''' </summary>
Public Class frmHelp
    Public HelpDirectoryOnLine As String
    Public HelpDirectoryLocal As String
    Public HelpFile As String
    ''' <summary>
    ''' Must be exactly "On-line" or "Local server"; any other value leaves the browser empty and
    ''' the title stuck at "loading".
    ''' </summary>
    Public HelpFilesLocation As String

    Private Sub frmHelp_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmHelp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'SAVE SIZE AND POSITION
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "Help", 1, "View")
    End Sub

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetFormSize(Me, False)
    End Sub

    Private Sub frmHelp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Me.Text = "VOYAGER Help - loading...please wait."

            Select Case HelpFilesLocation
                Case "On-line" ' OnLine
                    Dim helpOnLine As Uri
                    ' Plain concatenation, so the online directory must end with "/" for the file
                    ' name to join correctly; a malformed result throws and is caught below.
                    helpOnLine = New Uri(HelpDirectoryOnLine & HelpFile)
                    webHelp.Url = helpOnLine
                    webHelp.Navigate(helpOnLine)
                    webHelp.Refresh()
                    Me.Text = "VOYAGER Help (on-line)"
                Case "Local server"   ' Local
                    webHelp.Navigate(HelpDirectoryLocal & HelpFile)
                    webHelp.Refresh()
                    Me.Text = "VOYAGER Help (local server)"
            End Select

        Catch ex As System.Exception
            ' Every failure, including a bad address, shows this same message and leaves the
            ' loading title in place.
            DevExpress.XtraEditors.XtraMessageBox.Show("Help index not found", "Info", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub webHelp_CanGoBackChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles webHelp.CanGoBackChanged
        ' Runs whenever the browser's history changes, keeping the button disabled when there is
        ' no page to return to.
        strbutGoBack.Enabled = webHelp.CanGoBack
    End Sub

    Private Sub webHelp_CanGoForwardChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles webHelp.CanGoForwardChanged
        strbutGoForward.Enabled = webHelp.CanGoForward
    End Sub

    Private Sub webHelp_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles webHelp.Navigated
    End Sub

    Private Sub strbutGoBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles strbutGoBack.Click
        webHelp.GoBack()
    End Sub

    Private Sub strbutGoForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles strbutGoForward.Click
        webHelp.GoForward()
    End Sub

    Private Sub strbutPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles strbutPrint.Click
        webHelp.ShowPrintDialog()
    End Sub

End Class
