' Applies remote commands to this station: converting a daily report into engineering report
' records, and applying three settings scripts (common, servers and synchronization). Each
' settings function parses its script with ParseCommandToArray into a flat list that is read as
' key/value pairs. Recognised keys are assigned to the shared frmZALVINIA.ZALVINIA settings, and
' unknown keys are ignored. The function then writes its whole settings group under
' HKEY_CURRENT_USER\Software\ZALVINIA, including values the script did not change. Every function
' shows its own success or failure message and returns a matching Boolean.
Imports DevExpress.XtraEditors

Imports Microsoft.Win32

Partial Public Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves one report header record and one detail record per report item through UpdateNew.
    ''' Success requires the summed UpdateNew counts to equal the item count plus one.
    ''' </summary>
    Private Function funConvertDailyReport(DailyReportNumber As String, ByRef Vessel As clsVessel) As Boolean

        ' ok is never set to True except on the success branch, so any count mismatch returns the
        ' Boolean default False.
        Dim ok As Boolean
        Dim RIs As cls_EngineeringReportReportItem
        Dim DIs As cls_EngineeringReportDetailItem

        Dim Count1 As Integer = 0
        Dim Count2 As Integer = 0
        Dim a As Integer = 0

        ' The report is loaded against the vessel's own database, using its timetable flag and
        ' prefix together with the report number.
        Dim DR As New clsDR(Vessel.VesselStatus.IsTimetableVessel, DailyReportNumber, Vessel.VesselPrefix, Vessel.DatabaseConnectionString)
        RIs = New cls_EngineeringReportReportItem(DR)
        ' The header record's count goes into Count1. The items' counts go into Count2 below.
        Count1 = Count1 + RIs.UpdateNew(False, "")

        For a = 0 To DR.DRItems.DRItemsCollection.Count - 1
            ' Items are visited in the collection's enumeration order. Each detail record also
            ' receives the header's Status.
            Dim DI As clsDRItem = DR.DRItems.DRItemsCollection.ElementAt(a).Value
            DIs = New cls_EngineeringReportDetailItem(DI, DR.DRHeader.Status)
            Count2 = Count2 + DIs.UpdateNew(False, "")
        Next

        ' After a completed VB For loop the counter sits one past its last value, so a equals the
        ' item count here. For example, with 3 items a is 3 and the total must be 4: one header
        ' plus three details. With no items the loop never runs, a stays 0, and only the header
        ' count of 1 passes.
        If Count2 + Count1 = a + 1 Then
            ok = True
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Convert Daily Report - successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Convert Daily Report - NOT successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return ok

    End Function

    ''' <summary>
    ''' Applies system, view, expiry range, edit range and help settings from the script, then
    ''' rewrites the matching registry sections.
    ''' </summary>
    Private Function funConfigureCommon(CommandScriptFile As String) As Boolean

        Dim ok As Boolean = False

        Dim Command() As String
        Dim CommandParameter As String

        Dim ParametersArray As New ArrayList

        ' BValue and Command are declared but never read in this function.
        Dim BValue As Boolean = False
        Dim ViewDeletedTasks As Boolean = False
        Dim ViewDeletedDailyReports As Boolean = False

        ' An empty script, or one that parses to nothing, skips both the settings and the registry
        ' and reports failure.
        If CommandScriptFile <> "" Then
            ParametersArray = ParseCommandToArray(CommandScriptFile)
            If ParametersArray.Count <> 0 Then

                ' Only even positions are read as keys, and each is followed by its value. A
                ' trailing key with no value is ignored: with 5 elements, a takes 0 and 2, and
                ' element 4 is skipped.
                For a = 0 To ParametersArray.Count - 2 Step 2

                    CommandParameter = ParametersArray(a).ToString

                    Select Case CommandParameter
                        'System
                        Case "SystemLanguage"
                            ' Values arrive as strings. For properties that are not strings, VB's
                            ' implicit conversion applies, and a value that cannot be converted
                            ' throws out of the function before any registry write or message.
                            frmZALVINIA.ZALVINIA.SystemLanguage = ParametersArray(a + 1).ToString

                        Case "CheckForUpdates"
                            frmZALVINIA.ZALVINIA.CheckForUpdates = ParametersArray(a + 1).ToString

                        Case "SaveWindowsPositions"
                            frmZALVINIA.ZALVINIA.SaveWindowsPositions = ParametersArray(a + 1).ToString

                        Case "ViewDeletedDailyReports"
                            ' These two flags are kept only in locals and never set on ZALVINIA.
                            ' If the script omits them, they stay False, and False is written to
                            ' the registry at the View section.
                            ViewDeletedDailyReports = ParametersArray(a + 1).ToString

                        Case "ViewDeletedTasks"
                            ViewDeletedTasks = ParametersArray(a + 1).ToString

                        Case "ViewJobLastReport"
                            frmZALVINIA.ZALVINIA.ViewLastReportColumn = ParametersArray(a + 1).ToString

                        Case "ViewJobPeriod"
                            frmZALVINIA.ZALVINIA.ViewPeriodColumn = ParametersArray(a + 1).ToString

                        Case "DocumentExpiryRangeFrom"
                            frmZALVINIA.ZALVINIA.ExpiryRangeFrom = ParametersArray(a + 1).ToString

                        Case "DocumentExpiryRangeTo"
                            frmZALVINIA.ZALVINIA.ExpiryRangeTo = ParametersArray(a + 1).ToString

                        Case "DailyReportEditRange"
                            frmZALVINIA.ZALVINIA.ValidityEdit = ParametersArray(a + 1).ToString

                        Case "HelpDirectoryLocal"
                            frmZALVINIA.ZALVINIA.HelpDirectoryLocal = ParametersArray(a + 1).ToString

                        Case "HelpDirectoryOnLine"
                            frmZALVINIA.ZALVINIA.HelpDirectoryOnLine = ParametersArray(a + 1).ToString

                        Case "HelpFileLocation"
                            frmZALVINIA.ZALVINIA.HelpFilesLocation = ParametersArray(a + 1).ToString

                        Case "HelpFileLanguage"
                            frmZALVINIA.ZALVINIA.HelpLanguage = ParametersArray(a + 1).ToString

                        Case "HelpFileViewer"
                            frmZALVINIA.ZALVINIA.HelpFilesViewer = ParametersArray(a + 1).ToString

                    End Select

                Next

                'Ecrire dans la registry
                Dim key As RegistryKey

                'ZALVINIA
                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
                ' The registry mirrors the current ZALVINIA values, so settings the script never
                ' names, such as DBSystem, are rewritten with whatever is in memory. CreateSubKey
                ' opens the key if it exists or creates it.
                key.SetValue("SystemVersion", frmZALVINIA.ZALVINIA.DBSystem)
                key.SetValue("SystemLanguage", frmZALVINIA.ZALVINIA.SystemLanguage)
                ' Each key is closed before the next section is opened.
                key.Close()

                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
                key.SetValue("CheckUpdatesOnStartup", frmZALVINIA.ZALVINIA.CheckForUpdates)
                key.Close()

                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
                key.SetValue("GeneralSaveFramesPositions", frmZALVINIA.ZALVINIA.SaveWindowsPositions)
                ' The locals are written here, so omitted view flags overwrite any earlier
                ' registry value with False.
                key.SetValue("DRDisplayDeletedDR", ViewDeletedDailyReports)
                key.SetValue("TADisplayDeletedTA", ViewDeletedTasks)
                key.SetValue("ViewLastReportColumnInComponentManager", frmZALVINIA.ZALVINIA.ViewLastReportColumn)
                key.SetValue("ViewPeriodColumnInComponentManager", frmZALVINIA.ZALVINIA.ViewPeriodColumn)
                key.Close()

                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
                key.SetValue("ExpiryRangeFrom", frmZALVINIA.ZALVINIA.ExpiryRangeFrom.ToString)
                key.SetValue("ExpiryRangeTo", frmZALVINIA.ZALVINIA.ExpiryRangeTo.ToString)
                key.Close()

                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
                ' The edit range is stored as funCode's result rather than as the raw value.
                key.SetValue("ValidityEdit", funCode(frmZALVINIA.ZALVINIA.ValidityEdit))
                key.Close()

                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
                key.SetValue("HelpDirectory", frmZALVINIA.ZALVINIA.HelpDirectoryLocal)
                key.SetValue("HelpDirectoryOnLine", frmZALVINIA.ZALVINIA.HelpDirectoryOnLine)
                key.SetValue("HelpFilesLocation", frmZALVINIA.ZALVINIA.HelpFilesLocation)
                key.SetValue("HelpFilesViewer", frmZALVINIA.ZALVINIA.HelpFilesViewer)
                key.SetValue("HelpLanguage", frmZALVINIA.ZALVINIA.HelpLanguage)
                key.Close()

                ' ok becomes True only after every registry write succeeds. A failing write throws
                ' past this line and past the message.
                ok = True

            Else
                ok = False
            End If
        Else
            ok = False
        End If

        ' The message follows ok, so an empty or unparsable script always shows the error variant.
        If ok = True Then
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Configure system - common - successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Configure system - common - NOT successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return ok

    End Function
    ''' <summary>
    ''' Applies FTP and MySQL connection settings from the script using the same key/value walk,
    ''' then rewrites both server sections.
    ''' </summary>
    Private Function funConfigureServers(CommandScriptFile As String) As Boolean

        Dim ok As Boolean = False

        Dim Command() As String
        Dim CommandParameter As String

        Dim ParametersArray As New ArrayList

        If CommandScriptFile <> "" Then
            ParametersArray = ParseCommandToArray(CommandScriptFile)
            If ParametersArray.Count <> 0 Then

                ' The same pairwise walk is used here, so an unpaired trailing key is dropped.
                For a = 0 To ParametersArray.Count - 2 Step 2

                    CommandParameter = ParametersArray(a).ToString

                    Select Case CommandParameter
                        '===================================================
                        'FTP
                        Case "FTPServer"
                            frmZALVINIA.ZALVINIA.FTPServer = ParametersArray(a + 1).ToString

                        Case "FTPLogin"
                            frmZALVINIA.ZALVINIA.FTPLogin = ParametersArray(a + 1).ToString

                        Case "FTPPassword"
                            frmZALVINIA.ZALVINIA.FTPPassword = ParametersArray(a + 1).ToString

                        Case "UsersRoot"
                            frmZALVINIA.ZALVINIA.UsersRoot = ParametersArray(a + 1).ToString

                        Case "UpgradeRoot"
                            frmZALVINIA.ZALVINIA.UpgradeRoot = ParametersArray(a + 1).ToString

                        '=========================================================================
                        'MySQL
                        Case "MySQLServer"
                            frmZALVINIA.ZALVINIA.MySQLServer = ParametersArray(a + 1).ToString

                        Case "MySQLLogin"
                            frmZALVINIA.ZALVINIA.MySQLLogin = ParametersArray(a + 1).ToString

                        Case "MySQLPassword"
                            frmZALVINIA.ZALVINIA.MySQLPassword = ParametersArray(a + 1).ToString

                        Case "MySQLPort"
                            frmZALVINIA.ZALVINIA.MySQLPort = ParametersArray(a + 1).ToString

                        Case "MySQLTimeOut"
                            frmZALVINIA.ZALVINIA.MySQLTimeOut = ParametersArray(a + 1).ToString

                        Case "MySQLDatabase"
                            ' The script key MySQLDatabase sets MySQLUsersDatabase, which is
                            ' stored below under the registry name Users.
                            frmZALVINIA.ZALVINIA.MySQLUsersDatabase = ParametersArray(a + 1).ToString


                    End Select

                Next

                'Ecrire dans la registry
                Dim key As RegistryKey

                'ZALVINIA
                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
                ' Both the FTP and the MySQL sections are written in full, even when the script
                ' only touched one of them.
                key.SetValue("ServerName", frmZALVINIA.ZALVINIA.FTPServer)
                key.SetValue("Login", frmZALVINIA.ZALVINIA.FTPLogin)
                ' Only the passwords pass through funCode. Every other server value is stored as
                ' it stands.
                key.SetValue("Password", funCode(frmZALVINIA.ZALVINIA.FTPPassword))
                key.SetValue("UsersRoot", frmZALVINIA.ZALVINIA.UsersRoot)
                key.SetValue("UpgradeRoot", frmZALVINIA.ZALVINIA.UpgradeRoot)
                key.Close()

                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
                key.SetValue("ServerName", frmZALVINIA.ZALVINIA.MySQLServer)
                key.SetValue("Login", frmZALVINIA.ZALVINIA.MySQLLogin)
                key.SetValue("Password", funCode(frmZALVINIA.ZALVINIA.MySQLPassword))
                ' Port and TimeOut are written with SetValue's default value kind for whatever
                ' type the properties hold.
                key.SetValue("Port", frmZALVINIA.ZALVINIA.MySQLPort)
                key.SetValue("TimeOut", frmZALVINIA.ZALVINIA.MySQLTimeOut)
                key.SetValue("Users", frmZALVINIA.ZALVINIA.MySQLUsersDatabase)
                key.Close()

                ' Success is set only after both sections are written.
                ok = True

            Else
                ok = False
            End If
        Else
            ok = False
        End If

        If ok = True Then
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Configure system - servers - successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Configure system - servers - NOT successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return ok

    End Function

    ''' <summary>
    ''' Applies auto-synchronization, size limit and event notification settings from the script,
    ''' then rewrites the Synchronization and EventsNotification registry sections.
    ''' </summary>
    Private Function funConfigureSynchronization(CommandScriptFile As String) As Boolean

        Dim ok As Boolean = False

        Dim Command() As String
        Dim CommandParameter As String

        Dim ParametersArray As New ArrayList

        If CommandScriptFile <> "" Then
            ParametersArray = ParseCommandToArray(CommandScriptFile)
            If ParametersArray.Count <> 0 Then

                ' Keys are read only at even positions, as in the other configure functions.
                For a = 0 To ParametersArray.Count - 2 Step 2

                    CommandParameter = ParametersArray(a).ToString

                    Select Case CommandParameter
                        '============================================================================================================================
                        'Synchronization
                        Case "Autosynchronization"
                            frmZALVINIA.ZALVINIA.Autosynchronization = ParametersArray(a + 1).ToString

                        Case "AutosynchronizationTime"
                            frmZALVINIA.ZALVINIA.AutosynchronizationTime = ParametersArray(a + 1).ToString

                        Case "DocumentEnclosureMaxSize"
                            frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize = ParametersArray(a + 1).ToString

                        Case "ComponentDrawingMaxSize"
                            ' The script key ComponentDrawingMaxSize maps to the DrawingMaxSize
                            ' setting and registry value.
                            frmZALVINIA.ZALVINIA.DrawingMaxSize = ParametersArray(a + 1).ToString

                        '=========================================================
                        'Events notifications
                        Case "EventsNotsDocuments"
                            ' The five EventsNots keys each set one notification flag, which is
                            ' written below under a shorter registry name.
                            frmZALVINIA.ZALVINIA.NotificationDocument = ParametersArray(a + 1).ToString

                        Case "EventsNotsTasks"
                            frmZALVINIA.ZALVINIA.NotificationTask = ParametersArray(a + 1).ToString

                        Case "EventsNotsReports"
                            frmZALVINIA.ZALVINIA.NotificationReportToConfirm = ParametersArray(a + 1).ToString

                        Case "EventsNotsRO"
                            frmZALVINIA.ZALVINIA.NotificationRequisitionOrder = ParametersArray(a + 1).ToString

                        Case "EventsNotsWO"
                            frmZALVINIA.ZALVINIA.NotificationWorkOrder = ParametersArray(a + 1).ToString

                    End Select

                Next

                'Ecrire dans la registry
                Dim key As RegistryKey

                'ZALVINIA
                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
                key.SetValue("Autosynchronization", frmZALVINIA.ZALVINIA.Autosynchronization)
                ' AutosynchronizationMode, AutosynchronizationStartTime and
                ' AutosynchronizationPeriod cannot be set by this script, but their in-memory
                ' values are still written back.
                key.SetValue("AutosynchronizationMode", frmZALVINIA.ZALVINIA.AutosynchronizationMode)
                key.SetValue("AutosynchronizationTime", frmZALVINIA.ZALVINIA.AutosynchronizationTime)
                key.SetValue("AutosynchronizationStartTime", frmZALVINIA.ZALVINIA.AutosynchronizationStartTime)
                key.SetValue("AutosynchronizationPeriod", frmZALVINIA.ZALVINIA.AutosynchronizationPeriod)
                key.SetValue("DocumentEnclosureMaxSize", frmZALVINIA.ZALVINIA.DocumentEnclosureMaxSize)
                key.SetValue("DrawingMaxSize", frmZALVINIA.ZALVINIA.DrawingMaxSize)
                key.Close()

                ' The notification section is written in full, so keys missing from the script
                ' keep their current ZALVINIA values rather than being cleared.
                key = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
                key.SetValue("Document", frmZALVINIA.ZALVINIA.NotificationDocument)
                key.SetValue("Task", frmZALVINIA.ZALVINIA.NotificationTask)
                key.SetValue("ReportToConfirm", frmZALVINIA.ZALVINIA.NotificationReportToConfirm)
                key.SetValue("RequisitionOrder", frmZALVINIA.ZALVINIA.NotificationRequisitionOrder)
                key.SetValue("WorkOrder", frmZALVINIA.ZALVINIA.NotificationWorkOrder)
                key.Close()

                ' Reaching this line means every assignment and registry write completed without
                ' an exception.
                ok = True

            Else
                ok = False
            End If
        Else
            ok = False
        End If

        ' The message is shown here, so callers should not show another message for this command.
        If ok = True Then
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Configure system - synchronization - successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf &
                                "Configure system - synchronization - NOT successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return ok

    End Function

End Class
