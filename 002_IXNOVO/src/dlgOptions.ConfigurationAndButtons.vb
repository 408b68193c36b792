' Moves server connection settings between the options dialog's text boxes and two stores: a
' servers configuration object kept in the vessels database, and a gzip-compressed binary file.
' Both file routines must read and write their strings in the same order, because nothing in the
' file marks which value is which. The save-to-database path tests the MsSQL login before it
' writes. It also needs a vessels connection string already held by frmZALVINIA.ZALVINIA. The
' remaining handlers open help, check hour fields, switch system version, language and test mode,
' start database conversion steps and manage the owner logo bytes on the main form.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraSplashScreen

Partial Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saving passes three gates in order. First comes a server-level MsSQL test, then a check that
    ''' the main form holds a vessels connection string, then a test against the named vessels
    ''' database. The configuration is marked valid and written with UpdateEdit only when the last
    ''' test returns a non-empty string.
    ''' </summary>
    Private Sub cbtSaveConfigurationToDatabase_Click(sender As Object, e As EventArgs) Handles cbtSaveConfigurationToDatabase.Click

        XtraMessageBox.Show("Check all connection tests befere saving configuration to database",
                            "Options - servers configuration save", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' An empty string from the test means failure. The database argument is empty here, so
        ' only the server name, login and password are checked at this stage.
        If modCom.funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, "", True) = "" Then
            XtraMessageBox.Show("MsSQL server connection fail. Check parameters.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim loadConfiguration As New clsServersConfiguration

        ' An empty connection string leaves the dialog with no database to store into, so the else
        ' branch reports it and nothing is written.
        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            loadConfiguration.VesselsConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString

            With loadConfiguration
                .MsSQLServerName = txtMsSQLServerName.Text
                .MsSQLServerLogin = txtMsSQLServerLogin.Text
                .MsSQLServerPassword = txtMsSQLServerPassword.Text
                .MsSQLVesselsDatabaseName = txtMsSQLVesselsDatabase.Text

                .FTPServerName = txtFTPServerName.Text
                .FTPServerLogin = txtFTPServerLogin.Text
                .FTPSeverPassword = txtFTPServerPassword.Text
                .FTPUsersRoot = txtFTPUsersRoot.Text
                .FTPUpgradeRoot = txtFTPUpgradeRoot.Text

                .MySQLSeverName = txtMySQLServerName.Text
                .MySQLSeverLogin = txtMySQLServerLogin.Text
                .MySQLSeverPassword = txtMySQLServerPassword.Text

                ' CInt throws on empty or non-numeric text, which falls back to 30. For example,
                ' "abc" or a blank box stores 30, while "45" stores 45.
                Try
                    .MySQLTimeout = CInt(txtMySQLTimeout.Text)
                Catch ex As Exception
                    .MySQLTimeout = 30
                End Try

                ' The port uses the same fallback: blank or non-numeric text stores 3306.
                Try
                    .MySQLPortNumber = CInt(txtMySQLPort.Text)
                Catch ex As Exception
                    .MySQLPortNumber = 3306
                End Try

                .MySQLDatabaseName = txtMySQLDatabase.Text

                ' This second test includes the vessels database name. A reachable server with a
                ' wrong database name therefore ends in the error branch, and IsValidConfiguration
                ' stays unset.
                If .TestInternalConnectionMSSQL(.MsSQLServerName, .MsSQLServerLogin, .MsSQLServerPassword, .MsSQLVesselsDatabaseName, True) <> "" Then
                    .IsValidConfiguration = True
                    .UpdateEdit()
                    XtraMessageBox.Show("Configuration saved to server.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    XtraMessageBox.Show("MsSQL database - improper credentials. Check data", "Options - servers configuration save",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With

        Else
            XtraMessageBox.Show("Connection to database not established or options not saved yet", "Options - servers configuration save",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' This is the reverse of the save handler: it fills every server field from the configuration
    ''' object built on the vessels connection string. Timeout and port come back as the ToString
    ''' text of their numbers, and the help directory box is not touched.
    ''' </summary>
    Private Sub cbtLoadConfigurationFromDatabase_Click(sender As Object, e As EventArgs) Handles cbtLoadConfigurationFromDatabase.Click

        If frmZALVINIA.ZALVINIA.VesselsConnectionString <> "" Then
            Dim loadConfiguration As New clsServersConfiguration(frmZALVINIA.ZALVINIA.VesselsConnectionString)

            With loadConfiguration
                txtMsSQLServerName.Text = .MsSQLServerName
                txtMsSQLServerLogin.Text = .MsSQLServerLogin
                txtMsSQLServerPassword.Text = .MsSQLServerPassword
                txtMsSQLVesselsDatabase.Text = .MsSQLVesselsDatabaseName

                txtFTPServerName.Text = .FTPServerName
                txtFTPServerLogin.Text = .FTPServerLogin
                txtFTPServerPassword.Text = .FTPSeverPassword
                txtFTPUsersRoot.Text = .FTPUsersRoot
                txtFTPUpgradeRoot.Text = .FTPUpgradeRoot

                txtMySQLServerName.Text = .MySQLSeverName
                txtMySQLServerLogin.Text = .MySQLSeverLogin
                txtMySQLServerPassword.Text = .MySQLSeverPassword
                txtMySQLTimeout.Text = .MySQLTimeout.ToString
                txtMySQLPort.Text = .MySQLPortNumber.ToString
                txtMySQLDatabase.Text = .MySQLDatabaseName
            End With
        Else
            XtraMessageBox.Show("Connection to database not established or options not saved yet", "Options - servers configuration save",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Writes sixteen length-prefixed strings in a fixed order: four MsSQL values, four FTP values
    ''' followed by the help directory, six MySQL values with port before timeout, then the FTP
    ''' upgrade root. procLoadConfigurationFromFile reads them back by position, so reordering or
    ''' inserting a value here shifts every later value into the wrong box.
    ''' </summary>
    Private Sub procSaveConfigurationToFile(ByVal nFileName As String)

        Try
            ' FileMode.Create replaces an existing file of the same name.
            Dim fsStream As New FileStream(nFileName, FileMode.Create)
            Dim zipStream As New GZipStream(fsStream, CompressionMode.Compress)
            Dim configurationWriter As New BinaryWriter(zipStream)

            configurationWriter.Write(txtMsSQLServerName.Text)
            configurationWriter.Write(txtMsSQLServerLogin.Text)
            configurationWriter.Write(txtMsSQLServerPassword.Text)
            configurationWriter.Write(txtMsSQLVesselsDatabase.Text)

            configurationWriter.Write(txtFTPServerName.Text)
            configurationWriter.Write(txtFTPServerLogin.Text)
            configurationWriter.Write(txtFTPServerPassword.Text)
            configurationWriter.Write(txtFTPUsersRoot.Text)
            configurationWriter.Write(txtHelpDirectory.Text)

            configurationWriter.Write(txtMySQLServerName.Text)
            configurationWriter.Write(txtMySQLServerLogin.Text)
            configurationWriter.Write(txtMySQLServerPassword.Text)
            configurationWriter.Write(txtMySQLPort.Text)
            configurationWriter.Write(txtMySQLTimeout.Text)
            configurationWriter.Write(txtMySQLDatabase.Text)

            configurationWriter.Write(txtFTPUpgradeRoot.Text)

            ' Closing the writer also closes the gzip and file streams beneath it, which writes
            ' the final compressed block. The file is only complete after this call.
            configurationWriter.Close()

        Catch ex As Exception
            ' Any exception while creating or writing is reported with this one message, whatever
            ' its real cause.
            XtraMessageBox.Show("Improper file name.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The file is opened before the Try, so a missing or locked file raises to the caller instead
    ''' of showing the message box below.
    ''' </summary>
    Private Sub procLoadConfigurationFromFile(ByVal nFileName As String)

        Dim fsStream As New FileStream(nFileName, FileMode.Open)
        Dim zipStream As New GZipStream(fsStream, CompressionMode.Decompress)
        Dim configurationReader As New BinaryReader(zipStream)

        With Me
            Try
                .txtMsSQLServerName.Text = configurationReader.ReadString
                .txtMsSQLServerLogin.Text = configurationReader.ReadString
                .txtMsSQLServerPassword.Text = configurationReader.ReadString
                .txtMsSQLVesselsDatabase.Text = configurationReader.ReadString

                .txtFTPServerName.Text = configurationReader.ReadString
                .txtFTPServerLogin.Text = configurationReader.ReadString
                .txtFTPServerPassword.Text = configurationReader.ReadString
                .txtFTPUsersRoot.Text = configurationReader.ReadString
                .txtHelpDirectory.Text = configurationReader.ReadString

                .txtMySQLServerName.Text = configurationReader.ReadString
                .txtMySQLServerLogin.Text = configurationReader.ReadString
                .txtMySQLServerPassword.Text = configurationReader.ReadString
                .txtMySQLPort.Text = configurationReader.ReadString
                .txtMySQLTimeout.Text = configurationReader.ReadString
                .txtMySQLDatabase.Text = configurationReader.ReadString

                ' The upgrade root is the last value in the file. If the stream ends before it,
                ' this inner Catch swallows the error, so the fifteen earlier fields load without
                ' any message.
                Try
                    .txtFTPUpgradeRoot.Text = configurationReader.ReadString
                Catch ex As Exception

                End Try

            Catch ex As Exception
                ' A failed read stops the sequence. Boxes before the failing one keep their new
                ' values, and later boxes keep what they already held.
                XtraMessageBox.Show("Improper file format. Not all configuration settings loaded properly", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally closes the reader, and with it the gzip and file streams, on success and
                ' on failure.
                configurationReader.Close()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' The main form's viewer setting picks the built-in help form or the system browser, and its
    ''' location setting picks on-line or local files. The language picks the English or Polish
    ''' page. Values that no Case matches do nothing.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"
                ' ManageFrame decides whether another help frame may open. A False result shows a
                ' message and creates no form.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim tmpFrmHelp As New frmHelp()
                    tmpFrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    tmpFrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is configured but the internet test fails, the
                            ' help form switches to the local copy and uses the same file name.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                tmpFrmHelp.HelpFilesLocation = "Local server"
                            Else
                                tmpFrmHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Languages other than English and Polish leave HelpFile unset when
                            ' the form is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    tmpFrmHelp.HelpFile = "2110_Options.html"
                                Case "Polish"
                                    tmpFrmHelp.HelpFile = "2110_OptionsPOL.html"
                            End Select

                        Case "Local server"
                            tmpFrmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    tmpFrmHelp.HelpFile = "2110_Options.html"
                                Case "Polish"
                                    tmpFrmHelp.HelpFile = "2110_OptionsPOL.html"
                            End Select

                    End Select
                    tmpFrmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The browser branch passes the built address to the shell.
                                ' On-line pages get a web address built from HelpDirectoryOnLine.
                                ' Local pages simply append the file name to HelpDirectoryLocal,
                                ' so that value must already end with a path separator.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2110_Options.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2110_OptionsPOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2110_Options.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2110_OptionsPOL.html")
                        End Select
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Both time fields share one hour check, which receives the editor and the event's Cancel
    ''' flag.
    ''' </summary>
    Private Sub txtAutosynchronizationTime_Validating(sender As Object, e As CancelEventArgs) Handles txtAutosynchronizationTime.Validating
        procValidateTxtHourDX(txtAutosynchronizationTime, e.Cancel)
    End Sub

    Private Sub txtAutosynchronizationStartTime_Validating(sender As Object, e As CancelEventArgs) Handles txtAutosynchronizationStartTime.Validating
        procValidateTxtHourDX(txtAutosynchronizationStartTime, e.Cancel)
    End Sub

    ''' <summary>
    ''' Only the texts "Ship" and "Office" change DBSystem on the main form. Any other selection
    ''' leaves it as it was.
    ''' </summary>
    Private Sub cmbSystemVersion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSystemVersion.SelectedIndexChanged

        Select Case cmbSystemVersion.Text
            Case "Ship"
                frmZALVINIA.ZALVINIA.DBSystem = "Ship"

            Case "Office"
                frmZALVINIA.ZALVINIA.DBSystem = "Office"
        End Select

    End Sub

    ''' <summary>
    ''' Each conversion button runs exactly one step on the main form, named by its pair of numbers.
    ''' The dialog enforces no order between the steps.
    ''' </summary>
    Private Sub cbtConvertFrom20To25_Click(sender As Object, e As EventArgs) Handles cbtConvertFrom20To25.Click
        frmZALVINIA.ZALVINIA.EnforceConvertDatabaseFrom20To25()
    End Sub

    Private Sub cbtConvertFrom25To27_Click(sender As Object, e As EventArgs) Handles cbtConvertFrom25To27.Click
        frmZALVINIA.ZALVINIA.EnforceConvertDatabaseFrom25To27()
    End Sub

    Private Sub cbtConvertFrom27To28_Click(sender As Object, e As EventArgs) Handles cbtConvertFrom27To28.Click
        frmZALVINIA.ZALVINIA.EnforceConvertDatabaseFrom27To28()
    End Sub

    Private Sub cbtConvertFrom28To29_Click(sender As Object, e As EventArgs) Handles cbtConvertFrom28To29.Click
        frmZALVINIA.ZALVINIA.EnforceConvertDatabaseFrom28To29()
    End Sub

    Private Sub cbtShowVoyagerStations_Click(sender As Object, e As EventArgs) Handles cbtShowVoyagerStations.Click

        ' Both voyager dialogs receive the vessels connection string and open modally with this
        ' form as owner.
        Dim nDlgVoyStations As New dlgVoyagerStations(frmZALVINIA.ZALVINIA.VesselsConnectionString)
        nDlgVoyStations.ShowDialog(Me)

    End Sub

    Private Sub cbtViewSavedConfiguration_Click(sender As Object, e As EventArgs) Handles cbtViewSavedConfiguration.Click

        Dim nDlgVoyConfigurationView As New dlgVoyagerConfigurationView(frmZALVINIA.ZALVINIA.VesselsConnectionString)
        nDlgVoyConfigurationView.ShowDialog(Me)

    End Sub

    Private Sub cmbSystemLanguage_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbSystemLanguage.ButtonClick

        ' Captions are compared exactly, including the trailing space. Buttons with any other
        ' caption do nothing.
        Select Case e.Button.Caption

            Case "PL "
                ' Vessel entries are visited by position and each is asked about separately.
                ' Answering No skips only that vessel.
                For j = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If XtraMessageBox.Show("Convert database " & frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.VesselName & " to polish language?",
                                       "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' The wait form opens for each vessel and closes in Finally, so a failing
                        ' conversion still removes it. That exception then leaves the loop, and
                        ' later vessels are not offered.
                        SplashScreenManager.ShowForm(Me, GetType(WaitFTop))
                        Try

                        Dim nVesselJobLayoutList As New clsMAJobLayoutList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.DatabaseConnectionString)
                        Dim nVesselMAJobList As New clsMAJobList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.DatabaseConnectionString,
                                                                 frmZALVINIA.ZALVINIA.VesselsConnectionString, True)
                        Dim nVesselMALogReportItemList As New clsMALogReportItemList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value, True)

                        ' Three lists are converted. Job layouts and jobs use the vessels
                        ' connection string, and log report items use the vessel's own database
                        ' string plus the vessels string.
                        nVesselJobLayoutList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                        nVesselMAJobList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                        nVesselMALogReportItemList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.DatabaseConnectionString,
                                                                     frmZALVINIA.ZALVINIA.VesselsConnectionString)

                        ' The stored language is the combo's current text, not the button caption.
                        ' UpdateEdit persists the vessel status only after all three conversions
                        ' have finished.
                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.VesselStatus.DBLanguage = cmbSystemLanguage.Text
                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                        Finally
                        SplashScreenManager.CloseForm()
                        End Try
                    End If
                Next

            Case "EN "
                ' This mirrors the Polish branch, calling the ENG conversions on the same three
                ' lists.
                For j = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If XtraMessageBox.Show("Convert database " & frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.VesselName & " to english language?",
                                       "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        SplashScreenManager.ShowForm(Me, GetType(WaitFTop))
                        Try

                        Dim nVesselJobLayoutList As New clsMAJobLayoutList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.DatabaseConnectionString)
                        Dim nVesselMAJobList As New clsMAJobList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.DatabaseConnectionString,
                                                                 frmZALVINIA.ZALVINIA.VesselsConnectionString, True)
                        Dim nVesselMALogReportItemList As New clsMALogReportItemList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value, True)

                        nVesselJobLayoutList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                        nVesselMAJobList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                        nVesselMALogReportItemList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.DatabaseConnectionString,
                                                                     frmZALVINIA.ZALVINIA.VesselsConnectionString)

                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.VesselStatus.DBLanguage = cmbSystemLanguage.Text
                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                        Finally
                        SplashScreenManager.CloseForm()
                        End Try
                    End If
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Test mode is switched on frmZALVINIA itself. While it is on, the database save and load
    ''' buttons are disabled, so stored server configuration cannot be read or overwritten from this
    ''' dialog.
    ''' </summary>
    Private Sub chkTestMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkTestMode.CheckedChanged
        Select Case Me.chkTestMode.Checked
            Case True
                frmZALVINIA.TestModeSwitch(True)
                Me.cbtSaveConfigurationToDatabase.Enabled = False
                Me.cbtLoadConfigurationFromDatabase.Enabled = False
            Case False
                frmZALVINIA.TestModeSwitch(False)
                Me.cbtSaveConfigurationToDatabase.Enabled = True
                Me.cbtLoadConfigurationFromDatabase.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' The picture box loads the image asynchronously, while the stored bytes are read straight
    ''' from disk. The saved array therefore does not depend on the picture finishing its load.
    ''' </summary>
    Private Sub cbtLoadOwnerLogo_Click(sender As Object, e As EventArgs) Handles cbtLoadOwnerLogo.Click

        ' The file dialog starts in the user's desktop folder on every click.
        Me.dlgLoadLogoFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        If Me.dlgLoadLogoFile.ShowDialog() = DialogResult.OK Then

            Dim nFileName As String = Me.dlgLoadLogoFile.FileName
            Dim nFile As New FileInfo(nFileName)

            ' The file is checked for existence again after the dialog returns, and a missing file
            ' changes neither the picture nor the stored bytes.
            If nFile.Exists = True Then
                Me.picOwnerLogo.LoadAsync(nFileName)

                Dim nBinFile() As Byte = File.ReadAllBytes(nFileName)
                frmZALVINIA.ZALVINIA.StatusSystem.OwnerLogoByte = nBinFile

            Else
                XtraMessageBox.Show("Logo file not found", "Load logo graphic")
            End If

        Else
            XtraMessageBox.Show("Logo file not selected", "Load logo graphic")
        End If

    End Sub

    Private Sub cbtClearOwnerLogo_Click(sender As Object, e As EventArgs) Handles cbtClearOwnerLogo.Click
        Me.picOwnerLogo.Image = Nothing
        ' Clearing stores a zero-length array rather than Nothing, so code reading OwnerLogoByte
        ' gets an empty array after this.
        frmZALVINIA.ZALVINIA.StatusSystem.OwnerLogoByte = New Byte() {}
    End Sub

End Class
