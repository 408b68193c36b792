' Keeps the options dialog in step with per-user registry keys under
' HKEY_CURRENT_USER\Software\ZALVINIA, and adds three small form helpers. procRegistryLoad fills
' each control from its registry value, using a built-in default when the value is absent.
' procRegistryUpdate writes the same controls back, section by section and with the same value
' names, so what one writes the other reads. It first tests the MSSQL connection and writes
' nothing at all if that test fails. Passwords, the daily report edit range and the dongle number
' pass through funCode when saved and funUnCode when loaded.
Imports Microsoft.Win32
Imports System.IO

Partial Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm
    '------------------------
    'DECLARATIONS VARIABLES
    '------------------------

    Public Sub procRegistryLoad()
        ' Fills the dialog from the registry, one section (subkey) at a time, reusing a single
        ' RegistryKey variable. modCom.RegistryCheck runs before any key is touched. CreateSubKey
        ' opens a key or creates it if missing, and GetValue returns the given default when a name
        ' is absent, so a first run shows the defaults (port 3306, timeout 30, help folder =
        ' Application.StartupPath). Booleans saved by procRegistryUpdate come back as the strings
        ' "True"/"False", because SetValue stores a Boolean as text. Assigning either that string
        ' or the Boolean default to Checked relies on Visual Basic's implicit conversion.
        Dim SubKey As RegistryKey
        '---------------------
        modCom.RegistryCheck()
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SYSTEM
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbSystemVersion.Text = SubKey.GetValue("SystemVersion", "Ship")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbSystemLanguage.Text = SubKey.GetValue("SystemLanguage", "Polish")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkTestMode.Checked = SubKey.GetValue("IsTestMode", False)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA DIRECTORIES
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtHelpDirectory.Text = SubKey.GetValue("HelpDirectory", Application.StartupPath.ToString)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtHelpOnLine.Text = SubKey.GetValue("HelpDirectoryOnLine", "help.example")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbHelpFilesLocation.Text = SubKey.GetValue("HelpFilesLocation", "On-line")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbHelpViewer.Text = SubKey.GetValue("HelpFilesViewer", "Help viewer")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbHelpLanguage.Text = SubKey.GetValue("HelpLanguage", "English")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA VIEW
        '---------------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkSaveFramesPositions.Checked = SubKey.GetValue("GeneralSaveFramesPositions", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkDisplayDeletedDR.Checked = SubKey.GetValue("DRDisplayDeletedDR", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkDisplayDeletedTA.Checked = SubKey.GetValue("TADisplayDeletedTA", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkDisplayInactiveJobs.Checked = SubKey.GetValue("MADisplayInactiveJobs", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkViewLastReportColumn.Checked = SubKey.GetValue("ViewLastReportColumnInComponentManager", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkViewPeriodColumn.Checked = SubKey.GetValue("ViewPeriodColumnInComponentManager", False)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA EXPIRY RANGE
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbExpiryRangeFrom.Text = SubKey.GetValue("ExpiryRangeFrom", "0")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbExpiryRangeTo.Text = SubKey.GetValue("ExpiryRangeTo", "0")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA AUTOUPDATES
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkCheckForUpdates.Checked = SubKey.GetValue("CheckUpdatesOnStartup", False)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SERVERSQL
        '---------------------
        SubKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ServerSQL")
        '------------
        'set servername
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMsSQLServerName.Text = SubKey.GetValue("ServerName", "")
        '------------
        'set login
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMsSQLServerLogin.Text = SubKey.GetValue("Login", "")
        '------------
        'set password
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        If CStr(SubKey.GetValue("Password", "")).Length < 255 Then
            ' A stored MSSQL password shorter than 255 characters is shown exactly as stored, with
            ' no decoding. For example, a 10-character value goes straight into the text box.
            txtMsSQLServerPassword.Text = SubKey.GetValue("Password", "")
        Else
            ' At 255 characters or more the value is taken to be coded and goes through funUnCode.
            ' procRegistryUpdate always stores funCode output here, so this branch is the normal
            ' path after a save. The value is read from the registry a second time rather than
            ' reused.
            txtMsSQLServerPassword.Text = funUnCode(SubKey.GetValue("Password", ""))
        End If
        '------------
        'set vessels database
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMsSQLVesselsDatabase.Text = SubKey.GetValue("Vessels", "")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SERVERFTP
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
        '------------
        'set servername
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtFTPServerName.Text = SubKey.GetValue("ServerName", "")
        '------------
        'set login
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtFTPServerLogin.Text = SubKey.GetValue("Login", "")
        '------------
        'set password
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        If CStr(SubKey.GetValue("Password", "")).Length < 255 Then
            ' The FTP password follows the same length rule as the MSSQL password: under 255
            ' characters it is displayed as stored.
            txtFTPServerPassword.Text = SubKey.GetValue("Password", "")
        Else
            ' At 255 characters or more the FTP password is decoded with funUnCode. The MySQL
            ' password below has no length check and is always passed through funUnCode.
            txtFTPServerPassword.Text = funUnCode(SubKey.GetValue("Password", ""))
        End If
        '------------
        'set users root
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtFTPUsersRoot.Text = SubKey.GetValue("UsersRoot", "/USERS/")
        '------------
        'set upgrade root
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtFTPUpgradeRoot.Text = SubKey.GetValue("UpgradeRoot", "/UPGRADE/")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SERVERMYSQL
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
        '------------
        'set servername
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMySQLServerName.Text = SubKey.GetValue("ServerName", "")
        '------------
        'set login
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMySQLServerLogin.Text = SubKey.GetValue("Login", "")
        '------------
        'set password
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMySQLServerPassword.Text = funUnCode(SubKey.GetValue("Password", ""))
        '------------
        'set port
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMySQLPort.Text = SubKey.GetValue("Port", "3306")
        '------------
        'set timeout
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMySQLTimeout.Text = SubKey.GetValue("TimeOut", "30")
        '------------
        'set users database
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtMySQLDatabase.Text = SubKey.GetValue("Users", "vousers")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SYNCHRONIZATION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkAutosynchronization.Checked = SubKey.GetValue("Autosynchronization", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbAutosynchronizationMode.EditValue = CStr(SubKey.GetValue("AutosynchronizationMode", "Daily autosynchronization"))
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtAutosynchronizationTime.Text = SubKey.GetValue("AutosynchronizationTime", "08:00")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtAutosynchronizationStartTime.Text = SubKey.GetValue("AutosynchronizationStartTime", "08:00")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        spinAutosynchronizationPeriod.Value = CInt(SubKey.GetValue("AutosynchronizationPeriod", 1))
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkSYNDailyReports.Checked = SubKey.GetValue("DailyReports", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkSYNDocuments.Checked = SubKey.GetValue("DocumentsEnclosers", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkSYNTasks.Checked = SubKey.GetValue("Tasks", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkSYNForum.Checked = SubKey.GetValue("Forum", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkSYNComponents.Checked = SubKey.GetValue("Components", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbEnclosureMaxSize.Text = SubKey.GetValue("DocumentEnclosureMaxSize", "150")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbDrawingMaxSize.Text = SubKey.GetValue("DrawingMaxSize", "150")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA EVENTS NOTIFICATION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTDocuments.Checked = SubKey.GetValue("Document", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTTasks.Checked = SubKey.GetValue("Task", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTReports.Checked = SubKey.GetValue("ReportToConfirm", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTRO.Checked = SubKey.GetValue("RequisitionOrder", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTWO.Checked = SubKey.GetValue("WorkOrder", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTJobs.Checked = SubKey.GetValue("JobToReport", True)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkNOTTransfers.Checked = SubKey.GetValue("TransferToReport", True)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA EDITION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbDailyReportEditRange.Text = funUnCode(SubKey.GetValue("ValidityEdit", ""))
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA MACHINE NAME
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\MachineName")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtDongleNumber.Text = funUnCode(SubKey.GetValue("DongleNumber", ""))
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA DEFAULT ORDER CURRENCY
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Orders")
        '------------
        'set default value
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        cmbDefaultCurrency.Text = SubKey.GetValue("DefaultCurrency", "USD")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtDefaultDeliveryConditions.Text = SubKey.GetValue("DefaultDeliveryConditions", "FOB (free on board)")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        txtDefaultDeliveryNote.Text = SubKey.GetValue("DefaultDeliveryNote", "Niniejszym potwierdza się, że wszystkie pozycje dostawy zostaną wykorzystane lub zużyte na statku.")
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA CII CALCULATION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\CII")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkCIIExclureOffHire.Checked = SubKey.GetValue("ExcludeOffHire", False)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        chkCIIApplyIceClassCFactor.Checked = SubKey.GetValue("ApplyIceClassCFactor", True)
    End Sub
    ''' <summary>
    ''' Saves the dialog to the registry and reports the outcome through flagCanClose, which is set
    ''' True first and becomes False only when the connection test fails. The MSSQL test runs before
    ''' anything is written. On failure the method returns straight away, so no section is saved and
    ''' the registry keeps its previous values. On success it writes every section that
    ''' procRegistryLoad reads, plus ConnectionStrings\CS_VESSELSDB, which the load never reads.
    ''' Unlike the load, it opens ServerSQL with CreateSubKey, so that key is created if missing.
    ''' </summary>
    Private Sub procRegistryUpdate()
        ' Reassigned to each section's key in turn. Every SetValue call below goes to whichever
        ' key was opened last, so moving a SetValue line across a CreateSubKey line moves that
        ' value into another section.
        Dim SubKey As RegistryKey
        '----------------------------------------------
        flagCanClose = True
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA CONNECTIONSTRINGS
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ConnectionStrings")
        '------------
        'set CS_INTERNAL
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        If funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, _
                                              txtMsSQLServerLogin.Text, _
                                              txtMsSQLServerPassword.Text, _
                                              txtMsSQLVesselsDatabase.Text, _
                                              False) <> "" Then
            ' A non-empty result from funTestInternalConnectionMSSQL counts as success. The same
            ' call is made again with the same arguments, and that second result is passed through
            ' funCode and stored as CS_VESSELSDB. The passwords written later in this method are
            ' also coded by funCode.
            SubKey.SetValue("CS_VESSELSDB", funCode(funTestInternalConnectionMSSQL(txtMsSQLServerName.Text, _
                                                                                       txtMsSQLServerLogin.Text, _
                                                                                       txtMsSQLServerPassword.Text, _
                                                                                       txtMsSQLVesselsDatabase.Text, _
                                                                                       False)))
        Else
            ' An empty string from the test counts as failure. flagCanClose stays False for this
            ' call.
            flagCanClose = False
            ' The message gives no detail from the test; it only says the connection string could
            ' not be built.
            DevExpress.XtraEditors.XtraMessageBox.Show("Internal connection string error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning here skips every later section, so none of the dialog's other edits are
            ' saved after a failed test.
            Return
        End If
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SYSTEM
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("SystemVersion", cmbSystemVersion.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("SystemLanguage", cmbSystemLanguage.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("IsTestMode", chkTestMode.Checked)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA DIRECTORIES
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("HelpDirectory", txtHelpDirectory.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("HelpDirectoryOnLine", txtHelpOnLine.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("HelpFilesLocation", cmbHelpFilesLocation.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("HelpFilesViewer", cmbHelpViewer.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("HelpLanguage", cmbHelpLanguage.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA VIEW
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\View")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("GeneralSaveFramesPositions", chkSaveFramesPositions.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DRDisplayDeletedDR", chkDisplayDeletedDR.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("TADisplayDeletedTA", chkDisplayDeletedTA.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("MADisplayInactiveJobs", chkDisplayInactiveJobs.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ViewLastReportColumnInComponentManager", chkViewLastReportColumn.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ViewPeriodColumnInComponentManager", chkViewPeriodColumn.Checked)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA EXPIRY RANGE
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ExpiryRange")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ExpiryRangeFrom", cmbExpiryRangeFrom.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ExpiryRangeTo", cmbExpiryRangeTo.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA AUTOUPDATES
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Updates")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("CheckUpdatesOnStartup", chkCheckForUpdates.Checked)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SERVERSQL
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerSQL")
        '------------
        'set servername
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ServerName", txtMsSQLServerName.Text)
        '------------
        'set login
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Login", txtMsSQLServerLogin.Text)
        '------------
        'set password
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Password", funCode(txtMsSQLServerPassword.Text))
        '------------
        'set vessels database
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Vessels", txtMsSQLVesselsDatabase.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SERVERFTP
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerFTP")
        '------------
        'set servername
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ServerName", txtFTPServerName.Text)
        '------------
        'set login
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Login", txtFTPServerLogin.Text)
        '------------
        'set password
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Password", funCode(txtFTPServerPassword.Text))
        '------------
        'set users root
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("UsersRoot", txtFTPUsersRoot.Text)
        '------------
        'set upgrade root
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("UpgradeRoot", txtFTPUpgradeRoot.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SERVERMYSQL
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ServerMySQL")
        '------------
        'set servername
        '------------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ServerName", txtMySQLServerName.Text)
        '------------
        'set login
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Login", txtMySQLServerLogin.Text)
        '------------
        'set password
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Password", funCode(txtMySQLServerPassword.Text))
        '------------
        'set port
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Port", txtMySQLPort.Text)
        '------------
        'set timeout
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("TimeOut", txtMySQLTimeout.Text)
        '------------
        'set users database
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Users", txtMySQLDatabase.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA SYNCHRONIZATION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Synchronization")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Autosynchronization", chkAutosynchronization.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("AutosynchronizationMode", cmbAutosynchronizationMode.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("AutosynchronizationTime", txtAutosynchronizationTime.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("AutosynchronizationStartTime", txtAutosynchronizationStartTime.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("AutosynchronizationPeriod", CInt(spinAutosynchronizationPeriod.EditValue))
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DailyReports", chkSYNDailyReports.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DocumentsEnclosers", chkSYNDocuments.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Tasks", chkSYNTasks.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Forum", chkSYNForum.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Components", chkSYNComponents.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DocumentEnclosureMaxSize", cmbEnclosureMaxSize.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DrawingMaxSize", cmbDrawingMaxSize.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA EVENTS NOTIFICATION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\EventsNotification")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Document", chkNOTDocuments.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("Task", chkNOTTasks.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ReportToConfirm", chkNOTReports.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("RequisitionOrder", chkNOTRO.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("WorkOrder", chkNOTWO.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("JobToReport", chkNOTJobs.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("TransferToReport", chkNOTTransfers.Checked)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA EDITION
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ValidityEdit", funCode(cmbDailyReportEditRange.Text))
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA MACHINE NAME
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\MachineName")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DongleNumber", funCode(txtDongleNumber.Text))
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA DEFAULT ORDER CURRENCY
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Orders")
        '------------
        'set default value
        '-----------
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DefaultCurrency", cmbDefaultCurrency.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DefaultDeliveryConditions", txtDefaultDeliveryConditions.Text)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("DefaultDeliveryNote", txtDefaultDeliveryNote.Text)
        '---------------------
        'REGISTRY: SOFTWARE ZALVINIA CII CALCULATIONS
        '---------------------
        SubKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\CII")
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ExcludeOffHire", chkCIIExclureOffHire.Checked)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        SubKey.SetValue("ApplyIceClassCFactor", chkCIIApplyIceClassCFactor.Checked)
    End Sub
    ''' <summary>
    ''' Turns stored image bytes into an Image, or gives Nothing. A Nothing or zero-length array
    ''' returns Nothing silently. Bytes that Image.FromStream cannot read show a message box and
    ''' also return Nothing, so callers get Nothing in both cases and must check for it.
    ''' </summary>
    Public Function ConvertByteArrayToImage(byteArrayIn As Byte()) As Image
        ' Holds the decoded image only inside the Try, before it is returned.
        Dim newImage As Image
        '--------------
        If byteArrayIn Is Nothing OrElse byteArrayIn.Length = 0 Then
            ' Exits before a MemoryStream is built, so empty input never reaches Image.FromStream
            ' and raises no message.
            Return Nothing
        End If
        '--------------
        Try
            ' Image.FromStream throws when the bytes are not a format it can read. The Catch
            ' below turns that into a Nothing result. The image reads its stream for as long as
            ' it lives, so the stream is not closed here.
            newImage = Image.FromStream(New MemoryStream(byteArrayIn))
            ' The returned Image keeps the MemoryStream created above, as the earlier comment
            ' explains.
            Return newImage
        Catch ex As Exception
            ' The exception's own message is dropped. The user sees only this fixed text, with the
            ' method name as the caption.
            DevExpress.XtraEditors.XtraMessageBox.Show("Graphics conversion error", "ConvertByteArrayToImage")
            ' Gives the same result as empty input, after the message box has been closed.
            Return Nothing
        End Try
    End Function
    '----------------------------------------------------------------------------------- PROC VALIDATE TXT HOUR DX
    Private Sub procValidateTxtHourDX(myTextBox As DevExpress.XtraEditors.TextEdit, cancel_event As Boolean)
        ' Marks a time text box as valid or invalid. The text "  :" (two spaces and a colon)
        ' counts as not filled in and is marked invalid. A caller that passes cancel_event True
        ' gets the error mark whatever the text is, because every branch only ever sets it to
        ' True. The flag is passed by value, so the result is shown only through provErrEntry.
        If myTextBox.Text <> "  :" Then
            ' Only five-character text goes on to parsing, such as "08:00". Text like "8:00" (four
            ' characters) is marked invalid without parsing.
            If myTextBox.Text.Length = 5 Then
                ' Parsing is the only check on the hour and minute values. The converted date is
                ' not kept.
                Try
                    ' CDate throws for five-character text that is not a time, such as "99:99".
                    ' The Catch turns that into the invalid flag.
                    Dim checkedTime As Date = CDate(myTextBox.Text)
                Catch ex As Exception
                    ' A failed conversion sets the flag so the error mark is shown below.
                    cancel_event = True
                End Try
            Else
                ' Any length other than five is invalid, including longer text like "08:00:00".
                cancel_event = True
            End If
        Else
            ' Unfilled text gets the same error mark as bad text.
            cancel_event = True
        End If
        ' Every path ends here, so the error mark always matches the final value of cancel_event.
        If cancel_event Then
            ' Shows the fixed message on the checked control.
            Me.provErrEntry.SetError(myTextBox, "Improper data entry.")
        Else
            ' Passes an empty message for valid text, so an error from an earlier check on this
            ' control is replaced.
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Closes the dialog without calling procRegistryUpdate, so changes made in the controls are
    ''' not written to the registry.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        ' Calls Close directly and does not check or change flagCanClose.
        Me.Close()
    End Sub
End Class
