' Applies or forwards the options dialog's settings when OK is pressed, all in one event handler
' whose route is chosen by flagOpenFrom. On the local route, two IsNumeric checks on the MySQL
' port and timeout produce a small code, and each of the four possible codes runs a near-identical
' block. That block writes the form controls into the shared frmZALVINIA.ZALVINIA object and may
' convert vessel databases to a new language. It then refreshes the main window's status bar,
' calls procRegistryUpdate and then StatusSystem.UpdateEdit, and closes the dialog. On the remote
' route nothing local changes: the controls are read into one Key#Value# string, which is handed
' to the owning dlgRemoteManagement's RemoteCommand and marked by ticking one of the owner's
' checkboxes. Order inside each local block matters, because the language comparison must still
' see the old SystemLanguage and both saves must follow every assignment.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Partial Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' OK handler for the options dialog. flagOpenFrom picks the mode. From the main window, the
    ''' form values are copied into frmZALVINIA.ZALVINIA, the registry and system status are updated, and
    ''' vessel databases can be converted to the new language. From remote management, nothing is
    ''' applied locally; the form values are packed into command text for the owning dialog. Any
    ''' other flagOpenFrom value runs neither branch and leaves the dialog open.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' The validation code starts at zero on every click and is only read inside the MainWindow
        ' route; the remote route never touches it.
        Dim iErrorNumeric As Integer = 0

        ' The handler depends on flagOpenFrom already holding one of the two mode texts when OK is
        ' pressed. It is read once here and not changed anywhere in this handler.
        Select Case flagOpenFrom

            ' Both numeric checks run before any setting is written, so the chosen branch is fixed
            ' up front and no branch has to undo earlier assignments.
            Case "MainWindow"

                ' IsNumeric also accepts fractional and signed text, so a value like "30.5" or
                ' "-1" passes this check.
                If IsNumeric(txtMySQLTimeout.Text) = False Then

                    ' Worked case: a timeout of "abc" with a port of "3306" leaves the code at 1,
                    ' which selects the timeout-only error branch.
                    iErrorNumeric += 1

                End If

                ' This check runs whatever the timeout result was, so both failures add up.
                ' IsNumeric returns False for empty text, so a blank port box also adds 10. For
                ' example, a blank port and a timeout of "x" give 1 + 10 = 11.
                If IsNumeric(txtMySQLPort.Text) = False Then

                    ' Using 10 rather than 2 keeps the two results in separate decimal digits, so
                    ' the four outcomes can be read straight off the number.
                    iErrorNumeric += 10

                End If


                ' iErrorNumeric packs the two checks into separate decimal digits: timeout adds 1
                ' and port adds 10. So 0 means both passed, 1 means only the timeout failed, 10
                ' means only the port failed, and 11 means both failed. These four values are the
                ' only ones possible, so this Select covers every outcome.
                Select Case iErrorNumeric

                    ' This is the only branch that writes the MySQL fields, and the only one that
                    ' shows no message before applying.
                    Case 0

                        ' Each assignment writes straight into the shared frmZALVINIA.ZALVINIA
                        ' object with nothing buffered. If a later step throws, every value
                        ' assigned up to that point stays in place, even though the dialog does
                        ' not close.
                        frmZALVINIA.ZALVINIA.CheckForUpdates = chkCheckForUpdates.Checked
                        frmZALVINIA.ZALVINIA.SaveWindowsPositions = chkSaveFramesPositions.Checked
                        ' The MsSQL server, login and password are copied as typed, with no check
                        ' for empty text.
                        frmZALVINIA.ZALVINIA.MsSQLServer = txtMsSQLServerName.Text
                        frmZALVINIA.ZALVINIA.MsSQLLogin = txtMsSQLServerLogin.Text
                        frmZALVINIA.ZALVINIA.MsSQLPassword = txtMsSQLServerPassword.Text
                        ' The status bar mirrors the server name right away, without waiting for
                        ' the saved settings to be read back.
                        frmZALVINIA.sbarStatus.Items("itmServerName").Text = "Server: " & txtMsSQLServerName.Text

                        ' The FTP server, credentials and both root paths are taken as typed.
                        ' Nothing here checks them for format or reachability.
                        frmZALVINIA.ZALVINIA.FTPServer = txtFTPServerName.Text
                        frmZALVINIA.ZALVINIA.FTPLogin = txtFTPServerLogin.Text
                        frmZALVINIA.ZALVINIA.FTPPassword = txtFTPServerPassword.Text
                        frmZALVINIA.ZALVINIA.UsersRoot = txtFTPUsersRoot.Text
                        frmZALVINIA.ZALVINIA.UpgradeRoot = txtFTPUpgradeRoot.Text

                        ' These four MySQL values, together with port and timeout below, are the
                        ' settings the three failure branches leave out.
                        frmZALVINIA.ZALVINIA.MySQLServer = txtMySQLServerName.Text
                        frmZALVINIA.ZALVINIA.MySQLLogin = txtMySQLServerLogin.Text
                        frmZALVINIA.ZALVINIA.MySQLPassword = txtMySQLServerPassword.Text
                        frmZALVINIA.ZALVINIA.MySQLUsersDatabase = txtMySQLDatabase.Text
                        ' Port and timeout are stored as the raw text that passed IsNumeric, not
                        ' as parsed numbers.
                        frmZALVINIA.ZALVINIA.MySQLPort = txtMySQLPort.Text
                        frmZALVINIA.ZALVINIA.MySQLTimeOut = txtMySQLTimeout.Text

                        ' DBSystem is held in two places, ZALVINIA and StatusSystem. Both must be set
                        ' so the UpdateEdit call further down persists the same value the session
                        ' uses.
                        frmZALVINIA.ZALVINIA.DBSystem = cmbSystemVersion.Text
                        frmZALVINIA.ZALVINIA.StatusSystem.DBSystem = cmbSystemVersion.Text

                        ' Conversion is offered only when the chosen language differs from the
                        ' current system language. Each vessel is then checked on its own, because
                        ' a vessel's DBLanguage can already match the new choice.
                        If frmZALVINIA.ZALVINIA.SystemLanguage <> cmbSystemLanguage.Text Then

                            ' ElementAt(i) walks the collection from the start on every call, so
                            ' each access below costs a pass over the preceding vessels.
                            For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1

                                ' Vessels already in the target language are skipped without a
                                ' prompt. A vessel the user declines keeps its old DBLanguage.
                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage <> cmbSystemLanguage.Text Then
                                    ' The prompt text is built from the vessel's name and the
                                    ' target language. For example, a vessel named A with "Polish"
                                    ' chosen shows "Convert database A to Polish language?". The
                                    ' message box is modal, so vessels are handled strictly one at
                                    ' a time.
                                    If XtraMessageBox.Show("Convert database " & frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName & " to " & cmbSystemLanguage.Text & " language?", "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                                        ' The wait form covers only the conversion of this one
                                        ' vessel. It is closed again before the next vessel's
                                        ' prompt appears.
                                        SplashScreenManager.ShowForm(Me, GetType(WaitFTop))
                                        ' The Try has a Finally but no Catch. An exception from a
                                        ' constructor or a conversion call closes the wait form
                                        ' and then leaves the handler. The remaining vessels, the
                                        ' SystemLanguage assignment, the registry update and the
                                        ' StatusSystem save are then all skipped, and the dialog
                                        ' stays open.
                                        Try

                                        ' All three list objects are built before the language
                                        ' text is examined. They are constructed even when the
                                        ' chosen language matches neither conversion case.
                                        Dim clsStdJobLayout As New clsMAJobLayoutList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString)
                                        ' The job list gets both the vessel's own connection
                                        ' string and the shared VesselsConnectionString, while the
                                        ' layout list gets only the vessel's string.
                                        Dim clsStdJobList As New clsMAJobList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString, True)
                                        ' Unlike the other two lists, the log report item list is
                                        ' built from the vessel object itself rather than from a
                                        ' connection string.
                                        Dim clsStdLogReportItems As New clsMALogReportItemList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, True)

                                        ' Only the texts "Polish" and "English" have conversion
                                        ' routines here. The match is exact, so different casing
                                        ' or spacing runs neither branch.
                                        Select Case cmbSystemLanguage.Text

                                            ' The Polish path converts in the fixed order layout,
                                            ' job list, log report items. The first two are given
                                            ' only VesselsConnectionString, and the third also
                                            ' gets the vessel's own connection string.
                                            Case "Polish"

                                                clsStdJobLayout.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                            ' The English path mirrors the Polish one call for
                                            ' call, so a new language needs a parallel case with
                                            ' three matching calls here and in each of the other
                                            ' three branches.
                                            Case "English"

                                                clsStdJobLayout.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                        End Select

                                        ' The new language is stamped on the vessel and saved with
                                        ' UpdateEdit after the conversion calls. A later language
                                        ' change then compares against the converted state.
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage = cmbSystemLanguage.Text
                                        ' UpdateEdit runs whether or not a conversion routine ran.
                                        ' A language text other than the two handled is therefore
                                        ' still stamped on the vessel and saved.
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.UpdateEdit()

                                        Finally
                                        ' CloseForm pairs with the single ShowForm for this
                                        ' vessel. Because it sits in Finally, the wait form never
                                        ' stays over the dialog after a failed conversion.
                                        SplashScreenManager.CloseForm()
                                        End Try

                                    End If
                                End If

                            Next

                        End If
                        ' This is assigned after the loop, whatever the user answered for each
                        ' vessel. The check above therefore sees the old language only during this
                        ' save.
                        frmZALVINIA.ZALVINIA.SystemLanguage = cmbSystemLanguage.Text

                        ' The daily report edit range is stored under the name ValidityEdit, as
                        ' the combo box text rather than a parsed number.
                        frmZALVINIA.ZALVINIA.ValidityEdit = cmbDailyReportEditRange.Text

                        ' The enabled flag comes from the checkbox. Time, mode and start time that
                        ' follow are stored as raw text with no format check.
                        frmZALVINIA.ZALVINIA.Autosynchronization = chkAutosynchronization.Checked
                        frmZALVINIA.ZALVINIA.AutosynchronizationTime = txtAutosynchronizationTime.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationMode = cmbAutosynchronizationMode.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationStartTime = txtAutosynchronizationStartTime.Text
                        ' Convert.ToInt32 on the spin editor's Decimal value rounds to the nearest
                        ' integer, with ties going to even. So 2.5 becomes 2 and 3.5 becomes 4.
                        frmZALVINIA.ZALVINIA.AutosynchronizationPeriod = Convert.ToInt32(spinAutosynchronizationPeriod.Value)
                        ' Both size limits are taken from combo box text as shown, not from a
                        ' selected index or a parsed value.
                        frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize = cmbEnclosureMaxSize.Text
                        frmZALVINIA.ZALVINIA.DrawingMaxSize = cmbDrawingMaxSize.Text

                        ' All seven notification flags are assigned in this block, which includes
                        ' the job and transfer flags that the remote synchronization command
                        ' leaves out.
                        frmZALVINIA.ZALVINIA.NotificationDocument = chkNOTDocuments.Checked
                        frmZALVINIA.ZALVINIA.NotificationTask = chkNOTTasks.Checked
                        frmZALVINIA.ZALVINIA.NotificationReportToConfirm = chkNOTReports.Checked
                        frmZALVINIA.ZALVINIA.NotificationRequisitionOrder = chkNOTRO.Checked
                        frmZALVINIA.ZALVINIA.NotificationWorkOrder = chkNOTWO.Checked
                        frmZALVINIA.ZALVINIA.NotificationJobToReport = chkNOTJobs.Checked
                        frmZALVINIA.ZALVINIA.NotificationTransferToReport = chkNOTTransfers.Checked
                        ' This runs after all seven notification flags are assigned, so the reload
                        ' sees the complete new set.
                        frmZALVINIA.ZALVINIA.ReloadNotifications()

                        ' These view and help settings are plain copies of the controls. None of
                        ' them triggers a reload here, unlike the notification flags above.
                        frmZALVINIA.ZALVINIA.ViewLastReportColumn = chkViewLastReportColumn.Checked
                        frmZALVINIA.ZALVINIA.ViewPeriodColumn = chkViewPeriodColumn.Checked
                        frmZALVINIA.ZALVINIA.DisplayInactiveJobs = chkDisplayInactiveJobs.Checked
                        frmZALVINIA.ZALVINIA.HelpDirectoryLocal = txtHelpDirectory.Text
                        frmZALVINIA.ZALVINIA.HelpDirectoryOnLine = txtHelpOnLine.Text
                        frmZALVINIA.ZALVINIA.HelpFilesLocation = cmbHelpFilesLocation.Text
                        frmZALVINIA.ZALVINIA.HelpFilesViewer = cmbHelpViewer.Text
                        frmZALVINIA.ZALVINIA.HelpLanguage = cmbHelpLanguage.Text

                        ' The two CII flags are copied straight from their checkboxes and are not
                        ' part of any remote command built below.
                        frmZALVINIA.ZALVINIA.ExcludeOffHire = chkCIIExclureOffHire.Checked
                        frmZALVINIA.ZALVINIA.ApplyIceClassCFactor = chkCIIApplyIceClassCFactor.Checked

                        ' OwnerName goes onto StatusSystem rather than onto ZALVINIA itself, so it
                        ' reaches storage through the StatusSystem save below and not through
                        ' procRegistryUpdate.
                        frmZALVINIA.ZALVINIA.StatusSystem.OwnerName = txtOwnerName.Text


                        ' The status bar reads DBSystem back from ZALVINIA after it was set above, for
                        ' example "X - installation" for a chosen version X.
                        frmZALVINIA.sbarStatus.Items("itmDBSystem").Text = frmZALVINIA.ZALVINIA.DBSystem & " - installation"

                        ' This comes after every ZALVINIA assignment above, so it runs against the new
                        ' values.
                        procRegistryUpdate()

                        ' This persists StatusSystem, including the DBSystem and OwnerName
                        ' assigned above. It must stay after those assignments.
                        frmZALVINIA.ZALVINIA.StatusSystem.UpdateEdit()

                        ' The dialog closes only after the settings are applied and saved.
                        Me.Close()

                    ' Only the timeout failed the numeric check here, and the port passed.
                    Case 1

                        ' The message box is modal, so nothing is applied until it is dismissed.
                        ' After that the branch still applies the other settings and closes the
                        ' dialog, so the user is not returned to the form to correct the timeout.
                        XtraMessageBox.Show("Numeric value required for timeout. Default timeout 30, remain blank if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' This branch never assigns the MySQL settings, so the stored server,
                        ' login, port and timeout keep their previous values.
                        frmZALVINIA.ZALVINIA.CheckForUpdates = chkCheckForUpdates.Checked
                        ' From here on this branch repeats the first branch's assignments in the
                        ' same order, minus the MySQL block. A change to any shared assignment has
                        ' to be made in all four branches.
                        frmZALVINIA.ZALVINIA.SaveWindowsPositions = chkSaveFramesPositions.Checked
                        frmZALVINIA.ZALVINIA.MsSQLServer = txtMsSQLServerName.Text
                        frmZALVINIA.ZALVINIA.MsSQLLogin = txtMsSQLServerLogin.Text
                        frmZALVINIA.ZALVINIA.MsSQLPassword = txtMsSQLServerPassword.Text
                        ' The status bar server name is updated here exactly as in the passing
                        ' branch, because the MsSQL settings are not affected by the numeric
                        ' checks.
                        frmZALVINIA.sbarStatus.Items("itmServerName").Text = "Server: " & txtMsSQLServerName.Text

                        frmZALVINIA.ZALVINIA.FTPServer = txtFTPServerName.Text
                        frmZALVINIA.ZALVINIA.FTPLogin = txtFTPServerLogin.Text
                        frmZALVINIA.ZALVINIA.FTPPassword = txtFTPServerPassword.Text
                        frmZALVINIA.ZALVINIA.UsersRoot = txtFTPUsersRoot.Text
                        frmZALVINIA.ZALVINIA.UpgradeRoot = txtFTPUpgradeRoot.Text

                        ' DBSystem is still written to both holders in this branch, keeping the
                        ' session value and the value saved by UpdateEdit the same.
                        frmZALVINIA.ZALVINIA.DBSystem = cmbSystemVersion.Text
                        frmZALVINIA.ZALVINIA.StatusSystem.DBSystem = cmbSystemVersion.Text

                        ' With no vessels loaded, Count - 1 is -1, so the loop body never runs and
                        ' only SystemLanguage changes. VB evaluates the For bound once when the
                        ' loop starts.
                        If frmZALVINIA.ZALVINIA.SystemLanguage <> cmbSystemLanguage.Text Then

                            ' The per-vessel prompt and the stamping of DBLanguage work as in the
                            ' branch above, including the log report items.
                            For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1

                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage <> cmbSystemLanguage.Text Then
                                    If XtraMessageBox.Show("Convert database " & frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName & " to " & cmbSystemLanguage.Text & " language?", "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                                        ' The wait form is shown per accepted vessel, as in the
                                        ' first branch, so a user who declines every prompt never
                                        ' sees it.
                                        SplashScreenManager.ShowForm(Me, GetType(WaitFTop))
                                        Try

                                        ' Each accepted vessel gets fresh list objects built from
                                        ' its own connection string. Nothing from one vessel's
                                        ' conversion is reused for the next.
                                        Dim clsStdJobLayout As New clsMAJobLayoutList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString)
                                        Dim clsStdJobList As New clsMAJobList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString, True)
                                        Dim clsStdLogReportItems As New clsMALogReportItemList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, True)

                                        Select Case cmbSystemLanguage.Text

                                            Case "Polish"

                                                clsStdJobLayout.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                            Case "English"

                                                clsStdJobLayout.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                        End Select

                                        ' Only vessels whose conversion block finished without
                                        ' throwing reach this stamp and save.
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage = cmbSystemLanguage.Text
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.UpdateEdit()

                                        Finally
                                        SplashScreenManager.CloseForm()
                                        End Try

                                    End If
                                End If

                            Next

                        End If
                        ' Whatever the user answered for each vessel, the session language changes
                        ' here. A declined vessel keeps a DBLanguage that now differs from
                        ' SystemLanguage, and the next language change will prompt for it again.
                        frmZALVINIA.ZALVINIA.SystemLanguage = cmbSystemLanguage.Text

                        ' The edit range and the other settings below are applied even though the
                        ' timeout failed its check.
                        frmZALVINIA.ZALVINIA.ValidityEdit = cmbDailyReportEditRange.Text

                        frmZALVINIA.ZALVINIA.Autosynchronization = chkAutosynchronization.Checked
                        frmZALVINIA.ZALVINIA.AutosynchronizationTime = txtAutosynchronizationTime.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationMode = cmbAutosynchronizationMode.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationStartTime = txtAutosynchronizationStartTime.Text
                        ' Convert.ToInt32 throws OverflowException for a Decimal outside the Int32
                        ' range. Values within range are rounded as in the first branch.
                        frmZALVINIA.ZALVINIA.AutosynchronizationPeriod = Convert.ToInt32(spinAutosynchronizationPeriod.Value)
                        frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize = cmbEnclosureMaxSize.Text
                        frmZALVINIA.ZALVINIA.DrawingMaxSize = cmbDrawingMaxSize.Text

                        frmZALVINIA.ZALVINIA.NotificationDocument = chkNOTDocuments.Checked
                        frmZALVINIA.ZALVINIA.NotificationTask = chkNOTTasks.Checked
                        frmZALVINIA.ZALVINIA.NotificationReportToConfirm = chkNOTReports.Checked
                        frmZALVINIA.ZALVINIA.NotificationRequisitionOrder = chkNOTRO.Checked
                        frmZALVINIA.ZALVINIA.NotificationWorkOrder = chkNOTWO.Checked
                        frmZALVINIA.ZALVINIA.NotificationJobToReport = chkNOTJobs.Checked
                        frmZALVINIA.ZALVINIA.NotificationTransferToReport = chkNOTTransfers.Checked
                        ' The reload follows the seventh notification flag here too, so it sees
                        ' the full new set.
                        frmZALVINIA.ZALVINIA.ReloadNotifications()

                        frmZALVINIA.ZALVINIA.ViewLastReportColumn = chkViewLastReportColumn.Checked
                        frmZALVINIA.ZALVINIA.ViewPeriodColumn = chkViewPeriodColumn.Checked
                        frmZALVINIA.ZALVINIA.DisplayInactiveJobs = chkDisplayInactiveJobs.Checked
                        frmZALVINIA.ZALVINIA.HelpDirectoryLocal = txtHelpDirectory.Text
                        frmZALVINIA.ZALVINIA.HelpDirectoryOnLine = txtHelpOnLine.Text
                        frmZALVINIA.ZALVINIA.HelpFilesLocation = cmbHelpFilesLocation.Text
                        frmZALVINIA.ZALVINIA.HelpFilesViewer = cmbHelpViewer.Text
                        frmZALVINIA.ZALVINIA.HelpLanguage = cmbHelpLanguage.Text

                        frmZALVINIA.ZALVINIA.ExcludeOffHire = chkCIIExclureOffHire.Checked
                        frmZALVINIA.ZALVINIA.ApplyIceClassCFactor = chkCIIApplyIceClassCFactor.Checked

                        frmZALVINIA.ZALVINIA.StatusSystem.OwnerName = txtOwnerName.Text


                        ' The status bar text is rebuilt from the value just assigned to DBSystem,
                        ' not from the combo box directly.
                        frmZALVINIA.sbarStatus.Items("itmDBSystem").Text = frmZALVINIA.ZALVINIA.DBSystem & " - installation"

                        ' The registry update runs without the new MySQL values in this branch, so
                        ' it sees whatever port, timeout and MySQL settings were stored before.
                        procRegistryUpdate()

                        ' The StatusSystem save still follows all assignments, so it persists the
                        ' new DBSystem and OwnerName even though the MySQL input was rejected.
                        frmZALVINIA.ZALVINIA.StatusSystem.UpdateEdit()

                        ' The dialog closes after the error, like the passing branch. The rejected
                        ' timeout text stays only in the now-closed form.
                        Me.Close()

                    ' Only the port failed the numeric check here, and the timeout passed.
                    Case 10

                        ' The port-failure branch behaves like the timeout-failure branch apart
                        ' from this message. It applies everything except the MySQL settings and
                        ' then closes.
                        XtraMessageBox.Show("Numeric value required for port. Default port 3306, remain blank if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' This branch also skips the MySQL settings, so all stored MySQL values
                        ' stay as they were.
                        frmZALVINIA.ZALVINIA.CheckForUpdates = chkCheckForUpdates.Checked
                        ' These assignments match the first branch in order and content up to the
                        ' point where the MySQL block would start.
                        frmZALVINIA.ZALVINIA.SaveWindowsPositions = chkSaveFramesPositions.Checked
                        frmZALVINIA.ZALVINIA.MsSQLServer = txtMsSQLServerName.Text
                        frmZALVINIA.ZALVINIA.MsSQLLogin = txtMsSQLServerLogin.Text
                        frmZALVINIA.ZALVINIA.MsSQLPassword = txtMsSQLServerPassword.Text
                        frmZALVINIA.sbarStatus.Items("itmServerName").Text = "Server: " & txtMsSQLServerName.Text

                        frmZALVINIA.ZALVINIA.FTPServer = txtFTPServerName.Text
                        frmZALVINIA.ZALVINIA.FTPLogin = txtFTPServerLogin.Text
                        frmZALVINIA.ZALVINIA.FTPPassword = txtFTPServerPassword.Text
                        frmZALVINIA.ZALVINIA.UsersRoot = txtFTPUsersRoot.Text
                        frmZALVINIA.ZALVINIA.UpgradeRoot = txtFTPUpgradeRoot.Text

                        ' Both DBSystem holders are written together here as well, so the later
                        ' save matches the session.
                        frmZALVINIA.ZALVINIA.DBSystem = cmbSystemVersion.Text
                        frmZALVINIA.ZALVINIA.StatusSystem.DBSystem = cmbSystemVersion.Text

                        ' The comparison still uses the old SystemLanguage, because that property
                        ' is only reassigned after the vessel loop.
                        If frmZALVINIA.ZALVINIA.SystemLanguage <> cmbSystemLanguage.Text Then

                            ' The per-vessel prompt and the stamping of DBLanguage work as in the
                            ' first branch, including the log report items.
                            For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1

                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage <> cmbSystemLanguage.Text Then
                                    If XtraMessageBox.Show("Convert database " & frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName & " to " & cmbSystemLanguage.Text & " language?", "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                                        ' One wait form per accepted vessel, always closed by the
                                        ' Finally before the next prompt.
                                        SplashScreenManager.ShowForm(Me, GetType(WaitFTop))
                                        Try

                                        Dim clsStdJobLayout As New clsMAJobLayoutList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString)
                                        Dim clsStdJobList As New clsMAJobList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString, True)
                                        Dim clsStdLogReportItems As New clsMALogReportItemList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, True)

                                        Select Case cmbSystemLanguage.Text

                                            Case "Polish"

                                                clsStdJobLayout.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                            Case "English"

                                                clsStdJobLayout.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                        End Select

                                        ' The stamp and save happen only for vessels whose
                                        ' conversion did not throw, as in the other branches.
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage = cmbSystemLanguage.Text
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.UpdateEdit()

                                        Finally
                                        SplashScreenManager.CloseForm()
                                        End Try

                                    End If
                                End If

                            Next

                        End If
                        ' SystemLanguage is updated after the loop no matter how many vessels were
                        ' converted, including none.
                        frmZALVINIA.ZALVINIA.SystemLanguage = cmbSystemLanguage.Text

                        frmZALVINIA.ZALVINIA.ValidityEdit = cmbDailyReportEditRange.Text

                        frmZALVINIA.ZALVINIA.Autosynchronization = chkAutosynchronization.Checked
                        frmZALVINIA.ZALVINIA.AutosynchronizationTime = txtAutosynchronizationTime.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationMode = cmbAutosynchronizationMode.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationStartTime = txtAutosynchronizationStartTime.Text
                        ' The period is rounded from the spin editor's Decimal value in the same
                        ' way as in every other branch.
                        frmZALVINIA.ZALVINIA.AutosynchronizationPeriod = Convert.ToInt32(spinAutosynchronizationPeriod.Value)
                        frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize = cmbEnclosureMaxSize.Text
                        frmZALVINIA.ZALVINIA.DrawingMaxSize = cmbDrawingMaxSize.Text

                        frmZALVINIA.ZALVINIA.NotificationDocument = chkNOTDocuments.Checked
                        frmZALVINIA.ZALVINIA.NotificationTask = chkNOTTasks.Checked
                        frmZALVINIA.ZALVINIA.NotificationReportToConfirm = chkNOTReports.Checked
                        frmZALVINIA.ZALVINIA.NotificationRequisitionOrder = chkNOTRO.Checked
                        frmZALVINIA.ZALVINIA.NotificationWorkOrder = chkNOTWO.Checked
                        frmZALVINIA.ZALVINIA.NotificationJobToReport = chkNOTJobs.Checked
                        frmZALVINIA.ZALVINIA.NotificationTransferToReport = chkNOTTransfers.Checked
                        ' The reload is called after the last notification flag, matching the
                        ' order the other branches keep.
                        frmZALVINIA.ZALVINIA.ReloadNotifications()

                        frmZALVINIA.ZALVINIA.ViewLastReportColumn = chkViewLastReportColumn.Checked
                        frmZALVINIA.ZALVINIA.ViewPeriodColumn = chkViewPeriodColumn.Checked
                        frmZALVINIA.ZALVINIA.DisplayInactiveJobs = chkDisplayInactiveJobs.Checked
                        frmZALVINIA.ZALVINIA.HelpDirectoryLocal = txtHelpDirectory.Text
                        frmZALVINIA.ZALVINIA.HelpDirectoryOnLine = txtHelpOnLine.Text
                        frmZALVINIA.ZALVINIA.HelpFilesLocation = cmbHelpFilesLocation.Text
                        frmZALVINIA.ZALVINIA.HelpFilesViewer = cmbHelpViewer.Text
                        frmZALVINIA.ZALVINIA.HelpLanguage = cmbHelpLanguage.Text

                        frmZALVINIA.ZALVINIA.ExcludeOffHire = chkCIIExclureOffHire.Checked
                        frmZALVINIA.ZALVINIA.ApplyIceClassCFactor = chkCIIApplyIceClassCFactor.Checked

                        frmZALVINIA.ZALVINIA.StatusSystem.OwnerName = txtOwnerName.Text


                        ' DBSystem was set earlier in this branch, so the status bar shows the
                        ' newly chosen version.
                        frmZALVINIA.sbarStatus.Items("itmDBSystem").Text = frmZALVINIA.ZALVINIA.DBSystem & " - installation"

                        ' procRegistryUpdate sees the old MySQL port and timeout here, because
                        ' this branch left them unassigned.
                        procRegistryUpdate()

                        ' The StatusSystem save follows every assignment, as required for DBSystem
                        ' and OwnerName.
                        frmZALVINIA.ZALVINIA.StatusSystem.UpdateEdit()

                        ' Closing here discards the rejected port text along with the rest of the
                        ' form input.
                        Me.Close()

                    ' Both port and timeout failed the numeric check here.
                    Case 11

                        ' With both checks failed, the single message names both fields, and the
                        ' branch then applies the non-MySQL settings like the other failure
                        ' branches.
                        XtraMessageBox.Show("Numeric value required for port and timeout. Remain blanks if omited", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' As in the other failed-check branches, the MySQL settings are left as
                        ' they were.
                        frmZALVINIA.ZALVINIA.CheckForUpdates = chkCheckForUpdates.Checked
                        ' This list has to stay in step with the other three branches, because the
                        ' four copies are kept separately.
                        frmZALVINIA.ZALVINIA.SaveWindowsPositions = chkSaveFramesPositions.Checked
                        frmZALVINIA.ZALVINIA.MsSQLServer = txtMsSQLServerName.Text
                        frmZALVINIA.ZALVINIA.MsSQLLogin = txtMsSQLServerLogin.Text
                        frmZALVINIA.ZALVINIA.MsSQLPassword = txtMsSQLServerPassword.Text
                        frmZALVINIA.sbarStatus.Items("itmServerName").Text = "Server: " & txtMsSQLServerName.Text

                        frmZALVINIA.ZALVINIA.FTPServer = txtFTPServerName.Text
                        frmZALVINIA.ZALVINIA.FTPLogin = txtFTPServerLogin.Text
                        frmZALVINIA.ZALVINIA.FTPPassword = txtFTPServerPassword.Text
                        frmZALVINIA.ZALVINIA.UsersRoot = txtFTPUsersRoot.Text
                        frmZALVINIA.ZALVINIA.UpgradeRoot = txtFTPUpgradeRoot.Text

                        ' DBSystem is written to both holders here as in every other branch.
                        frmZALVINIA.ZALVINIA.DBSystem = cmbSystemVersion.Text
                        frmZALVINIA.ZALVINIA.StatusSystem.DBSystem = cmbSystemVersion.Text

                        ' As in the other branches, the comparison sees the language that was in
                        ' effect before OK was pressed.
                        If frmZALVINIA.ZALVINIA.SystemLanguage <> cmbSystemLanguage.Text Then

                            ' The per-vessel prompt and the stamping of DBLanguage work as in the
                            ' first branch, including the log report items.
                            For i As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1

                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage <> cmbSystemLanguage.Text Then
                                    If XtraMessageBox.Show("Convert database " & frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName & " to " & cmbSystemLanguage.Text & " language?", "Options", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                                        ' The wait form covers one vessel's conversion and is
                                        ' closed by the Finally below.
                                        SplashScreenManager.ShowForm(Me, GetType(WaitFTop))
                                        Try

                                        Dim clsStdJobLayout As New clsMAJobLayoutList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString)
                                        Dim clsStdJobList As New clsMAJobList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString, True)
                                        Dim clsStdLogReportItems As New clsMALogReportItemList(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, True)

                                        Select Case cmbSystemLanguage.Text

                                            Case "Polish"

                                                clsStdJobLayout.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToPOL(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                            Case "English"

                                                clsStdJobLayout.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdJobList.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                                clsStdLogReportItems.ConvertInchargedToENG(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)

                                        End Select

                                        ' The stamp is written only after the conversion calls
                                        ' return, so a failed conversion leaves the vessel's
                                        ' DBLanguage unchanged.
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBLanguage = cmbSystemLanguage.Text
                                        frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.UpdateEdit()

                                        Finally
                                        SplashScreenManager.CloseForm()
                                        End Try

                                    End If
                                End If

                            Next

                        End If
                        ' The session language is updated here, after the loop, whatever was
                        ' answered for each vessel.
                        frmZALVINIA.ZALVINIA.SystemLanguage = cmbSystemLanguage.Text

                        frmZALVINIA.ZALVINIA.ValidityEdit = cmbDailyReportEditRange.Text

                        frmZALVINIA.ZALVINIA.Autosynchronization = chkAutosynchronization.Checked
                        frmZALVINIA.ZALVINIA.AutosynchronizationTime = txtAutosynchronizationTime.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationMode = cmbAutosynchronizationMode.Text
                        frmZALVINIA.ZALVINIA.AutosynchronizationStartTime = txtAutosynchronizationStartTime.Text
                        ' A spin value of 4.5 stores 4 and 5.5 stores 6, the same rounding as in
                        ' the other branches.
                        frmZALVINIA.ZALVINIA.AutosynchronizationPeriod = Convert.ToInt32(spinAutosynchronizationPeriod.Value)
                        frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize = cmbEnclosureMaxSize.Text
                        frmZALVINIA.ZALVINIA.DrawingMaxSize = cmbDrawingMaxSize.Text

                        frmZALVINIA.ZALVINIA.NotificationDocument = chkNOTDocuments.Checked
                        frmZALVINIA.ZALVINIA.NotificationTask = chkNOTTasks.Checked
                        frmZALVINIA.ZALVINIA.NotificationReportToConfirm = chkNOTReports.Checked
                        frmZALVINIA.ZALVINIA.NotificationRequisitionOrder = chkNOTRO.Checked
                        frmZALVINIA.ZALVINIA.NotificationWorkOrder = chkNOTWO.Checked
                        frmZALVINIA.ZALVINIA.NotificationJobToReport = chkNOTJobs.Checked
                        frmZALVINIA.ZALVINIA.NotificationTransferToReport = chkNOTTransfers.Checked
                        ' The reload comes after all seven flags, as in the other branches.
                        frmZALVINIA.ZALVINIA.ReloadNotifications()

                        frmZALVINIA.ZALVINIA.ViewLastReportColumn = chkViewLastReportColumn.Checked
                        frmZALVINIA.ZALVINIA.ViewPeriodColumn = chkViewPeriodColumn.Checked
                        frmZALVINIA.ZALVINIA.DisplayInactiveJobs = chkDisplayInactiveJobs.Checked
                        frmZALVINIA.ZALVINIA.HelpDirectoryLocal = txtHelpDirectory.Text
                        frmZALVINIA.ZALVINIA.HelpDirectoryOnLine = txtHelpOnLine.Text
                        frmZALVINIA.ZALVINIA.HelpFilesLocation = cmbHelpFilesLocation.Text
                        frmZALVINIA.ZALVINIA.HelpFilesViewer = cmbHelpViewer.Text
                        frmZALVINIA.ZALVINIA.HelpLanguage = cmbHelpLanguage.Text

                        frmZALVINIA.ZALVINIA.ExcludeOffHire = chkCIIExclureOffHire.Checked
                        frmZALVINIA.ZALVINIA.ApplyIceClassCFactor = chkCIIApplyIceClassCFactor.Checked

                        frmZALVINIA.ZALVINIA.StatusSystem.OwnerName = txtOwnerName.Text


                        ' The status bar reads the DBSystem value assigned earlier in this branch.
                        frmZALVINIA.sbarStatus.Items("itmDBSystem").Text = frmZALVINIA.ZALVINIA.DBSystem & " - installation"

                        ' This registry update runs without new MySQL values, like the other
                        ' failure branches.
                        procRegistryUpdate()

                        ' The StatusSystem save still persists DBSystem and OwnerName here.
                        frmZALVINIA.ZALVINIA.StatusSystem.UpdateEdit()

                        ' The dialog closes even though both MySQL fields were rejected.
                        Me.Close()


                End Select

            ' On this route the dialog's controls are only read. No ZALVINIA property, registry
            ' entry or status bar item is changed, and no vessel database is converted.
            Case "RemoteManagement"

                ' The command text is a flat run of "Key#Value#" pairs, for example
                ' "CheckForUpdates#True#SaveWindowsPositions#False#". Every value is followed by
                ' its own '#'. Typed values go through ToCommandValue, which writes a '#' in them
                ' as "%23", so that it does not shift the key/value pairing of everything after it.
                Dim strRemoteOptionsCommand As String = ""
                ' This assumes Owner is a dlgRemoteManagement. Any other owner type makes CType
                ' throw InvalidCastException. A Nothing owner fails when its members are read.
                Select Case CType(Owner, dlgRemoteManagement).SelectedRemoteCommand

                    ' The single common block always sends 15 key/value pairs.
                    Case "Configure system - common"

                        ' These key names are the literal text the command carries, and several
                        ' differ from the ZALVINIA property names (ViewJobLastReport,
                        ' HelpFileLocation). Keep them unchanged when renaming properties or
                        ' controls.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "SystemLanguage#" & cmbSystemLanguage.Text.ToString & "#"
                        ' Boolean.ToString gives "True" or "False", so flag values always travel
                        ' in that form.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "CheckForUpdates#" & chkCheckForUpdates.Checked.ToString & "#"
                        ' Boolean flags go through ToString directly, not through ToCommandValue,
                        ' since their text can only be "True" or "False".
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "SaveWindowsPositions#" & chkSaveFramesPositions.Checked.ToString & "#"
                        ' The deleted-items flags and the document expiry range are only sent
                        ' here. The MainWindow branch never assigns them.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewDeletedDailyReports#" & chkDisplayDeletedDR.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewDeletedTasks#" & chkDisplayDeletedTA.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewJobLastReport#" & chkViewLastReportColumn.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewJobPeriod#" & chkViewPeriodColumn.Checked.ToString & "#"
                        ' Combo box texts such as the expiry range and help choices are appended
                        ' as they are. Only free-typed text boxes go through ToCommandValue.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "DocumentExpiryRangeFrom#" & cmbExpiryRangeFrom.Text.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "DocumentExpiryRangeTo#" & cmbExpiryRangeTo.Text.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "DailyReportEditRange#" & cmbDailyReportEditRange.Text.ToString & "#"
                        ' The two help directory values are typed paths or addresses, so they are
                        ' the only common values passed through ToCommandValue.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpDirectoryLocal#" & ToCommandValue(txtHelpDirectory.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpDirectoryOnLine#" & ToCommandValue(txtHelpOnLine.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpFileLocation#" & cmbHelpFilesLocation.Text.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpFileLanguage#" & cmbHelpLanguage.Text.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpFileViewer#" & cmbHelpViewer.Text.ToString & "#"

                        ' CommandScriptFile receives the command text itself, replacing whatever
                        ' the owner held for the previous selection.
                        CType(Owner, dlgRemoteManagement).RemoteCommand.CommandScriptFile = strRemoteOptionsCommand
                        ' Each single block always appends its keys, so the text is never empty
                        ' here and the checkbox always ends up checked.
                        If strRemoteOptionsCommand <> "" Then
                            ' Ticking this owner checkbox is the only signal, from this handler,
                            ' that the common block has been prepared.
                            CType(Owner, dlgRemoteManagement).chkConfigureSystemCommon.Checked = True
                        Else
                            CType(Owner, dlgRemoteManagement).chkConfigureSystemCommon.Checked = False
                        End If
                        ' Close does not leave the handler, so Exit Sub ends it explicitly once
                        ' the command text is handed over.
                        Me.Close()
                        ' Without Exit Sub the handler would carry on after Close and fall out of
                        ' the Select anyway. The explicit exit keeps any later code from running
                        ' after the hand-over.
                        Exit Sub


                    ' The single servers block sends 11 pairs, every one passed through
                    ' ToCommandValue because all of them are free-typed text.
                    Case "Configure system - servers"

                        ' Server names, logins and root paths are sent exactly as typed, with no
                        ' empty-text check, so an empty box becomes an empty value between two '#'
                        ' separators.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "FTPServer#" & ToCommandValue(txtFTPServerName.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "FTPLogin#" & ToCommandValue(txtFTPServerLogin.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "FTPPassword#" & ToCommandValue(txtFTPServerPassword.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "UsersRoot#" & ToCommandValue(txtFTPUsersRoot.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "UpgradeRoot#" & ToCommandValue(txtFTPUpgradeRoot.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLServer#" & ToCommandValue(txtMySQLServerName.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLLogin#" & ToCommandValue(txtMySQLServerLogin.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLPassword#" & ToCommandValue(txtMySQLServerPassword.Text) & "#"
                        ' Port and timeout are sent as typed, unchecked. The numeric check at the top
                        ' applies only to the MainWindow branch.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLPort#" & ToCommandValue(txtMySQLPort.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLTimeOut#" & ToCommandValue(txtMySQLTimeout.Text) & "#"
                        ' The database key is sent as MySQLDatabase, while the local setting it
                        ' comes from is MySQLUsersDatabase.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLDatabase#" & ToCommandValue(txtMySQLDatabase.Text) & "#"

                        ' The servers text replaces CommandScriptFile in the same way as the other
                        ' single cases.
                        CType(Owner, dlgRemoteManagement).RemoteCommand.CommandScriptFile = strRemoteOptionsCommand
                        If strRemoteOptionsCommand <> "" Then
                            ' Since the servers block always appends its keys, this checkbox is
                            ' always set on this path.
                            CType(Owner, dlgRemoteManagement).chkConfigureSystemServers.Checked = True
                        Else
                            CType(Owner, dlgRemoteManagement).chkConfigureSystemServers.Checked = False
                        End If
                        ' The dialog closes right after the hand-over; the owner keeps the command
                        ' text and the ticked checkbox.
                        Me.Close()
                        Exit Sub


                    ' The single synchronization block sends 9 pairs: the enable flag, the time,
                    ' two size limits and five notification flags.
                    Case "Configure system - synchronization"

                        strRemoteOptionsCommand = strRemoteOptionsCommand & "Autosynchronization#" & chkAutosynchronization.Checked.ToString & "#"
                        ' Only the time goes through ToCommandValue in this block. The size limits
                        ' are combo text and the rest are Boolean strings.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "AutosynchronizationTime#" & ToCommandValue(txtAutosynchronizationTime.Text) & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "DocumentEnclosureMaxSize#" & cmbEnclosureMaxSize.Text & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "ComponentDrawingMaxSize#" & cmbDrawingMaxSize.Text & "#"
                        ' Only five of the seven notification checkboxes are read here; chkNOTJobs
                        ' and chkNOTTransfers are not part of this command.
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsDocuments#" & chkNOTDocuments.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsTasks#" & chkNOTTasks.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsReports#" & chkNOTReports.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsRO#" & chkNOTRO.Checked.ToString & "#"
                        strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsWO#" & chkNOTWO.Checked.ToString & "#"

                        ' This text replaces CommandScriptFile, like the other single cases.
                        CType(Owner, dlgRemoteManagement).RemoteCommand.CommandScriptFile = strRemoteOptionsCommand
                        If strRemoteOptionsCommand <> "" Then
                            ' The synchronization checkbox on the owner is always ticked on this
                            ' path, because the block is never empty.
                            CType(Owner, dlgRemoteManagement).chkConfigureSystemSynchronization.Checked = True
                        Else
                            CType(Owner, dlgRemoteManagement).chkConfigureSystemSynchronization.Checked = False
                        End If
                        ' Close followed by Exit Sub ends the handler once the synchronization
                        ' command is stored.
                        Me.Close()
                        Exit Sub

                    ' The three blocks below repeat the key lists of the single cases above,
                    ' appended in the order common, servers, synchronization. If a key is added to
                    ' or removed from one place, the matching list must change too or the two
                    ' paths will send different settings.
                    Case "Update configuration on all stations"

                        ' Each of the owner's three "all users" boxes adds its block
                        ' independently. With all three checked the text holds 15 + 11 + 9 = 35
                        ' pairs. With only common and synchronization checked it holds 15 + 9 =
                        ' 24, and the servers keys are absent.
                        If CType(Owner, dlgRemoteManagement).chkCommonAllUsers.Checked = True Then

                            ' The common keys are appended here with the same names and value
                            ' sources as in the single common case.
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "SystemLanguage#" & cmbSystemLanguage.Text.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "CheckForUpdates#" & chkCheckForUpdates.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "SaveWindowsPositions#" & chkSaveFramesPositions.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewDeletedDailyReports#" & chkDisplayDeletedDR.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewDeletedTasks#" & chkDisplayDeletedTA.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewJobLastReport#" & chkViewLastReportColumn.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "ViewJobPeriod#" & chkViewPeriodColumn.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "DocumentExpiryRangeFrom#" & cmbExpiryRangeFrom.Text.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "DocumentExpiryRangeTo#" & cmbExpiryRangeTo.Text.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "DailyReportEditRange#" & cmbDailyReportEditRange.Text.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpDirectoryLocal#" & ToCommandValue(txtHelpDirectory.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpDirectoryOnLine#" & ToCommandValue(txtHelpOnLine.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpFileLocation#" & cmbHelpFilesLocation.Text.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpFileLanguage#" & cmbHelpLanguage.Text.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "HelpFileViewer#" & cmbHelpViewer.Text.ToString & "#"

                        End If

                        ' The server block carries the FTP and MySQL passwords as plain text
                        ' inside the command.
                        If CType(Owner, dlgRemoteManagement).chkServersAllUsers.Checked = True Then

                            ' The server keys follow the common ones when both are chosen, because
                            ' the blocks only append and never reset the string.
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "FTPServer#" & ToCommandValue(txtFTPServerName.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "FTPLogin#" & ToCommandValue(txtFTPServerLogin.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "FTPPassword#" & ToCommandValue(txtFTPServerPassword.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "UsersRoot#" & ToCommandValue(txtFTPUsersRoot.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "UpgradeRoot#" & ToCommandValue(txtFTPUpgradeRoot.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLServer#" & ToCommandValue(txtMySQLServerName.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLLogin#" & ToCommandValue(txtMySQLServerLogin.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLPassword#" & ToCommandValue(txtMySQLServerPassword.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLPort#" & ToCommandValue(txtMySQLPort.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLTimeOut#" & ToCommandValue(txtMySQLTimeout.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "MySQLDatabase#" & ToCommandValue(txtMySQLDatabase.Text) & "#"

                        End If

                        ' The synchronization block sends only these keys. The mode, start time,
                        ' period and the job and transfer notification flags are not part of it.
                        If CType(Owner, dlgRemoteManagement).chkSynchronizationAllUsers.Checked = True Then

                            ' The synchronization keys always come last when present, so the order
                            ' in the text is fixed regardless of which boxes are checked.
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "Autosynchronization#" & chkAutosynchronization.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "AutosynchronizationTime#" & ToCommandValue(txtAutosynchronizationTime.Text) & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "DocumentEnclosureMaxSize#" & cmbEnclosureMaxSize.Text & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "ComponentDrawingMaxSize#" & cmbDrawingMaxSize.Text & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsDocuments#" & chkNOTDocuments.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsTasks#" & chkNOTTasks.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsReports#" & chkNOTReports.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsRO#" & chkNOTRO.Checked.ToString & "#"
                            strRemoteOptionsCommand = strRemoteOptionsCommand & "EventsNotsWO#" & chkNOTWO.Checked.ToString & "#"

                        End If

                        ' The combined text replaces CommandScriptFile even when it is empty, so
                        ' an empty result also clears any earlier command text held by the owner.
                        CType(Owner, dlgRemoteManagement).RemoteCommand.CommandScriptFile = strRemoteOptionsCommand
                        ' This is the only case where the text can be empty, when none of the
                        ' three "all users" boxes is checked. Then the station checkbox is cleared
                        ' instead of set.
                        If strRemoteOptionsCommand <> "" Then
                            ' A non-empty text ticks the owner's all-stations checkbox as the
                            ' marker that a combined command is ready.
                            CType(Owner, dlgRemoteManagement).chkUpdateConfigurationOnAllStation.Checked = True
                        Else
                            CType(Owner, dlgRemoteManagement).chkUpdateConfigurationOnAllStation.Checked = False
                        End If
                        ' The dialog closes here whether or not any block was selected.
                        Me.Close()

                        ' A SelectedRemoteCommand text that matches none of the four cases falls
                        ' through the Select. The string stays empty, nothing is handed to the
                        ' owner and the dialog stays open.
                        Exit Sub
                End Select

        End Select

    End Sub

End Class
