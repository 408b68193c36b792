Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>Remote management: a command made and saved in the office's installation, loaded and carried out in the ship's; a
''' daily report converted on the ship marked executed; servers typed in the office's options set on the ship; a help update
''' whose archive does not open marked failed; the ship's list of the office's commands for its station.</summary>
<Collection("System")>
Public Class RemoteManagementTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>Opens the dialog as General > Remote management opens it in the installation named, runs the job and closes it.</summary>
    Private Sub InInstallation(installation As String, job As Action(Of dlgRemoteManagement))
        Dim ship As String = Db.System.DBSystem
        Db.System.DBSystem = installation
        Assert.True(Db.System.ManageFrame("Open", "RemoteManagement", 1, "View"))
        Try
            Using dialog As New dlgRemoteManagement(Db.System.VesselsConnectionString)
                dialog.Show()
                job(dialog)
                dialog.Close()
            End Using
        Finally
            Db.System.DBSystem = ship
        End Try
    End Sub

    ''' <summary>What the Save or Load button does with the file picked in its file dialog.</summary>
    Private Shared Sub WithFile(dialog As dlgRemoteManagement, procedure As String, file As String)
        GetType(dlgRemoteManagement).GetMethod(procedure, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, {file})
    End Sub

    <Fact>
    Public Sub CommandSavedInTheOfficeIsCarriedOutOnTheShip()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim file As String = Path.Combine(Db.Folder, "VSL001_RemoteCommand_001.vrcz")
        Dim stamp As String = ""
        InInstallation("Office", Sub(office)
                                     CType(office.Controls.Find("cmbgridVessels", True).Single(), LookUpEdit).EditValue = Db.Vessel.ItemStamp
                                     CType(office.Controls.Find("cmbRemoteCommand", True).Single(), ComboBoxEdit).SelectedItem = "Change export counter to value"
                                     CType(office.Controls.Find("spinExportCounter", True).Single(), SpinEdit).Value = 7
                                     Assert.True(CType(office.Controls.Find("cbtSaveRemoteCommand", True).Single(), SimpleButton).Enabled)
                                     WithFile(office, "procSaveConfiguration", file)
                                     stamp = office.RemoteCommand.ItemStamp
                                 End Sub)
        Assert.Equal("Office", New clsRCRemoteCommand(stamp, Db.Vessel.DatabaseConnectionString).CommandDBSystem)
        ' The ship's vessel database is not the office's: there the command is new. The ship unpacks it on the desktop.
        Db.Run("VSL001", "DELETE FROM RCRemoteCommands WHERE RCR_ItemStamp = @Stamp", "@Stamp", stamp)
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        InInstallation("Ship", Sub(ship) WithFile(ship, "procLoadConfiguration", file))
        Assert.Equal("Executed", New clsRCRemoteCommand(stamp, Db.Vessel.DatabaseConnectionString).CommandStation)
        Assert.Equal(7, New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection).VesselStatus.LastUpdateGenerated)
    End Sub

    ''' <summary>Saves in the office the command that the job picks for the vessel, loads it on the ship and gives the ship's
    ''' state of the command.</summary>
    Private Function CarriedOutOnTheShip(file As String, job As Action(Of dlgRemoteManagement)) As String
        Dim stamp As String = ""
        InInstallation("Office", Sub(office)
                                     CType(office.Controls.Find("cmbgridVessels", True).Single(), LookUpEdit).EditValue = Db.Vessel.ItemStamp
                                     job(office)
                                     Assert.True(CType(office.Controls.Find("cbtSaveRemoteCommand", True).Single(), SimpleButton).Enabled)
                                     WithFile(office, "procSaveConfiguration", file)
                                     stamp = office.RemoteCommand.ItemStamp
                                 End Sub)
        Db.Run("VSL001", "DELETE FROM RCRemoteCommands WHERE RCR_ItemStamp = @Stamp", "@Stamp", stamp)
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        InInstallation("Ship", Sub(ship) WithFile(ship, "procLoadConfiguration", file))
        Return New clsRCRemoteCommand(stamp, Db.Vessel.DatabaseConnectionString).CommandStation
    End Function

    <Fact>
    Public Sub DailyReportConvertedOnTheShipIsExecuted()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        ' A daily report with one sea passage.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Try
            Assert.Equal(1, New clsDRItem(header, "Sea") With {.HourBegin = "08:00", .HourEnd = "16:00", .Distance = 100}.UpdateNew())
            Dim station As String = CarriedOutOnTheShip(Path.Combine(Db.Folder, "VSL001_ConvertDailyReport.vrcz"),
                                                        Sub(office)
                                                            CType(office.Controls.Find("cmbRemoteCommand", True).Single(), ComboBoxEdit).SelectedItem = "Convert Daily Report"
                                                            CType(office.Controls.Find("cmbDailyReport", True).Single(), ComboBoxEdit).SelectedItem = header.Number
                                                        End Sub)
            Assert.Equal("Executed", station)
        Finally
            Db.Run("VSL001", "DELETE FROM ERReportItems WHERE ERR_DRNumber = @Number", "@Number", header.Number)
            Db.Run("VSL001", "DELETE FROM ERDetailItems WHERE ERD_DRNumber = @Number", "@Number", header.Number)
            header.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub HelpUpdateWhoseArchiveDoesNotOpenIsNotExecuted()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        ' The help file picked in the office is no zip archive.
        Dim help As String = Path.Combine(Db.Folder, "help.zip")
        File.WriteAllText(help, "not an archive")
        Dim station As String = CarriedOutOnTheShip(Path.Combine(Db.Folder, "VSL001_UpdateHelp.vrcz"),
                                                    Sub(office)
                                                        CType(office.Controls.Find("cmbRemoteCommand", True).Single(), ComboBoxEdit).SelectedItem = "Update help"
                                                        ' As the help file button sets them after its file dialog.
                                                        office.SelectedHelpPathFile = help
                                                        office.RemoteCommand.CommandScriptFile = "help.zip"
                                                        CType(office.Controls.Find("cbtUpdateHelp", True).Single(), ButtonEdit).Text = "help.zip"
                                                        GetType(dlgRemoteManagement).GetMethod("procSetUpButtons", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(office, Nothing)
                                                    End Sub)
        Assert.Equal("Err", station)
    End Sub

    <Fact>
    Public Sub ServersWithAHashInThePasswordAreSetOnTheShip()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        ' The settings that the command sets on the ship, kept to be put back.
        Dim names As String() = {"FTPServer", "FTPLogin", "FTPPassword", "UsersRoot", "UpgradeRoot", "MySQLServer", "MySQLLogin", "MySQLPassword", "MySQLPort", "MySQLTimeOut", "MySQLUsersDatabase"}
        Dim settings As Object() = names.Select(Function(n) CallByName(Db.System, n, CallType.Get)).ToArray()
        Dim installation As String = Db.System.StatusSystem.DBSystem
        Dim keys As String() = {"Software\ZALVINIA\ServerFTP", "Software\ZALVINIA\ServerMySQL"}
        Dim values As Dictionary(Of String, Object)() = keys.Select(Function(k)
                                                                        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(k)
                                                                            Return key.GetValueNames().ToDictionary(Function(n) n, Function(n) key.GetValue(n))
                                                                        End Using
                                                                    End Function).ToArray()
        Try
            Dim station As String = CarriedOutOnTheShip(Path.Combine(Db.Folder, "VSL001_ConfigureServers.vrcz"),
                                                        Sub(office)
                                                            CType(office.Controls.Find("cmbRemoteCommand", True).Single(), ComboBoxEdit).SelectedItem = "Configure system - servers"
                                                            ' The options as the tab's Options button opens them in the office's installation, a
                                                            ' password with a '#' and an upgrade folder with a '%' typed in, then OK.
                                                            Db.System.StatusSystem.DBSystem = "Office"
                                                            Assert.True(Db.System.ManageFrame("Open", "Options", 1, "View"))
                                                            Dim options As New dlgOptions With {.flagOpenFrom = "RemoteManagement"}
                                                            options.Show(office)
                                                            options.Controls.Find("txtFTPServerPassword", True).Single().Text = "pa#ss"
                                                            options.Controls.Find("txtFTPUpgradeRoot", True).Single().Text = "upgrade%23"
                                                            options.Controls.Find("txtMySQLServerName", True).Single().Text = "localhost"
                                                            CType(options.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                                                        End Sub)
            Assert.Equal("Executed", station)
            Assert.Equal("pa#ss", Db.System.FTPPassword)
            Assert.Equal("upgrade%23", Db.System.UpgradeRoot)
            Assert.Equal("localhost", Db.System.MySQLServer)
        Finally
            Db.System.StatusSystem.DBSystem = installation
            For i As Integer = 0 To names.Length - 1
                CallByName(Db.System, names(i), CallType.Let, settings(i))
            Next
            For i As Integer = 0 To keys.Length - 1
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(keys(i))
                    For Each value As KeyValuePair(Of String, Object) In values(i)
                        key.SetValue(value.Key, value.Value)
                    Next
                End Using
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CommandCarriedOutByAnotherStationOnlyIsListedForThisStation()
        ' Two office commands for all stations: one carried out by station 112 alone, one by this station, 12.
        Dim stamps As New List(Of String)
        For Each station As String In {"112#", "12#"}
            Dim command As New clsRCRemoteCommand(Db.Vessel.DatabaseConnectionString) With {.CommandDBSystem = "Office", .CommandName = "Update configuration on all stations", .CommandReceiver = "Stations", .CommandStation = station}
            Assert.Equal(1, command.UpdateNew())
            stamps.Add(command.ItemStamp)
        Next
        Dim dongle As String = Db.System.DongleNumber
        Db.System.DongleNumber = "12"
        Try
            ' The list that the ship's remote commands timer carries out.
            Dim listed As List(Of String) = New clsRCRemoteCommandList(Db.Vessel.DatabaseConnectionString).Select(Function(c) c.ItemStamp).Where(Function(s) stamps.Contains(s)).ToList()
            Assert.Equal({stamps(0)}, listed)
        Finally
            Db.System.DongleNumber = dongle
        End Try
    End Sub
End Class
