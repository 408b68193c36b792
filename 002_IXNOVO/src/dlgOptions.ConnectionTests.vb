' Handles the options dialog's connection-test buttons and its buttons for saving and loading the
' configuration file. Each single-test button reads the current text boxes and tries one MsSQL,
' MySQL or FTP connection through the modCom helpers or the form's ftpSynchronizer. It then
' reports pass or fail in a message box. The full configuration test runs the same checks, then
' walks every vessel stored in frmZALVINIA.ZALVINIA. It collects one clsTestResult row per check
' into a clsTestResultList, which is finally shown as a repTestMode report preview. Each FTP check
' makes its own Connect call on the shared ftpSynchronizer and disconnects within the same block.
Imports System.IO
Imports System.Net.Mail
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Imports Newtonsoft.Json
Imports OpenPop.Mime

Partial Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Tests only the server login by passing an empty database name, unlike the vessels button
    ''' below. An empty return from the helper is treated as failure and anything else as success;
    ''' the returned text itself is never shown.
    ''' </summary>
    Private Sub cbtTestServerConnection_Click(sender As Object, e As EventArgs) Handles cbtTestServerConnection.Click

        Dim strResult As String = modCom.funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, "", True)

        If strResult = "" Then
            XtraMessageBox.Show("MsSQL server connection fail. Check parameters.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            XtraMessageBox.Show("MsSQL server connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Same check as the server button, but it passes txtMsSQLVesselsDatabase as the database, so
    ''' the result also depends on that database name.
    ''' </summary>
    Private Sub cbtTestVesselsDBConnection_Click(sender As Object, e As EventArgs) Handles cbtTestVesselsDBConnection.Click

        Dim strResult As String = modCom.funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, txtMsSQLVesselsDatabase.Text, True)

        If strResult = "" Then
            XtraMessageBox.Show("Vessels database connection fail. Check parameters.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            XtraMessageBox.Show("Connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Uses the fixed FTP port 21 with the typed server name, login and password; only the Connect
    ''' result decides which message appears.
    ''' </summary>
    Private Sub cbtTestFTPConnection_Click(sender As Object, e As EventArgs) Handles cbtTestFTPConnection.Click

        With ftpSynchronizer

            If .Connect(txtFTPServerName.Text, 21, txtFTPServerLogin.Text, txtFTPServerPassword.Text) Then
                XtraMessageBox.Show("Connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Disconnect is called only after a successful Connect, since the failure branch
                ' has no session to close.
                .Disconnect()
            Else
                XtraMessageBox.Show("FTP server connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End With

    End Sub

    Private Sub cbtTestFTPUsersRoot_Click(sender As Object, e As EventArgs) Handles cbtTestFTPUsersRoot.Click

        With ftpSynchronizer

            If .Connect(txtFTPServerName.Text, 21, txtFTPServerLogin.Text, txtFTPServerPassword.Text) Then

                ' The root text is joined directly to "_test.txt", so it must end with a path
                ' separator. The check passes only if _test.txt exists in that folder. The file is
                ' downloaded to the user's temporary folder.
                If .Get(txtFTPUsersRoot.Text & "_test.txt", Path.Combine(Path.GetTempPath(), "_test.txt"), 0) Then
                    XtraMessageBox.Show("Connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    XtraMessageBox.Show("FTP server users root connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                ' Disconnect runs whether or not the download succeeded, so the shared
                ' ftpSynchronizer is released before any later test reuses it.
                .Disconnect()
            Else
                XtraMessageBox.Show("FTP server connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same procedure as the users-root test, but it probes for _test.txt under txtFTPUpgradeRoot.
    ''' That text is concatenated, not combined, so it too needs a trailing separator.
    ''' </summary>
    Private Sub cbtTestFTPUpgradeRoot_Click(sender As Object, e As EventArgs) Handles cbtTestFTPUpgradeRoot.Click

        With ftpSynchronizer

            If .Connect(txtFTPServerName.Text, 21, txtFTPServerLogin.Text, txtFTPServerPassword.Text) Then

                ' The download target is the same temporary path the users-root test uses.
                If .Get(txtFTPUpgradeRoot.Text & "_test.txt", Path.Combine(Path.GetTempPath(), "_test.txt"), 0) Then
                    XtraMessageBox.Show("Connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    XtraMessageBox.Show("FTP server upgrade root connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                .Disconnect()
            Else
                XtraMessageBox.Show("FTP server connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End With

    End Sub

    Private Sub cbtTestMySQLConnection_Click(sender As Object, e As EventArgs) Handles cbtTestMySQLConnection.Click

        ' intError packs both validation failures into one number: 1 for a non-numeric timeout and
        ' 10 for a non-numeric port, so the only possible sums are 0, 1, 10 and 11. For example,
        ' timeout "abc" with port "3306" gives 1, which shows only the timeout message.
        Dim intError As Integer = 0

        ' IsNumeric returns False for an empty string, so a blank timeout box also adds 1 here.
        If Not IsNumeric(txtMySQLTimeout.Text) Then intError = intError + 1
        If Not IsNumeric(txtMySQLPort.Text) Then intError = intError + 10

        ' Only case 0 reaches the server; every other case shows a message naming the offending
        ' field or fields and makes no connection attempt.
        Select Case intError

            Case 0
                Dim strResult As String = modCom.funTestInternalConnectionMySQL(txtMySQLServerName.Text, txtMySQLServerLogin.Text, txtMySQLServerPassword.Text, txtMySQLTimeout.Text, txtMySQLPort.Text, "", True)
                If strResult = "" Then
                    XtraMessageBox.Show("Server connection fail. Check parameters.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    XtraMessageBox.Show("Connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 1
                XtraMessageBox.Show("Numeric value required for timeout. Default timeout 30, remain blank if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 10
                XtraMessageBox.Show("Numeric value required for port. Default port 3306, remain blank if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 11
                XtraMessageBox.Show("Numeric value required for port and timeout. Remain blanks if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Since only 1 and 10 are ever added, no other value can arise, and this branch does
            ' nothing.
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Repeats the MySQL server test with the same timeout and port validation. It passes
    ''' txtMySQLDatabase, so the result also depends on the users database name.
    ''' </summary>
    Private Sub cbtTestMySQLConnectionUsersDatabase_Click(sender As Object, e As EventArgs) Handles cbtTestMySQLConnectionUsersDatabase.Click

        Dim intError As Integer = 0

        If Not IsNumeric(txtMySQLTimeout.Text) Then intError = intError + 1
        If Not IsNumeric(txtMySQLPort.Text) Then intError = intError + 10

        Select Case intError

            Case 0
                Dim strResult As String = modCom.funTestInternalConnectionMySQL(txtMySQLServerName.Text, txtMySQLServerLogin.Text, txtMySQLServerPassword.Text, txtMySQLTimeout.Text, txtMySQLPort.Text, txtMySQLDatabase.Text, True)
                If strResult = "" Then
                    XtraMessageBox.Show("Server connection fail. Check parameters.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    XtraMessageBox.Show("Connected successfully.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 1
                XtraMessageBox.Show("Numeric value required for timeout. Default timeout 30, remain blank if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 10
                XtraMessageBox.Show("Numeric value required for port. Default port 3306, remain blank if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 11
                XtraMessageBox.Show("Numeric value required for port and timeout. Remain blanks if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Builds the report in a fixed order: global MsSQL, MySQL and FTP rows from the text boxes,
    ''' then a separator, then per-vessel rows from the stored configuration. A failing check adds a
    ''' failing row and the run continues. An exception outside the inner Try blocks ends the run in
    ''' the outer Catch, where no report is shown.
    ''' </summary>
    Private Sub cbtConfigurationTest_Click(sender As Object, e As EventArgs) Handles cbtConfigurationTest.Click

        ' result keeps the rows in display order; test is reused as a scratch reference for each
        ' new row before it is added.
        Dim result As New clsTestResultList
        Dim test As clsTestResult

        ' The prompt comes before the button is disabled, so declining returns with the dialog
        ' left exactly as it was.
        If XtraMessageBox.Show("Configuration entire test requires Internet connection, if connection not available external tests will not be done - proceed?", "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return

        ' Disabled for the whole run so a second click cannot start an overlapping test. It is
        ' re-enabled after the Try block on both the normal path and the error path.
        cbtConfigurationTest.Enabled = False

        Try

            ' The WaitFTop wait form stays up during the blocking checks. Both the normal path and
            ' the Catch close it before anything else is shown.
            SplashScreenManager.ShowForm(Me, GetType(WaitFTop))

            'Global
            test = New clsTestResult("Global configuration test", "", True, "")
            result.Add(test)

            ' Rows built with a title, an empty value, True and an empty message act as section
            ' headings in the report, as here for MsSQL and below for MySQL and FTP.
            test = New clsTestResult("MsSQL", "", True, "")
            result.Add(test)

            ' The quick helper decides pass or fail. Only on failure is the ExCommunicate variant
            ' called, to get error text for the row, so a failing server is contacted twice.
            If funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, "", True) = "" Then
                Dim strError As String = funTestInternalConnectionMSSQLExCommunicate(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, "", True)
                test = New clsTestResult("MsSQL server instance address\name", txtMsSQLServerName.Text, False, strError)
                result.Add(test)
            Else
                test = New clsTestResult("MsSQL server instance address\name", txtMsSQLServerName.Text, True, "")
                result.Add(test)
            End If

            ' Same pattern for the vessels database. The row's value column shows the server name,
            ' not the database name.
            If funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, txtMsSQLVesselsDatabase.Text, True) = "" Then
                Dim strError As String = funTestInternalConnectionMSSQLExCommunicate(txtMsSQLServerName.Text, txtMsSQLServerLogin.Text, txtMsSQLServerPassword.Text, txtMsSQLVesselsDatabase.Text, True)
                test = New clsTestResult("MsSQL server database VESSELS", txtMsSQLServerName.Text, False, strError)
                result.Add(test)
            Else
                test = New clsTestResult("MsSQL server database VESSELS", txtMsSQLServerName.Text, True, "")
                result.Add(test)
            End If

            test = New clsTestResult("MySQL", "", True, "")
            result.Add(test)

            ' Same 1 and 10 encoding as the single MySQL buttons, and each failing field also adds
            ' its own explanatory row.
            Dim intMsError As Integer = 0

            If Not IsNumeric(txtMySQLTimeout.Text) Then
                test = New clsTestResult("MySQL timeout not set", txtMySQLTimeout.Text, False, "Numeric value required by default 30, remain blank if omited")
                result.Add(test)
                intMsError = intMsError + 1
            End If

            If Not IsNumeric(txtMySQLPort.Text) Then
                test = New clsTestResult("MySQL port number not set", txtMySQLPort.Text, False, "Numeric value required by default 3306, remain blank if omited")
                result.Add(test)
                intMsError = intMsError + 10
            End If

            ' Any nonzero value skips the server check and adds a "Not tested" row, so the report
            ' still lists the server line.
            If intMsError = 0 Then

                If funTestInternalConnectionMySQL(txtMySQLServerName.Text, txtMySQLServerLogin.Text, txtMySQLServerPassword.Text, txtMySQLTimeout.Text, txtMySQLPort.Text, "", True) = "" Then
                    Dim strError As String = funTestInternalConnectionMySQLExCommunicate(txtMySQLServerName.Text, txtMySQLServerLogin.Text, txtMySQLServerPassword.Text, txtMySQLTimeout.Text, txtMySQLPort.Text, "", True)
                    test = New clsTestResult("MySQL server instance address\name", txtMySQLServerName.Text, False, strError)
                    result.Add(test)
                Else
                    test = New clsTestResult("MySQL server instance address\name", txtMySQLServerName.Text, True, "")
                    result.Add(test)
                End If

            Else
                test = New clsTestResult("MySQL server instance address\name", txtMySQLServerName.Text, False, "Not tested. Invalid timeout or port number")
                result.Add(test)
            End If

            ' The validation is repeated for the USERS database check, so a non-numeric timeout or
            ' port adds its row again here, just before the USERS row.
            Dim intMsError2 As Integer = 0

            If Not IsNumeric(txtMySQLTimeout.Text) Then
                test = New clsTestResult("MySQL timeout not set", txtMySQLTimeout.Text, False, "Numeric value required by default 30, remain blank if omited")
                result.Add(test)
                intMsError2 = intMsError2 + 1
            End If

            If Not IsNumeric(txtMySQLPort.Text) Then
                test = New clsTestResult("MySQL port number not set", txtMySQLPort.Text, False, "Numeric value required by default 3306, remain blank if omited")
                result.Add(test)
                intMsError2 = intMsError2 + 10
            End If

            ' Zero means both fields are numeric; the check then mirrors the server check above,
            ' with txtMySQLDatabase added.
            If intMsError2 = 0 Then

                If funTestInternalConnectionMySQL(txtMySQLServerName.Text, txtMySQLServerLogin.Text, txtMySQLServerPassword.Text, txtMySQLTimeout.Text, txtMySQLPort.Text, txtMySQLDatabase.Text, True) = "" Then
                    Dim strError As String = funTestInternalConnectionMySQLExCommunicate(txtMySQLServerName.Text, txtMySQLServerLogin.Text, txtMySQLServerPassword.Text, txtMySQLTimeout.Text, txtMySQLPort.Text, txtMySQLDatabase.Text, True)
                    test = New clsTestResult("MySQL server database USERS", txtMySQLServerName.Text, False, strError)
                    result.Add(test)
                Else
                    test = New clsTestResult("MySQL server database USERS", txtMySQLServerName.Text, True, "")
                    result.Add(test)
                End If

            Else
                test = New clsTestResult("MySQL server database USERS", txtMySQLServerName.Text, False, "Not tested. Invalid timeout or port number")
                result.Add(test)
            End If

            test = New clsTestResult("FTP", "", True, "")
            result.Add(test)

            'FTP server login, password, name
            With ftpSynchronizer

                ' A plain Connect checks the server name and credentials together; Disconnect
                ' happens only when it succeeds.
                If .Connect(txtFTPServerName.Text, 21, txtFTPServerLogin.Text, txtFTPServerPassword.Text) Then
                    .Disconnect()
                    test = New clsTestResult("FTP server name", txtFTPServerName.Text, True, "")
                    result.Add(test)
                Else
                    test = New clsTestResult("FTP server name", txtFTPServerName.Text, False, "Invalid FTP server name or credentials")
                    result.Add(test)
                End If

            End With

            'FTP server users root access
            With ftpSynchronizer

                ' Makes a fresh Connect instead of reusing the earlier session, so a connect
                ' failure here gives this row its own credentials message.
                If .Connect(txtFTPServerName.Text, 21, txtFTPServerLogin.Text, txtFTPServerPassword.Text) Then

                    If .Get(txtFTPUsersRoot.Text & "_test.txt", Path.Combine(Path.GetTempPath(), "_test.txt"), 0) Then
                        test = New clsTestResult("FTP server users root", txtFTPServerName.Text, True, "")
                        result.Add(test)
                    Else
                        test = New clsTestResult("FTP server users root", txtFTPServerName.Text, False, "FTP server users root connection error")
                        result.Add(test)
                    End If

                    .Disconnect()
                Else
                    test = New clsTestResult("FTP server users root", txtFTPServerName.Text, False, "Invalid FTP server name or credentials")
                    result.Add(test)
                End If

            End With


            'FTP server upgrade root access
            With ftpSynchronizer

                ' Unlike the users-root rows, these rows show the upgrade folder path as their
                ' value instead of the server name.
                If .Connect(txtFTPServerName.Text, 21, txtFTPServerLogin.Text, txtFTPServerPassword.Text) Then

                    If .Get(txtFTPUpgradeRoot.Text & "_test.txt", Path.Combine(Path.GetTempPath(), "_test.txt"), 0) Then
                        test = New clsTestResult("FTP server upgrade folder", txtFTPUpgradeRoot.Text, True, "")
                        result.Add(test)
                    Else
                        test = New clsTestResult("FTP server upgrade folder", txtFTPUpgradeRoot.Text, False, "FTP server upgrade folder connection error")
                        result.Add(test)
                    End If

                    .Disconnect()
                Else
                    test = New clsTestResult("FTP server upgrade folder", txtFTPUpgradeRoot.Text, False, "Invalid FTP server name or credentials")
                    result.Add(test)
                End If

            End With

            'Vessels

            test = New clsTestResult("", "", True, "")
            ' A row with empty title and value and True separates the global section from the
            ' vessel section in the report.
            result.Add(test)

            test = New clsTestResult("Vessels configuration tests", "", True, "")
            result.Add(test)

            ' The vessel checks below use the settings stored in frmZALVINIA.ZALVINIA, not the text boxes
            ' above, so unsaved edits in this dialog do not affect them.
            If frmZALVINIA.ZALVINIA.Vessels.Count = 0 Then

                ' An empty vessel list is recorded as a passing row with the note, so the report
                ' still shows a vessels section.
                test = New clsTestResult("Vessels not found", "", True, "Vessels list empty")
                result.Add(test)

            Else

                ' Each vessel adds a heading row, then database, FTP folder, POP3, SMTP and
                ' directory rows, in that order. ElementAt(i).Value picks the i-th entry, so
                ' vessels appear in the collection's enumeration order.
                For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1

                    Dim Vessel As clsVessel = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value

                    ' The vessel database is then tested against the stored server and login, with
                    ' Vessel.VesselDatabase as the database. As in the global section, failure
                    ' triggers the ExCommunicate call for the error text.
                    test = New clsTestResult(Vessel.VesselName, "", True, "")
                    result.Add(test)

                    'Database
                    If funTestInternalConnectionMSSQL(frmZALVINIA.ZALVINIA.MsSQLServer, frmZALVINIA.ZALVINIA.MsSQLLogin, frmZALVINIA.ZALVINIA.MsSQLPassword, Vessel.VesselDatabase, True) = "" Then
                        Dim strError As String = funTestInternalConnectionMSSQLExCommunicate(frmZALVINIA.ZALVINIA.MsSQLServer, frmZALVINIA.ZALVINIA.MsSQLLogin, frmZALVINIA.ZALVINIA.MsSQLPassword, Vessel.VesselDatabase, True)
                        test = New clsTestResult("MsSQL server vessel database", Vessel.VesselDatabase, False, strError)
                        result.Add(test)
                    Else
                        test = New clsTestResult("MsSQL server vessel database", Vessel.VesselDatabase, True, "")
                        result.Add(test)
                    End If

                    'FTP
                    With ftpSynchronizer

                        ' Uses the stored FTP server and credentials on port 21. The first entry
                        ' of VesselPathCollection is treated as the vessel's FTP folder and probed
                        ' for _test.txt like the global roots, so its path needs a trailing
                        ' separator.
                        If .Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then

                            If .Get(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselPaths.VesselPathCollection(0).Path & "_test.txt", Path.Combine(Path.GetTempPath(), "_test.txt"), 0) Then
                                test = New clsTestResult("FTP server vessel folder", frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselPaths.VesselPathCollection(0).Path, True, "")
                                result.Add(test)
                            Else
                                test = New clsTestResult("FTP server vessel folder", frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselPaths.VesselPathCollection(0).Path, False, "FTP server vessel root connection error")
                                result.Add(test)
                            End If

                            .Disconnect()
                        Else
                            test = New clsTestResult("FTP server vessel folder", frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselPaths.VesselPathCollection(0).Path, False, "Invalid FTP server name or credentials")
                            result.Add(test)
                        End If

                    End With


                    'Mail
                    If Vessel.VoyagerPOP3Server <> "" Then

                        Dim Client As New OpenPop.Pop3.Pop3Client()
                        ' POP3 on port 110 without SSL. Connect sits inside the inner Try, so an
                        ' unreachable server is reported as a failed row for this vessel only.

                        Try
                            ' Connect and Authenticate share one Try, so a failure in either gives
                            ' the same authentication message.
                            Client.Connect(Vessel.VoyagerPOP3Server, 110, False)
                            Client.Authenticate(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                            test = New clsTestResult("Vessel mail server receiving", Vessel.VoyagerPOP3Server, True, "")
                            result.Add(test)
                        Catch ex As Exception
                            test = New clsTestResult("Vessel mail server receiving", Vessel.VoyagerPOP3Server, False, "Authentication error. Server, login or password invalid")
                            result.Add(test)
                        End Try

                        ' The mailbox check runs only while the client reports a connection, so
                        ' when Connect itself failed, no mailbox row is added for this vessel.
                        If Client.Connected Then

                            Try
                                ' GetMessageCount exercises the mailbox after login. The passing
                                ' row is added only after both it and Disconnect complete without
                                ' an exception.
                                Client.GetMessageCount()
                                Client.Disconnect()
                                test = New clsTestResult("Vessel mailbox receiving", Vessel.VoyagerMailAddress, True, "")
                                result.Add(test)
                            Catch ex As Exception

                                ' Closes the session on failure if it is still open, before the
                                ' client is disposed below.
                                If Client.Connected Then Client.Disconnect()

                                test = New clsTestResult("Vessel mailbox receiving", Vessel.VoyagerMailAddress, False, "Mailbox receiving error")
                                result.Add(test)
                            End Try

                        End If

                        ' Runs for every vessel with a POP3 server, whatever the outcome of the
                        ' two checks above.
                        Client.Dispose()

                    Else
                        ' A vessel without a POP3 server gets a failing row rather than being
                        ' skipped, and no client is created.
                        test = New clsTestResult("Vessel mail receiving server", Vessel.VoyagerPOP3Server, False, "Mailbox server not defined")
                        result.Add(test)
                    End If

                    If Vessel.VoyagerSMTPServer <> "" Then

                        ' SMTP on port 25 with STARTTLS. The vessel sends a real message to its own
                        ' address, so each full test delivers one mail per vessel that has an SMTP
                        ' server.
                        Dim SmtpClient = New SmtpClient(Vessel.VoyagerSMTPServer, 25)
                        ' The same mail login and password serve both POP3 receiving and SMTP
                        ' sending.
                        SmtpClient.Credentials = New Net.NetworkCredential(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)

                        SmtpClient.EnableSsl = True
                        ' The MailAddress constructor throws on an empty or malformed address. It
                        ' sits outside the Try, so a bad vessel address ends the whole run.
                        Dim vesselAddress = New MailAddress(Vessel.VoyagerMailAddress)

                        Dim MailMessage = New MailMessage()
                        ' From and To are both the vessel's own address.
                        MailMessage.From = New MailAddress(Vessel.VoyagerMailAddress)
                        MailMessage.To.Add(vesselAddress)
                        MailMessage.IsBodyHtml = False
                        MailMessage.Subject = Vessel.VesselName & " - VOYAGER - TEST file"
                        MailMessage.Body = "TEST TEST TEST - check enclosure"

                        ' Only Send is guarded here; a send failure becomes a failing row and the
                        ' vessel's remaining checks still run.
                        Try
                            SmtpClient.Send(MailMessage)
                            test = New clsTestResult("Vessel mailbox test message sending", Vessel.VoyagerMailAddress, True, "")
                            result.Add(test)
                        Catch ex As Exception
                            test = New clsTestResult("Vessel mailbox test message sending", Vessel.VoyagerMailAddress, False, "Test message sending error")
                            result.Add(test)
                        End Try

                        ' The message and client are disposed after the Try on both the success
                        ' and failure paths.
                        MailMessage.Dispose()
                        SmtpClient.Dispose()

                    Else
                        ' As with POP3, an empty SMTP server is recorded as a failing row and no
                        ' client is created.
                        test = New clsTestResult("Vessel mail sending server", Vessel.VoyagerSMTPServer, False, "Mailbox server not defined")
                        result.Add(test)
                    End If


                    'Directories
                    For u As Integer = 1 To Vessel.VesselPaths.VesselPathCollection.Count - 1

                        ' Directory checks start at index 1 because index 0 is the FTP folder
                        ' checked above. For four entries, u runs 1, 2, 3; with one entry, the
                        ' loop body never runs. Each defined path yields an existence row and, if
                        ' it exists, an accessibility row.
                        If Vessel.VesselPaths.VesselPathCollection(u).Path <> "" Then

                            ' The path is checked with System.IO as a directory reachable from
                            ' this machine, not on the FTP server.
                            Dim fi As New DirectoryInfo(Vessel.VesselPaths.VesselPathCollection(u).Path)

                            If fi.Exists Then

                                test = New clsTestResult("Directory exists: " & Vessel.VesselPaths.VesselPathCollection(u).PathDescription, Vessel.VesselPaths.VesselPathCollection(u).Path, True, "")
                                result.Add(test)

                                Try
                                    ' Listing the files is the access test. When it throws, the
                                    ' exception message becomes the row's note.
                                    fi.GetFiles()
                                    test = New clsTestResult("Directory accessible: " & Vessel.VesselPaths.VesselPathCollection(u).PathDescription, Vessel.VesselPaths.VesselPathCollection(u).Path, True, "")
                                    result.Add(test)
                                Catch ex As Exception
                                    test = New clsTestResult("Directory accessible: " & Vessel.VesselPaths.VesselPathCollection(u).PathDescription, Vessel.VesselPaths.VesselPathCollection(u).Path, False, ex.Message)
                                    result.Add(test)
                                End Try

                            Else
                                test = New clsTestResult("Directory exists: " & Vessel.VesselPaths.VesselPathCollection(u).PathDescription, Vessel.VesselPaths.VesselPathCollection(u).Path, False, "NOT EXISTS")
                                result.Add(test)
                            End If

                        Else
                            ' An empty path is reported as NOT DEFINED without touching the file
                            ' system.
                            test = New clsTestResult("Directory exists: " & Vessel.VesselPaths.VesselPathCollection(u).PathDescription, Vessel.VesselPaths.VesselPathCollection(u).Path, False, "NOT DEFINED")
                            result.Add(test)
                        End If

                    Next

                    Vessel = Nothing

                Next

            End If

            ' Closed before the preview opens so the wait form is gone when the report appears.
            SplashScreenManager.CloseForm()

            ' The report gets the results and frmZALVINIA.ZALVINIA, so it can show the stored settings next
            ' to the results.
            Dim Report As New repTestMode(result, frmZALVINIA.ZALVINIA)
            ' The collected rows exist only in memory and are passed to the report here; the
            ' ribbon preview is the only output of the run.
            Dim Tool As New ReportPrintTool(Report, False)
            Tool.ShowRibbonPreview()

        Catch ex As Exception
            ' Any exception that escapes the inner checks lands here. The wait form is closed and
            ' the rows gathered so far are dropped without a report.
            SplashScreenManager.CloseForm()
            XtraMessageBox.Show(ex.Message, "Options", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after both the normal and the error path, because the Catch does not rethrow.
        cbtConfigurationTest.Enabled = True

    End Sub

    ''' <summary>
    ''' The save dialog opens in the user's desktop folder, and the configuration is written only
    ''' when the user confirms with OK.
    ''' </summary>
    Private Sub cbtSaveConfigurationToFile_Click(sender As Object, e As EventArgs) Handles cbtSaveConfigurationToFile.Click
        dlgSaveConfiguration.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgSaveConfiguration.ShowDialog() = DialogResult.OK Then
            procSaveConfigurationToFile(dlgSaveConfiguration.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Loading also starts at the desktop and does nothing on Cancel; procLoadConfigurationFromFile
    ''' handles the chosen file.
    ''' </summary>
    Private Sub cbtLoadConfigurationFromFile_Click(sender As Object, e As EventArgs) Handles cbtLoadConfigurationFromFile.Click
        dlgLoadConfiguration.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgLoadConfiguration.ShowDialog() = DialogResult.OK Then
            procLoadConfigurationFromFile(dlgLoadConfiguration.FileName)
        End If
    End Sub


End Class
