' Handles construction, loading and closing of the remote management dialog. The constructor
' stores the vessels connection string and builds a clsVesselList from it. Load rescales control
' fonts for the screen DPI, restores the saved form size and hides every command detail tab.
' Closing saves the form size and reports the close through ManageFrame. flagLoadingData stays
' True from the start of the constructor until the last step of Load, and flagCanClose links
' FormClosed and FormClosing.
Option Explicit On
Option Strict On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.Utils.Svg
Imports Newtonsoft.Json
Imports DevExpress.XtraCharts.Native
Imports System.Net.Mail
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports DevExpress.Data.Helpers


Partial Public Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' FormClosing reads this flag: while False, a close passes straight through and the flag flips
    ''' to True. FormClosed overwrites it with the ManageFrame result.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Marks the span from the start of the constructor to the last line of Load.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    Public SelectedVesselItemStamp As String = ""
    Public SelectedRemoteCommand As String = ""
    Public SelectedHelpPathFile As String = ""


    ''' <summary>
    ''' Set once in the constructor and used to build the vessel list.
    ''' </summary>
    Private VesselsConnectionString As String = ""
    Private SelectedVesselDatabaseConnectionString As String = ""
    Private SelectedVessel As New clsVessel(New clsVesselPathCollection)
    Private ArchiveFilesList As New ArrayList


    Public Sub New(relVesselsConnectionString As String)

        ' Raised before InitializeComponent, so it already holds while the designer-created
        ' controls are being set up.
        flagLoadingData = True
        InitializeComponent()
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString

        ' Built from the string stored just above, so the assignment order matters.
        VesselsList = New clsVesselList(VesselsConnectionString)

    End Sub

    Private Sub dlgRemoteManagement_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Saves the size before the close is reported to the main frame.
        modCom.SaveFormSize(Me, Nothing)
        ' Whatever ManageFrame returns becomes the new flagCanClose value.
        flagCanClose = My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Close", "RemoteManagement", 1, "View")

    End Sub

    Private Sub dlgRemoteManagement_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Both branches leave e.Cancel False, so the close always proceeds. The flag only decides
        ' whether the SplashUpdated dialog is shown modally first.
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            ' Reached only when flagCanClose is already True, either from an earlier pass through
            ' the first branch or from the ManageFrame result.
            My.Forms.SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If

    End Sub

    Private Sub dlgRemoteManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim g As Graphics = Me.CreateGraphics
        ' At exactly 96 DPI the fonts keep their design sizes and only the border style changes.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else

            ' Each font size is multiplied by 100 / DpiX. At 120 DPI a 9 pt font becomes 9 * 100 /
            ' 120 = 7.5 pt. At 144 DPI it becomes 6.25 pt. Each control gets a new Font object
            ' with the same family.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)

            ' The header font is rebuilt with Bold passed explicitly, so the header stays bold
            ' after scaling.
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / g.DpiX, System.Drawing.FontStyle.Bold)

            Me.cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            Me.cbtLoadRemoteCommand.Font = New System.Drawing.Font(cbtLoadRemoteCommand.Font.FontFamily, cbtLoadRemoteCommand.Font.Size * 100 / g.DpiX)
            Me.cbtOptionsSystemCommon.Font = New System.Drawing.Font(cbtOptionsSystemCommon.Font.FontFamily, cbtOptionsSystemCommon.Font.Size * 100 / g.DpiX)
            Me.cbtOptionsSystemServers.Font = New System.Drawing.Font(cbtOptionsSystemServers.Font.FontFamily, cbtOptionsSystemServers.Font.Size * 100 / g.DpiX)
            Me.cbtOptionsSystemSynchronization.Font = New System.Drawing.Font(cbtOptionsSystemSynchronization.Font.FontFamily, cbtOptionsSystemSynchronization.Font.Size * 100 / g.DpiX)
            Me.cbtOptionsVesselEngines.Font = New System.Drawing.Font(cbtOptionsVesselEngines.Font.FontFamily, cbtOptionsVesselEngines.Font.Size * 100 / g.DpiX)
            Me.cbtSaveRemoteCommand.Font = New System.Drawing.Font(cbtSaveRemoteCommand.Font.FontFamily, cbtSaveRemoteCommand.Font.Size * 100 / g.DpiX)


            Me.cbtOptionsVesselMiscellaneous.Font = New System.Drawing.Font(cbtOptionsVesselMiscellaneous.Font.FontFamily, cbtOptionsVesselMiscellaneous.Font.Size * 100 / g.DpiX)
            Me.cbtUpdateConfigurationOnAllStations.Font = New System.Drawing.Font(cbtUpdateConfigurationOnAllStations.Font.FontFamily, cbtUpdateConfigurationOnAllStations.Font.Size * 100 / g.DpiX)
            Me.cbtUpdateHelp.Font = New System.Drawing.Font(cbtUpdateHelp.Font.FontFamily, cbtUpdateHelp.Font.Size * 100 / g.DpiX)

            Me.cmbgridVessels.Font = New System.Drawing.Font(cmbgridVessels.Font.FontFamily, cmbgridVessels.Font.Size * 100 / g.DpiX)
            Me.cmbRemoteCommand.Font = New System.Drawing.Font(cmbRemoteCommand.Font.FontFamily, cmbRemoteCommand.Font.Size * 100 / g.DpiX)
            Me.cmbDailyReport.Font = New System.Drawing.Font(cmbDailyReport.Font.FontFamily, cmbDailyReport.Font.Size * 100 / g.DpiX)


            Me.chkBackupDatabase.Font = New System.Drawing.Font(chkBackupDatabase.Font.FontFamily, chkBackupDatabase.Font.Size * 100 / g.DpiX)
            Me.chkClearExportData.Font = New System.Drawing.Font(chkClearExportData.Font.FontFamily, chkClearExportData.Font.Size * 100 / g.DpiX)
            Me.chkCommonAllUsers.Font = New System.Drawing.Font(chkCommonAllUsers.Font.FontFamily, chkCommonAllUsers.Font.Size * 100 / g.DpiX)
            Me.chkConfigureSystemCommon.Font = New System.Drawing.Font(chkConfigureSystemCommon.Font.FontFamily, chkConfigureSystemCommon.Font.Size * 100 / g.DpiX)
            Me.chkConfigureSystemServers.Font = New System.Drawing.Font(chkConfigureSystemServers.Font.FontFamily, chkConfigureSystemServers.Font.Size * 100 / g.DpiX)
            Me.chkConfigureSystemSynchronization.Font = New System.Drawing.Font(chkConfigureSystemSynchronization.Font.FontFamily, chkConfigureSystemSynchronization.Font.Size * 100 / g.DpiX)
            Me.chkConfigureVesselEngines.Font = New System.Drawing.Font(chkConfigureVesselEngines.Font.FontFamily, chkConfigureVesselEngines.Font.Size * 100 / g.DpiX)
            Me.chkConfigureVesselMiscellaneous.Font = New System.Drawing.Font(chkConfigureVesselMiscellaneous.Font.FontFamily, chkConfigureVesselMiscellaneous.Font.Size * 100 / g.DpiX)
            Me.chkEnforceConversionto52.Font = New System.Drawing.Font(chkEnforceConversionto52.Font.FontFamily, chkEnforceConversionto52.Font.Size * 100 / g.DpiX)
            Me.chkExportDatabase.Font = New System.Drawing.Font(chkExportDatabase.Font.FontFamily, chkExportDatabase.Font.Size * 100 / g.DpiX)
            Me.chklstArchiveFiles.Font = New System.Drawing.Font(chklstArchiveFiles.Font.FontFamily, chklstArchiveFiles.Font.Size * 100 / g.DpiX)
            Me.chkServersAllUsers.Font = New System.Drawing.Font(chkServersAllUsers.Font.FontFamily, chkServersAllUsers.Font.Size * 100 / g.DpiX)
            Me.chkSynchronizationAllUsers.Font = New System.Drawing.Font(chkSynchronizationAllUsers.Font.FontFamily, chkSynchronizationAllUsers.Font.Size * 100 / g.DpiX)
            Me.chkSynchronizeArchiveExportData.Font = New System.Drawing.Font(chkSynchronizeArchiveExportData.Font.FontFamily, chkSynchronizeArchiveExportData.Font.Size * 100 / g.DpiX)
            Me.chkUpdateConfigurationOnAllStation.Font = New System.Drawing.Font(chkUpdateConfigurationOnAllStation.Font.FontFamily, chkUpdateConfigurationOnAllStation.Font.Size * 100 / g.DpiX)
            Me.LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            Me.LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            Me.LabelControl5.Font = New System.Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)

            ' Both DPI branches end with a fixed dialog border.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' Releases the Graphics object obtained from CreateGraphics, which was needed only to read
        ' DpiX.
        g.Dispose()

        ' Runs after the fonts have been rescaled, so the restored size is applied to the form
        ' with its final fonts.
        modCom.GetFormSize(Me, True)

        ' Both calls run while flagLoadingData is still True.
        procRefreshCmbVessels()
        procSetUpButtons()

        ' Hides every page of tabCommandDetails. After Load, no command detail tab is visible
        ' until other code shows one.
        For indx As Integer = 0 To Me.tabCommandDetails.TabPages.Count - 1

            Me.tabCommandDetails.TabPages(indx).PageVisible = False

        Next

        ' Lowered as the last step of Load, which ends the initialization span begun in the
        ' constructor.
        flagLoadingData = False

    End Sub

End Class
