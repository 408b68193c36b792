' Prepares the options dialog when it opens. On screens whose horizontal DPI is not 96, it
' rebuilds the font of the form and of each listed control at a size scaled by 100 divided by that
' DPI. It sets the fixed border style in both cases. It then clears flagCanClose, calls
' procRegistryLoad, and fills the version, owner name and owner logo fields from the StatusSystem
' object of the main form. After that it disables groups and single controls according to the
' current user's AccessLevel, and fills the vessels database version last, so what the user can
' edit depends on that level.
Imports DevExpress.XtraEditors

Partial Public Class dlgOptions
    Inherits XtraForm

    ''' <summary>
    ''' Runs on the Load event, before the dialog is first shown, so every font change and Enabled
    ''' setting below is in place when the user sees it. The order is font scaling, flag reset,
    ''' loading values, then access restrictions.
    ''' </summary>
    Private Sub dlgOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Graphics object is used only to read DpiX, the horizontal resolution of the display
        ' the form is created on. It is released by the Dispose call right after the scaling
        ' block.
        Dim g As Graphics = CreateGraphics()
        ' DpiX is compared exactly with 96, so any other value, for example 120 or 144, takes the
        ' rescaling branch. The vertical resolution is never consulted.
        If g.DpiX = 96 Then
            ' At 96 DPI the designer font sizes are kept unchanged and only the border style is
            ' set, which stops the user from resizing the dialog by dragging its edges.
            FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            'Redimensionne
            Font = New Font(Font.FontFamily, Font.Size * 100 / g.DpiX)
            ' Each line reads the control's current size and multiplies it by 100 / DpiX. At 120
            ' DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt.
            ' Only the header passes FontStyle.Bold: the two-argument Font constructor used on the
            ' other lines creates a regular-style font, whatever style the control had before.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            ' Each line scales the font the control has at that moment, so the block must run only
            ' once per form instance. Running it again would shrink the same controls a second
            ' time, for example from 7.5 pt to 6.25 pt at 120 DPI.
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtShowVoyagerStations.Font = New Font(cbtShowVoyagerStations.Font.FontFamily, cbtShowVoyagerStations.Font.Size * 100 / g.DpiX)
            cbtTestServerConnection.Font = New Font(cbtTestServerConnection.Font.FontFamily, cbtTestServerConnection.Font.Size * 100 / g.DpiX)
            cbtTestVesselsDBConnection.Font = New Font(cbtTestVesselsDBConnection.Font.FontFamily, cbtTestVesselsDBConnection.Font.Size * 100 / g.DpiX)
            cbtTestFTPConnection.Font = New Font(cbtTestFTPConnection.Font.FontFamily, cbtTestFTPConnection.Font.Size * 100 / g.DpiX)
            cbtTestFTPUsersRoot.Font = New Font(cbtTestFTPUsersRoot.Font.FontFamily, cbtTestFTPUsersRoot.Font.Size * 100 / g.DpiX)
            cbtTestFTPUpgradeRoot.Font = New Font(cbtTestFTPUpgradeRoot.Font.FontFamily, cbtTestFTPUpgradeRoot.Font.Size * 100 / g.DpiX)
            cbtTestMySQLConnection.Font = New Font(cbtTestMySQLConnection.Font.FontFamily, cbtTestMySQLConnection.Font.Size * 100 / g.DpiX)
            cbtTestMySQLConnectionUsersDatabase.Font = New Font(cbtTestMySQLConnectionUsersDatabase.Font.FontFamily, cbtTestMySQLConnectionUsersDatabase.Font.Size * 100 / g.DpiX)
            cbtLoadConfigurationFromFile.Font = New Font(cbtLoadConfigurationFromFile.Font.FontFamily, cbtLoadConfigurationFromFile.Font.Size * 100 / g.DpiX)
            cbtSaveConfigurationToFile.Font = New Font(cbtSaveConfigurationToFile.Font.FontFamily, cbtSaveConfigurationToFile.Font.Size * 100 / g.DpiX)
            cbtConvertFrom20To25.Font = New Font(cbtConvertFrom20To25.Font.FontFamily, cbtConvertFrom20To25.Font.Size * 100 / g.DpiX)
            cbtConvertFrom25To27.Font = New Font(cbtConvertFrom25To27.Font.FontFamily, cbtConvertFrom25To27.Font.Size * 100 / g.DpiX)
            cbtConvertFrom27To28.Font = New Font(cbtConvertFrom27To28.Font.FontFamily, cbtConvertFrom27To28.Font.Size * 100 / g.DpiX)
            cbtConvertFrom28To29.Font = New Font(cbtConvertFrom28To29.Font.FontFamily, cbtConvertFrom28To29.Font.Size * 100 / g.DpiX)
            cbtLoadOwnerLogo.Font = New Font(cbtLoadOwnerLogo.Font.FontFamily, cbtLoadOwnerLogo.Font.Size * 100 / g.DpiX)
            cbtClearOwnerLogo.Font = New Font(cbtClearOwnerLogo.Font.FontFamily, cbtClearOwnerLogo.Font.Size * 100 / g.DpiX)
            ' Combo boxes, text boxes, check boxes and the spin editor are scaled by the same
            ' formula. A control missing from this list keeps its designer size while its
            ' neighbours shrink, so any control added to the dialog needs its own line here.
            cmbSystemVersion.Font = New Font(cmbSystemVersion.Font.FontFamily, cmbSystemVersion.Font.Size * 100 / g.DpiX)
            cmbSystemLanguage.Font = New Font(cmbSystemLanguage.Font.FontFamily, cmbSystemLanguage.Font.Size * 100 / g.DpiX)
            ' Login and password text boxes are scaled like the others. Only the Font object is
            ' replaced; the text and other settings of each editor stay as they were.
            txtDongleNumber.Font = New Font(txtDongleNumber.Font.FontFamily, txtDongleNumber.Font.Size * 100 / g.DpiX)
            txtVesselsDBVersionNumber.Font = New Font(txtVesselsDBVersionNumber.Font.FontFamily, txtVesselsDBVersionNumber.Font.Size * 100 / g.DpiX)
            txtHelpDirectory.Font = New Font(txtHelpDirectory.Font.FontFamily, txtHelpDirectory.Font.Size * 100 / g.DpiX)
            txtHelpOnLine.Font = New Font(txtHelpOnLine.Font.FontFamily, txtHelpOnLine.Font.Size * 100 / g.DpiX)
            txtAutosynchronizationTime.Font = New Font(txtAutosynchronizationTime.Font.FontFamily, txtAutosynchronizationTime.Font.Size * 100 / g.DpiX)
            txtDefaultDeliveryConditions.Font = New Font(txtDefaultDeliveryConditions.Font.FontFamily, txtDefaultDeliveryConditions.Font.Size * 100 / g.DpiX)
            txtDefaultDeliveryNote.Font = New Font(txtDefaultDeliveryNote.Font.FontFamily, txtDefaultDeliveryNote.Font.Size * 100 / g.DpiX)
            txtFTPServerLogin.Font = New Font(txtFTPServerLogin.Font.FontFamily, txtFTPServerLogin.Font.Size * 100 / g.DpiX)
            txtFTPServerName.Font = New Font(txtFTPServerName.Font.FontFamily, txtFTPServerName.Font.Size * 100 / g.DpiX)
            txtFTPServerPassword.Font = New Font(txtFTPServerPassword.Font.FontFamily, txtFTPServerPassword.Font.Size * 100 / g.DpiX)
            txtFTPUpgradeRoot.Font = New Font(txtFTPUpgradeRoot.Font.FontFamily, txtFTPUpgradeRoot.Font.Size * 100 / g.DpiX)
            txtFTPUsersRoot.Font = New Font(txtFTPUsersRoot.Font.FontFamily, txtFTPUsersRoot.Font.Size * 100 / g.DpiX)
            txtMySQLDatabase.Font = New Font(txtMySQLDatabase.Font.FontFamily, txtMySQLDatabase.Font.Size * 100 / g.DpiX)
            txtMySQLPort.Font = New Font(txtMySQLPort.Font.FontFamily, txtMySQLPort.Font.Size * 100 / g.DpiX)
            txtMySQLServerLogin.Font = New Font(txtMySQLServerLogin.Font.FontFamily, txtMySQLServerLogin.Font.Size * 100 / g.DpiX)
            txtMySQLServerName.Font = New Font(txtMySQLServerName.Font.FontFamily, txtMySQLServerName.Font.Size * 100 / g.DpiX)
            txtMySQLServerPassword.Font = New Font(txtMySQLServerPassword.Font.FontFamily, txtMySQLServerPassword.Font.Size * 100 / g.DpiX)
            txtMySQLTimeout.Font = New Font(txtMySQLTimeout.Font.FontFamily, txtMySQLTimeout.Font.Size * 100 / g.DpiX)
            txtMsSQLServerLogin.Font = New Font(txtMsSQLServerLogin.Font.FontFamily, txtMsSQLServerLogin.Font.Size * 100 / g.DpiX)
            txtMsSQLServerName.Font = New Font(txtMsSQLServerName.Font.FontFamily, txtMsSQLServerName.Font.Size * 100 / g.DpiX)
            txtMsSQLServerPassword.Font = New Font(txtMsSQLServerPassword.Font.FontFamily, txtMsSQLServerPassword.Font.Size * 100 / g.DpiX)
            txtMsSQLVesselsDatabase.Font = New Font(txtMsSQLVesselsDatabase.Font.FontFamily, txtMsSQLVesselsDatabase.Font.Size * 100 / g.DpiX)
            txtOwnerName.Font = New Font(txtOwnerName.Font.FontFamily, txtOwnerName.Font.Size * 100 / g.DpiX)
            cmbExpiryRangeFrom.Font = New Font(cmbExpiryRangeFrom.Font.FontFamily, cmbExpiryRangeFrom.Font.Size * 100 / g.DpiX)
            cmbExpiryRangeTo.Font = New Font(cmbExpiryRangeTo.Font.FontFamily, cmbExpiryRangeTo.Font.Size * 100 / g.DpiX)
            cmbDailyReportEditRange.Font = New Font(cmbDailyReportEditRange.Font.FontFamily, cmbDailyReportEditRange.Font.Size * 100 / g.DpiX)
            cmbDefaultCurrency.Font = New Font(cmbDefaultCurrency.Font.FontFamily, cmbDefaultCurrency.Font.Size * 100 / g.DpiX)
            cmbEnclosureMaxSize.Font = New Font(cmbEnclosureMaxSize.Font.FontFamily, cmbEnclosureMaxSize.Font.Size * 100 / g.DpiX)
            cmbDrawingMaxSize.Font = New Font(cmbDrawingMaxSize.Font.FontFamily, cmbDrawingMaxSize.Font.Size * 100 / g.DpiX)
            cmbHelpFilesLocation.Font = New Font(cmbHelpFilesLocation.Font.FontFamily, cmbHelpFilesLocation.Font.Size * 100 / g.DpiX)
            cmbHelpViewer.Font = New Font(cmbHelpViewer.Font.FontFamily, cmbHelpViewer.Font.Size * 100 / g.DpiX)
            ' The autosynchronization check box, its mode combo, its start time and its period
            ' spin editor are all rescaled, so the controls of that area keep one consistent size
            ' relative to each other.
            chkAutosynchronization.Font = New Font(chkAutosynchronization.Font.FontFamily, chkAutosynchronization.Font.Size * 100 / g.DpiX)
            cmbAutosynchronizationMode.Font = New Font(cmbAutosynchronizationMode.Font.FontFamily, cmbAutosynchronizationMode.Font.Size * 100 / g.DpiX)
            txtAutosynchronizationStartTime.Font = New Font(txtAutosynchronizationStartTime.Font.FontFamily, txtAutosynchronizationStartTime.Font.Size * 100 / g.DpiX)
            spinAutosynchronizationPeriod.Font = New Font(spinAutosynchronizationPeriod.Font.FontFamily, spinAutosynchronizationPeriod.Font.Size * 100 / g.DpiX)
            chkCheckForUpdates.Font = New Font(chkCheckForUpdates.Font.FontFamily, chkCheckForUpdates.Font.Size * 100 / g.DpiX)
            chkDisplayDeletedDR.Font = New Font(chkDisplayDeletedDR.Font.FontFamily, chkDisplayDeletedDR.Font.Size * 100 / g.DpiX)
            chkDisplayDeletedTA.Font = New Font(chkDisplayDeletedTA.Font.FontFamily, chkDisplayDeletedTA.Font.Size * 100 / g.DpiX)
            chkNOTDocuments.Font = New Font(chkNOTDocuments.Font.FontFamily, chkNOTDocuments.Font.Size * 100 / g.DpiX)
            chkNOTJobs.Font = New Font(chkNOTJobs.Font.FontFamily, chkNOTJobs.Font.Size * 100 / g.DpiX)
            chkNOTReports.Font = New Font(chkNOTReports.Font.FontFamily, chkNOTReports.Font.Size * 100 / g.DpiX)
            chkNOTRO.Font = New Font(chkNOTRO.Font.FontFamily, chkNOTRO.Font.Size * 100 / g.DpiX)
            chkNOTTasks.Font = New Font(chkNOTTasks.Font.FontFamily, chkNOTTasks.Font.Size * 100 / g.DpiX)
            chkNOTWO.Font = New Font(chkNOTWO.Font.FontFamily, chkNOTWO.Font.Size * 100 / g.DpiX)
            chkSaveFramesPositions.Font = New Font(chkSaveFramesPositions.Font.FontFamily, chkSaveFramesPositions.Font.Size * 100 / g.DpiX)
            chkSYNDailyReports.Font = New Font(chkSYNDailyReports.Font.FontFamily, chkSYNDailyReports.Font.Size * 100 / g.DpiX)
            chkSYNComponents.Font = New Font(chkSYNComponents.Font.FontFamily, chkSYNComponents.Font.Size * 100 / g.DpiX)
            chkSYNDocuments.Font = New Font(chkSYNDocuments.Font.FontFamily, chkSYNDocuments.Font.Size * 100 / g.DpiX)
            chkSYNForum.Font = New Font(chkSYNForum.Font.FontFamily, chkSYNForum.Font.Size * 100 / g.DpiX)
            chkSYNTasks.Font = New Font(chkSYNTasks.Font.FontFamily, chkSYNTasks.Font.Size * 100 / g.DpiX)
            chkCIIExclureOffHire.Font = New Font(chkCIIExclureOffHire.Font.FontFamily, chkCIIExclureOffHire.Font.Size * 100 / g.DpiX)
            chkViewLastReportColumn.Font = New Font(chkViewLastReportColumn.Font.FontFamily, chkViewLastReportColumn.Font.Size * 100 / g.DpiX)
            chkViewPeriodColumn.Font = New Font(chkViewPeriodColumn.Font.FontFamily, chkViewPeriodColumn.Font.Size * 100 / g.DpiX)
            chkDisplayInactiveJobs.Font = New Font(chkDisplayInactiveJobs.Font.FontFamily, chkDisplayInactiveJobs.Font.Size * 100 / g.DpiX)
            ' The numbered labels are listed one by one, from LabelControl1 to LabelControl39. A
            ' label numbered beyond 39, or a renamed one, is not scaled unless a line for it is
            ' added here.
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / g.DpiX)
            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / g.DpiX)
            LabelControl10.Font = New Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / g.DpiX)
            LabelControl11.Font = New Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100 / g.DpiX)
            LabelControl12.Font = New Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / g.DpiX)
            LabelControl13.Font = New Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100 / g.DpiX)
            LabelControl14.Font = New Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100 / g.DpiX)
            LabelControl15.Font = New Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100 / g.DpiX)
            LabelControl16.Font = New Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100 / g.DpiX)
            LabelControl17.Font = New Font(LabelControl17.Font.FontFamily, LabelControl17.Font.Size * 100 / g.DpiX)
            LabelControl18.Font = New Font(LabelControl18.Font.FontFamily, LabelControl18.Font.Size * 100 / g.DpiX)
            LabelControl19.Font = New Font(LabelControl19.Font.FontFamily, LabelControl19.Font.Size * 100 / g.DpiX)
            LabelControl20.Font = New Font(LabelControl20.Font.FontFamily, LabelControl20.Font.Size * 100 / g.DpiX)
            LabelControl21.Font = New Font(LabelControl21.Font.FontFamily, LabelControl21.Font.Size * 100 / g.DpiX)
            LabelControl22.Font = New Font(LabelControl22.Font.FontFamily, LabelControl22.Font.Size * 100 / g.DpiX)
            LabelControl23.Font = New Font(LabelControl23.Font.FontFamily, LabelControl23.Font.Size * 100 / g.DpiX)
            LabelControl24.Font = New Font(LabelControl24.Font.FontFamily, LabelControl24.Font.Size * 100 / g.DpiX)
            LabelControl25.Font = New Font(LabelControl25.Font.FontFamily, LabelControl25.Font.Size * 100 / g.DpiX)
            LabelControl26.Font = New Font(LabelControl26.Font.FontFamily, LabelControl26.Font.Size * 100 / g.DpiX)
            LabelControl27.Font = New Font(LabelControl27.Font.FontFamily, LabelControl27.Font.Size * 100 / g.DpiX)
            LabelControl28.Font = New Font(LabelControl28.Font.FontFamily, LabelControl28.Font.Size * 100 / g.DpiX)
            LabelControl29.Font = New Font(LabelControl29.Font.FontFamily, LabelControl29.Font.Size * 100 / g.DpiX)
            LabelControl30.Font = New Font(LabelControl30.Font.FontFamily, LabelControl30.Font.Size * 100 / g.DpiX)
            LabelControl31.Font = New Font(LabelControl31.Font.FontFamily, LabelControl31.Font.Size * 100 / g.DpiX)
            LabelControl32.Font = New Font(LabelControl32.Font.FontFamily, LabelControl32.Font.Size * 100 / g.DpiX)
            LabelControl33.Font = New Font(LabelControl33.Font.FontFamily, LabelControl33.Font.Size * 100 / g.DpiX)
            LabelControl34.Font = New Font(LabelControl34.Font.FontFamily, LabelControl34.Font.Size * 100 / g.DpiX)
            LabelControl35.Font = New Font(LabelControl35.Font.FontFamily, LabelControl35.Font.Size * 100 / g.DpiX)
            LabelControl36.Font = New Font(LabelControl36.Font.FontFamily, LabelControl36.Font.Size * 100 / g.DpiX)
            LabelControl37.Font = New Font(LabelControl37.Font.FontFamily, LabelControl37.Font.Size * 100 / g.DpiX)
            LabelControl38.Font = New Font(LabelControl38.Font.FontFamily, LabelControl38.Font.Size * 100 / g.DpiX)
            LabelControl39.Font = New Font(LabelControl39.Font.FontFamily, LabelControl39.Font.Size * 100 / g.DpiX)
            ' Both branches end with the same fixed dialog border, so the border style does not
            ' depend on the DPI. In this branch it is set after every font has been replaced.
            FormBorderStyle = FormBorderStyle.FixedDialog
        End If

        ' The Graphics object is released here, before the option values are loaded, because
        ' nothing after the scaling block needs DpiX again.
        g.Dispose()

        ' flagCanClose starts every load as False. The version, owner name and logo fields are
        ' assigned after procRegistryLoad, so the StatusSystem values are what those controls show
        ' when the dialog opens.
        flagCanClose = False

        'Charge les options
        procRegistryLoad()
        'ZALVINIA Version number
        cmbSystemVersion.Text = frmZALVINIA.ZALVINIA.StatusSystem.DBSystem
        'Nom de l'armateur
        txtOwnerName.Text = frmZALVINIA.ZALVINIA.StatusSystem.OwnerName
        'Logo de l'armateur
        Dim ImgSource As Image = ConvertByteArrayToImage(frmZALVINIA.ZALVINIA.StatusSystem.OwnerLogoByte)
        ' When ConvertByteArrayToImage returns Nothing, the assignment is skipped and picOwnerLogo
        ' keeps whatever image it already had rather than being cleared.
        If Not ImgSource Is Nothing Then picOwnerLogo.Image = ImgSource
        'Sécurisation par niveaux d'accès
        If frmZALVINIA.ZALVINIA.User.AccessLevel <> "9" Then
            ' Every access level other than "9" reaches this block. The system version group stays
            ' enabled while its combo box is disabled, so the version written from StatusSystem
            ' stays visible but cannot be changed. The other groups below are disabled as a whole,
            ' which greys out every control inside them.
            gboxSystemVersion.Enabled = True
            cmbSystemVersion.Enabled = False
            gboxUpdatesProgram.Enabled = False
            gboxDisplay.Enabled = False
            gboxDocumentExpiryRange.Enabled = False
            gboxDailyReportEditRange.Enabled = False
            gboxLocalServer.Enabled = False
            gboxUpdatesServer.Enabled = False
            gboxMySQLServer.Enabled = False
            gboxDirectories.Enabled = False
            ' chkTestMode is disabled on its own rather than through a group box, so it needs its
            ' own line here.
            chkTestMode.Enabled = False
            gboxSynchronizationType.Enabled = False
            gboxSynchronizationElements.Enabled = False
            gboxOrdersCommon.Enabled = False
            gboxConversionEnforce.Enabled = False
            gboxOwnerLogo.Enabled = False
        End If

        ' These two checks run for every user, level "9" included. With single-digit levels: level
        ' "3" loses the enclosures group as well as the language combo and the off-hire check box.
        ' Level "4" loses only the language combo and chkCIIExclureOffHire. Levels "5" to "9" keep
        ' all three, though levels "5" to "8" still lose the groups disabled above.
        If frmZALVINIA.ZALVINIA.User.AccessLevel < "4" Then gboxEnclosures.Enabled = False
        ' In a single-line If, the statement after the colon belongs to the same If. So
        ' chkCIIExclureOffHire is disabled only when the level is below "5", together with
        ' cmbSystemLanguage, and never on its own.
        If frmZALVINIA.ZALVINIA.User.AccessLevel < "5" Then cmbSystemLanguage.Enabled = False : chkCIIExclureOffHire.Enabled = False

        'Voyager DB version
        txtVesselsDBVersionNumber.Text = frmZALVINIA.ZALVINIA.StatusSystem.DBVersion
    End Sub
End Class
