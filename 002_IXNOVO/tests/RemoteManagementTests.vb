Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>Remote management: a command made and saved in the office's installation, loaded and carried out in the ship's; the
''' ship's list of the office's commands for its station.</summary>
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
