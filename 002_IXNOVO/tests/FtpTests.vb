''' <summary>
''' The jobs that go through the program's own FTP server (Evvotra), started through its own start with the start's
''' configuration on port 21, the port that the program calls: synchronization files over FTP in the vessel's folder, and
''' the check for a new version placed on the server.
''' </summary>
<Xunit.Collection("System")>
Public Class FtpTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>
    ''' Starts the FTP server in the folder ftp (user ixnovo, home ftproot with the vessel's folder VSL001) and points the
    ''' program's FTP settings at it: the running system's and the stored servers configuration, which the synchronization
    ''' dialog takes.
    ''' </summary>
    Private Function StartFtpServer() As Process
        Dim folder As String = IO.Path.Combine(Db.Folder, "ftp")
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "ftproot", "VSL001"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "logs"))
        Dim repository As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(repository, "001_Evvotra", "server", "EvvotraServer.xml"))
            repository = IO.Path.GetDirectoryName(repository.TrimEnd("/"c))
        Loop
        IO.File.Copy(IO.Path.Combine(repository, "001_Evvotra", "server", "EvvotraServer.xml"), IO.Path.Combine(folder, "EvvotraServer.xml"), True)
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(Evvotra.EvvotraFTP).Assembly.Location & """ 21 EvvotraServer.xml") With {
            .WorkingDirectory = folder, .UseShellExecute = False})
        Xunit.Assert.True(TestDatabases.Answers("localhost", 21))
        Db.System.FTPServer = "localhost" : Db.System.FTPLogin = "ixnovo" : Db.System.FTPPassword = "ixnovo" : Db.System.UpgradeRoot = ""
        Using configuration As New clsServersConfiguration(Db.System.VesselsConnectionString) With {
            .FTPServerName = "localhost", .FTPServerLogin = "ixnovo", .FTPSeverPassword = "ixnovo", .FTPUpgradeRoot = ""}
            Xunit.Assert.Equal(1, configuration.UpdateEdit())
        End Using
        Return server
    End Function

    <Xunit.Fact>
    Public Sub SynchronizationFilesGoAndComeOverFtp()
        Dim folder As String = IO.Path.Combine(Db.Folder, "ftp", "ftproot", "VSL001")
        Dim server As Process = StartFtpServer()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim side As String = Db.System.DBSystem
        Dim network As String = Db.Vessel.VesselPaths.VesselPathCollection(0).Path
        Db.Vessel.VesselStatus.Refresh()
        Dim generated As Integer = Db.Vessel.VesselStatus.LastUpdateGenerated, loaded As Integer = Db.Vessel.VesselStatus.LastUpdateLoaded
        Try
            ' The vessel synchronizes over FTP, in its folder in the FTP user's home.
            Db.Vessel.SynchronizationType = "FTP"
            Db.Vessel.VesselPaths.VesselPathCollection(0).Path = "/VSL001/"
            Xunit.Assert.Equal(1, Db.Vessel.UpdateEdit())

            ' The ship's synchronization file in the vessel's folder, where the ship's synchronization puts it.
            Db.System.DBSystem = "Ship"
            Xunit.Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Chain locker"}.UpdateNew())
            Dim ship As New clsSynchronizer(Db.Vessel, Db.Vessel.VesselsConnectionString, Db.System.Notifications, New ArrayList())
            Xunit.Assert.Equal(1, ship.GenerateExportFile())
            IO.File.Copy(ship.SyncExportFilePath & ship.SyncFileNameCompressed, IO.Path.Combine(folder, ship.SyncFileNameCompressed))

            ' The office: Synchronize pressed in the vessel's synchronization dialog. It puts its own file in the vessel's
            ' folder and takes the ship's file from there.
            Db.System.DBSystem = "Office"
            Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
            Xunit.Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Office archive"}.UpdateNew())
            Using dialog As New dlgSynchronizer With {.flagAutosynchronization = False, .VesselsConnectionString = Db.System.VesselsConnectionString}
                dialog.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
                dialog.Show()
                CType(dialog.Controls.Find("cbtSynchronize", True).Single(), Windows.Forms.Button).PerformClick()
                Xunit.Assert.StartsWith("Export information sent", dialog.Controls.Find("lblDescriptionExportSending", True).Single().Text)
                Xunit.Assert.True(IO.File.Exists(IO.Path.Combine(folder, dialog.Synchronizer.SyncFileNameCompressed)))
                Xunit.Assert.True(dialog.Synchronizer.ImportFiles(ship.SyncFileNameCompressed))
                Xunit.Assert.Equal(IO.File.ReadAllBytes(ship.SyncExportFilePath & ship.SyncFileNameCompressed),
                                   IO.File.ReadAllBytes(dialog.Synchronizer.SyncImportFilePath & ship.SyncFileNameCompressed))
                Xunit.Assert.False(IO.File.Exists(IO.Path.Combine(folder, ship.SyncFileNameCompressed)))
            End Using
        Finally
            Db.System.DBSystem = side
            Db.Vessel.SynchronizationType = "Mail"
            Db.Vessel.VesselPaths.VesselPathCollection(0).Path = network
            Db.Vessel.UpdateEdit()
            Db.Vessel.VesselStatus.Refresh()
            Db.Vessel.VesselStatus.LastUpdateGenerated = generated
            Db.Vessel.VesselStatus.LastUpdateLoaded = loaded
            Db.Vessel.VesselStatus.UpdateEdit()
            server.Kill()
            server.WaitForExit()
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub UpdateCheckSeesANewerVersionOnTheFtpServer()
        Dim versionFile As String = IO.Path.Combine(Db.Folder, "ftp", "ftproot", "_vversion.txt")
        Dim server As Process = StartFtpServer()
        Dim workingFolder As String = Environment.CurrentDirectory
        Try
            ' The drive C: in the program's working folder, as the start makes it.
            Environment.CurrentDirectory = Db.Folder
            IO.Directory.CreateDirectory("C:")
            Process.Start(New ProcessStartInfo("ln", "-sfn ""../C:\_vversion.txt"" C:/_vversion.txt") With {.UseShellExecute = False}).WaitForExit()
            ' The check that the main form makes at the start and from Help, Check for updates, against the program's version
            ' 10.1, the one that it upgrades the databases to.
            Dim main As frmZALVINIA = TestDatabases.Main
            IO.File.WriteAllLines(versionFile, {"10", "2"})
            Xunit.Assert.True(main.IsInNewVersionAvailable())
            IO.File.WriteAllLines(versionFile, {"10", "1"})
            Xunit.Assert.False(main.IsInNewVersionAvailable())
        Finally
            Environment.CurrentDirectory = workingFolder
            server.Kill()
            server.WaitForExit()
        End Try
    End Sub
End Class
