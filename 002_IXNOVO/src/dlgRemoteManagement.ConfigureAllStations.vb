' Applies a remote command that updates one station's configuration: the parsed script's
' name/value pairs are assigned to settings held on frmZALVINIA.ZALVINIA, and then the whole
' settings set is written to subkeys under HKEY_CURRENT_USER\Software\ZALVINIA. Control runs in a
' fixed order: parse, assign in a loop, write every registry group, close the keys, then show one
' message box and return the outcome. frmZALVINIA.ZALVINIA is the shared state and is read back
' for the registry writes, so a script changes only what it names and the rest is saved as it
' stands. A conversion error in the loop stops the method before any key is opened.
Imports Microsoft.Win32
Imports DevExpress.XtraEditors

Partial Public Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

#Region "REMOTE MANAGEMENT"

    ''' <summary>
    ''' Applies a remote command string of '#'-separated name/value pairs to frmZALVINIA.ZALVINIA and saves
    ''' every setting under HKEY_CURRENT_USER\Software\ZALVINIA. Returns True after a full save and False
    ''' when the input is empty or gives no entries. It reports the outcome in a message box either
    ''' way.
    ''' </summary>
    Private Function funConfigureAllStations(ByVal CommandScriptFile As String) As Boolean

        ' Starts False, and only the statement after the last registry write sets it True, so
        ' every early exit and caught error reports failure.
        Dim result As Boolean = False
        ' This empty list is replaced by the parse result below; it is only read once the input is
        ' known to be non-empty.
        Dim CommandScriptLines As New ArrayList

        Dim DRDeleteDR As Boolean = False
        Dim TADeletedTA As Boolean = False

        ' In Visual Basic, Nothing compares equal to "" in a string comparison, so a Nothing
        ' argument also goes to the Else branch and reports failure.
        If CommandScriptFile <> "" Then

            ' What counts as an entry is decided by modCom.ParseCommandToArray; only the resulting
            ' Count and items are used here.
            CommandScriptLines = modCom.ParseCommandToArray(CommandScriptFile)

            ' A Count of 1 passes this test, but the loop runs to -1 and does nothing, so every
            ' setting is still written from its current value and the result is True.
            If CommandScriptLines.Count <> 0 Then

                Dim j As Integer
                ' These are declared without a value and stay Nothing until their CreateSubKey
                ' call, which lets the Finally block close only the keys that were actually
                ' opened.
                Dim rkG, rkGU, rkGV, rkGD, rkGE, rkGH, rkGS, rkGM, rkGA, rkGN As RegistryKey

                ' Only InvalidCastException and OverflowException are caught; any other exception
                ' runs the Finally block and then leaves the method, so no message box is shown.
                Try
                ' With 5 entries, j takes the values 0 and 2, reading the pairs (0,1) and (2,3);
                ' entry 4 is the unpaired name that gets skipped.
                For j = 0 To CommandScriptLines.Count - 2 Step 2

                    ' Entries are read in pairs, a name then its value, so a value is never
                    ' applied as a name. A last name with no following value is skipped.
                    Select Case CommandScriptLines(j).ToString

                        ' GENERAL
                        Case "SystemLanguage"
                            ' A name that matches no Case is passed over silently, and a name
                            ' given twice keeps the value from its last pair because each
                            ' assignment overwrites the one before.
                            frmZALVINIA.ZALVINIA.SystemLanguage = CommandScriptLines(j + 1).ToString()
                        Case "CheckForUpdates"
                            ' CBool and CInt throw on text they cannot convert. That is caught
                            ' below, so no registry write happens and failure is reported,
                            ' but settings already assigned to frmZALVINIA.ZALVINIA stay changed.
                            frmZALVINIA.ZALVINIA.CheckForUpdates = CBool(CommandScriptLines(j + 1).ToString)
                        Case "SaveWindowsPositions"
                            frmZALVINIA.ZALVINIA.SaveWindowsPositions = CBool(CommandScriptLines(j + 1).ToString)
                        Case "ViewDeletedDailyReports"
                            ' This value is held only in the local and is never copied to
                            ' frmZALVINIA.ZALVINIA.
                            DRDeleteDR = CBool(CommandScriptLines(j + 1).ToString)
                        Case "ViewDeletedTasks"
                            TADeletedTA = CBool(CommandScriptLines(j + 1).ToString)
                        Case "ViewJobLastReport"
                            frmZALVINIA.ZALVINIA.ViewLastReportColumn = CBool(CommandScriptLines(j + 1).ToString)
                        Case "ViewJobPeriod"
                            frmZALVINIA.ZALVINIA.ViewPeriodColumn = CBool(CommandScriptLines(j + 1).ToString)
                        Case "DocumentExpiryRangeFrom"
                            ' CInt rounds to the nearest even integer, so "2.5" gives 2 and "3.5"
                            ' gives 4; "3000000000" raises OverflowException and "abc" raises
                            ' InvalidCastException.
                            frmZALVINIA.ZALVINIA.ExpiryRangeFrom = CInt(CommandScriptLines(j + 1).ToString)
                        Case "DocumentExpiryRangeTo"
                            frmZALVINIA.ZALVINIA.ExpiryRangeTo = CInt(CommandScriptLines(j + 1).ToString)
                        Case "DailyReportEditRange"
                            ' Kept here as plain text; it only goes through modCom.funCode when it
                            ' is written to the Edition key.
                            frmZALVINIA.ZALVINIA.ValidityEdit = CommandScriptLines(j + 1).ToString
                        Case "HelpDirectoryLocal"
                            frmZALVINIA.ZALVINIA.HelpDirectoryLocal = CommandScriptLines(j + 1).ToString
                        Case "HelpDirectoryOnLine"
                            frmZALVINIA.ZALVINIA.HelpDirectoryOnLine = CommandScriptLines(j + 1).ToString
                        Case "HelpFileLocation"
                            frmZALVINIA.ZALVINIA.HelpFilesLocation = CommandScriptLines(j + 1).ToString
                        Case "HelpFileLanguage"
                            frmZALVINIA.ZALVINIA.HelpLanguage = CommandScriptLines(j + 1).ToString
                        Case "HelpFileViewer"
                            frmZALVINIA.ZALVINIA.HelpFilesViewer = CommandScriptLines(j + 1).ToString
                        Case "FTPServer"
                            frmZALVINIA.ZALVINIA.FTPServer = CommandScriptLines(j + 1).ToString
                        Case "FTPLogin"
                            frmZALVINIA.ZALVINIA.FTPLogin = CommandScriptLines(j + 1).ToString
                        Case "FTPPassword"
                            ' Assigned as given; modCom.funCode is applied only when the value is
                            ' written under ServerFTP.
                            frmZALVINIA.ZALVINIA.FTPPassword = CommandScriptLines(j + 1).ToString
                        Case "UsersRoot"
                            frmZALVINIA.ZALVINIA.UsersRoot = CommandScriptLines(j + 1).ToString
                        Case "UpgradeRoot"
                            frmZALVINIA.ZALVINIA.UpgradeRoot = CommandScriptLines(j + 1).ToString

                        ' SERVERS
                        Case "MySQLServer"
                            frmZALVINIA.ZALVINIA.MySQLServer = CommandScriptLines(j + 1).ToString
                        Case "MySQLLogin"
                            frmZALVINIA.ZALVINIA.MySQLLogin = CommandScriptLines(j + 1).ToString
                        Case "MySQLPassword"
                            frmZALVINIA.ZALVINIA.MySQLPassword = CommandScriptLines(j + 1).ToString
                        Case "MySQLPort"
                            ' Unlike the size limits, the port and time-out are assigned the raw
                            ' text with no CInt in this method, so any conversion depends on the
                            ' property's own type.
                            frmZALVINIA.ZALVINIA.MySQLPort = CommandScriptLines(j + 1).ToString
                        Case "MySQLTimeOut"
                            frmZALVINIA.ZALVINIA.MySQLTimeOut = CommandScriptLines(j + 1).ToString
                        Case "MySQLDatabase"
                            frmZALVINIA.ZALVINIA.MySQLUsersDatabase = CommandScriptLines(j + 1).ToString

                        ' SYNCHRONIZATION
                        Case "Autosynchronization"
                            ' The script can set only Autosynchronization and
                            ' AutosynchronizationTime in this group; mode, start time and period
                            ' have no Case.
                            frmZALVINIA.ZALVINIA.Autosynchronization = CBool(CommandScriptLines(j + 1).ToString)
                        Case "AutosynchronizationTime"
                            frmZALVINIA.ZALVINIA.AutosynchronizationTime = CommandScriptLines(j + 1).ToString
                        Case "DocumentEnclosureMaxSize"
                            frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize = CInt(CommandScriptLines(j + 1).ToString)
                        Case "ComponentDrawingMaxSize"
                            frmZALVINIA.ZALVINIA.DrawingMaxSize = CInt(CommandScriptLines(j + 1).ToString)

                        ' EVENTS NOTIFICATION 
                        Case "EventsNotsDocuments"
                            frmZALVINIA.ZALVINIA.NotificationDocument = CBool(CommandScriptLines(j + 1).ToString)
                        Case "EventsNotsTasks"
                            frmZALVINIA.ZALVINIA.NotificationTask = CBool(CommandScriptLines(j + 1).ToString)
                        Case "EventsNotsReports"
                            frmZALVINIA.ZALVINIA.NotificationReportToConfirm = CBool(CommandScriptLines(j + 1).ToString)
                        Case "EventsNotsRO"
                            frmZALVINIA.ZALVINIA.NotificationRequisitionOrder = CBool(CommandScriptLines(j + 1).ToString)
                        Case "EventsNotsWO"
                            frmZALVINIA.ZALVINIA.NotificationWorkOrder = CBool(CommandScriptLines(j + 1).ToString)

                    End Select

                Next

                ' GENERAL
                rkG = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
                ' Every setting is written, not only the ones in the script. A setting the script
                ' leaves out is rewritten from its current value in frmZALVINIA.ZALVINIA. SystemVersion
                ' always comes from DBSystem and never from the script.
                rkG.SetValue("SystemVersion", frmZALVINIA.ZALVINIA.DBSystem)
                rkG.SetValue("SystemLanguage", frmZALVINIA.ZALVINIA.SystemLanguage)
                ' CreateSubKey opens the key if it exists and creates it if it does not, with
                ' write access, so a station with no saved settings gets every group created.
                rkGU = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
                ' RegistryKey.SetValue stores a Boolean as the string "True" or "False", because
                ' only Int32 and a few other types get a non-string registry kind.
                rkGU.SetValue("CheckUpdatesOnStartup", frmZALVINIA.ZALVINIA.CheckForUpdates)
                rkGV = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
                rkGV.SetValue("GeneralSaveFramesPositions", frmZALVINIA.ZALVINIA.SaveWindowsPositions)
                ' These two are held in locals, not in frmZALVINIA.ZALVINIA, so they are written as False
                ' unless the script names them.
                rkGV.SetValue("DRDisplayDeletedDR", DRDeleteDR)
                rkGV.SetValue("TADisplayDeletedTA", TADeletedTA)
                rkGV.SetValue("ViewLastReportColumnInComponentManager", frmZALVINIA.ZALVINIA.ViewLastReportColumn)
                rkGV.SetValue("ViewPeriodColumnInComponentManager", frmZALVINIA.ZALVINIA.ViewPeriodColumn)
                rkGD = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
                ' CStr turns the value into text before SetValue, so it is stored as a string
                ' value whatever the property's type.
                rkGD.SetValue("ExpiryRangeFrom", CStr(frmZALVINIA.ZALVINIA.ExpiryRangeFrom))
                rkGD.SetValue("ExpiryRangeTo", CStr(frmZALVINIA.ZALVINIA.ExpiryRangeTo))
                rkGE = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
                ' modCom.funCode is applied only to this value and to the two passwords; every
                ' other setting is stored as held.
                rkGE.SetValue("ValidityEdit", modCom.funCode(frmZALVINIA.ZALVINIA.ValidityEdit))
                rkGH = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
                rkGH.SetValue("HelpDirectory", frmZALVINIA.ZALVINIA.HelpDirectoryLocal)
                rkGH.SetValue("HelpDirectoryOnLine", frmZALVINIA.ZALVINIA.HelpDirectoryOnLine)
                rkGH.SetValue("HelpFilesLocation", frmZALVINIA.ZALVINIA.HelpFilesLocation)
                rkGH.SetValue("HelpFilesViewer", frmZALVINIA.ZALVINIA.HelpFilesViewer)
                rkGH.SetValue("HelpLanguage", frmZALVINIA.ZALVINIA.HelpLanguage)

                ' SERVERS
                rkGS = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
                ' The FTP key also holds UsersRoot and UpgradeRoot, so those two values share this
                ' subkey with the server name and login.
                rkGS.SetValue("ServerName", frmZALVINIA.ZALVINIA.FTPServer)
                rkGS.SetValue("Login", frmZALVINIA.ZALVINIA.FTPLogin)
                rkGS.SetValue("Password", modCom.funCode(frmZALVINIA.ZALVINIA.FTPPassword))
                rkGS.SetValue("UsersRoot", frmZALVINIA.ZALVINIA.UsersRoot)
                rkGS.SetValue("UpgradeRoot", frmZALVINIA.ZALVINIA.UpgradeRoot)
                rkGM = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
                rkGM.SetValue("ServerName", frmZALVINIA.ZALVINIA.MySQLServer)
                rkGM.SetValue("Login", frmZALVINIA.ZALVINIA.MySQLLogin)
                rkGM.SetValue("Password", modCom.funCode(frmZALVINIA.ZALVINIA.MySQLPassword))
                rkGM.SetValue("Port", frmZALVINIA.ZALVINIA.MySQLPort)
                rkGM.SetValue("TimeOut", frmZALVINIA.ZALVINIA.MySQLTimeOut)
                rkGM.SetValue("Users", frmZALVINIA.ZALVINIA.MySQLUsersDatabase)

                ' SYNCHRONIZATION
                rkGA = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
                rkGA.SetValue("Autosynchronization", frmZALVINIA.ZALVINIA.Autosynchronization)
                ' These three values have no Case in the loop, so this method always writes them
                ' back unchanged from frmZALVINIA.ZALVINIA.
                rkGA.SetValue("AutosynchronizationMode", frmZALVINIA.ZALVINIA.AutosynchronizationMode)
                rkGA.SetValue("AutosynchronizationTime", frmZALVINIA.ZALVINIA.AutosynchronizationTime)
                rkGA.SetValue("AutosynchronizationStartTime", frmZALVINIA.ZALVINIA.AutosynchronizationStartTime)
                rkGA.SetValue("AutosynchronizationPeriod", frmZALVINIA.ZALVINIA.AutosynchronizationPeriod)
                rkGA.SetValue("DocumentEnclosureMaxSize", frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize)
                rkGA.SetValue("DrawingMaxSize", frmZALVINIA.ZALVINIA.DrawingMaxSize)

                ' EVENTS NOTIFICATION 
                rkGN = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
                rkGN.SetValue("Document", frmZALVINIA.ZALVINIA.NotificationDocument)
                rkGN.SetValue("Task", frmZALVINIA.ZALVINIA.NotificationTask)
                rkGN.SetValue("ReportToConfirm", frmZALVINIA.ZALVINIA.NotificationReportToConfirm)
                rkGN.SetValue("RequisitionOrder", frmZALVINIA.ZALVINIA.NotificationRequisitionOrder)
                rkGN.SetValue("WorkOrder", frmZALVINIA.ZALVINIA.NotificationWorkOrder)

                ' Reached only after the last notification value is written, so True means all
                ' groups were saved.
                result = True
                Catch ex As InvalidCastException
                    ' If the error came from the loop, no key has been opened yet, but assignments
                    ' made to frmZALVINIA.ZALVINIA by earlier pairs stay in place.
                    result = False
                Catch ex As OverflowException
                    result = False
                Finally
                    ' Runs on success and on failure; Nothing entries are skipped, so a key that
                    ' was never opened is not touched.
                    For Each rk As RegistryKey In New RegistryKey() {rkG, rkGU, rkGV, rkGD, rkGE, rkGH, rkGS, rkGM, rkGA, rkGN}
                        If rk IsNot Nothing Then rk.Close()
                    Next
                End Try
            Else
                ' Reached when parsing yields no entries; nothing is assigned and no key is
                ' opened.
                result = False
            End If

        Else
            ' An empty or Nothing input makes no changes at all.
            result = False
        End If

        ' Each path that reaches this point shows one box with an empty title: an Information icon
        ' for success and an Error icon otherwise.
        If result Then
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Update configuration on all stations - successfully executed.",
                                "",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Update configuration on all stations - NOT successfully executed.",
                                "",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End If

        ' Callers get the same outcome that the message box just reported.
        Return result

    End Function

#End Region

End Class
