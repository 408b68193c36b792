Imports Xunit

''' <summary>The program's SQL Server databases (here through the SqlClient stand-in) read and written by its own classes,
''' and the vessel database conversions (2.0 to 2.5 and 2.8 to 2.9 of the options, 5.5 to 5.6, 6.1 to 6.5) on a database of their own.</summary>
<Collection("System")>
Public Class DatabaseTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    <Fact>
    Public Sub VoyageIsSavedLoadedChangedAndDeleted()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim voyage As New clsVoyage(cs) With {.VoyageNo = "12/2024", .DateBegin = #3/1/2024#, .DateEnd = #3/10/2024#,
            .HourBegin = "08:00", .PlaceBegin = "Gdynia", .PlaceEnd = "Rotterdam"}
        Assert.Equal(1, voyage.UpdateNew())
        ' The same number for the same owner is refused, whatever the key.
        Assert.Equal(-1, New clsVoyage(cs) With {.VoyageNo = "12/2024"}.UpdateNew())

        Dim loaded As New clsVoyage(voyage.ItemStamp, cs)
        Assert.Equal({"12/2024", "Owner", "08:00", "Gdynia", "Rotterdam"}, {loaded.VoyageNo, loaded.VoyageOwner, loaded.HourBegin, loaded.PlaceBegin, loaded.PlaceEnd})
        Assert.Equal(#3/10/2024#, loaded.DateEnd)
        Assert.False(loaded.IsDeleted)

        loaded.PlaceEnd = "Hamburg"
        Assert.Equal(1, loaded.UpdateEdit())
        Assert.Equal("Hamburg", New clsVoyage(voyage.ItemStamp, cs).PlaceEnd)

        Assert.Equal(1, loaded.UpdateDelete())
        Assert.True(New clsVoyage(voyage.ItemStamp, cs).IsDeleted)
        Assert.Equal(-3, New clsVoyage(cs).UpdateDelete())
    End Sub

    <Fact>
    Public Sub SynchronizedRowThatTheDatabaseRefusesIsLoggedAsAnError()
        ' A vessel database whose voyages have a column more than the program writes, and no work order items. The
        ' rows of a ship's file are loaded into it as the synchronizer loads them: each entry stored, then its row
        ' written through the class of its table. The database refuses each; its entry says so.
        Db.NewVesselDatabase("REFUSED")
        Db.Run("REFUSED", "ALTER TABLE Voyages ADD COLUMN VoyageCharterer nvarchar(255) DEFAULT ''; DROP TABLE WOItems")
        Dim cs As String = TestDatabases.VesselConnectionString.Replace("VSL001", "REFUSED")
        Dim entries As New List(Of String)
        For Each row As String() In {({"_clsExVoyage", "N", "UpdateNew"}), ({"_clsExWOWorkOrderItem", "N", "UpdateNew"}),
                                     ({"_clsExWOWorkOrderItem", "E", "UpdateEdit"}), ({"_clsExWOWorkOrderItem", "D", "UpdateDelete"})}
            Dim entry As New clsExportLogger(row(0), "", row(1), "Ship", cs, "", "VSL001-00001.vuz")
            entry.UpdateNewEntry(True)
            entries.Add(entry.ItemStamp)
            Dim written As Object = If(row(0) = "_clsExVoyage", CObj(New _clsExVoyage(entry.ItemStamp, cs) With {.VoyageNo = "12/2024"}), New _clsExWOWorkOrderItem(entry.ItemStamp, cs))
            CallByName(written, row(2), CallType.Method, "VSL001-00001.vuz")
        Next
        Assert.Equal({"Err", "Err", "Err", "Err"}, entries.Select(Function(stamp) New clsExportLogger(stamp, cs).Synchronized))
    End Sub

    <Fact>
    Public Sub OfficeNumbersTheAddressesOfAGroupOneAfterAnother()
        ' The office numbers a group's addresses in the group's thousand (technical managers: 3000 to 3999) by the
        ' highest number there, a text that SQL Server compares with the range's ends as a number. The highest one
        ' deleted keeps its number: the next address takes the number after it.
        Dim installation As String = Db.System.DBSystem
        Db.System.DBSystem = "Office"
        Try
            For Each number As String In {"03001", "03002", "03003"}
                ' As the address dialog makes a new address: its group picked, its number set, its fields typed, Update.
                Dim address As New clsMAAddress(Db.Vessel.DatabaseConnectionString, True) With {.IsTechnicalManager = True}
                address.SetAddressNumber()
                Assert.Equal(number, address.VOYAddressNumber)
                address.AddressTitle = "Technical manager " & number
                address.AddressLine = "Gdynia"
                Assert.Equal(1, address.UpdateNew(True, False, ""))
                ' As the addresses manager deletes it.
                If number = "03002" Then Assert.Equal(1, address.UpdateDelete(True, False, ""))
            Next
        Finally
            Db.System.DBSystem = installation
        End Try
    End Sub

    <Fact>
    Public Sub FailingStatementReachesTheCallerAsSqlException()
        ' The start stored the servers configuration under its fixed key; a second insert breaks the key.
        Dim configuration As New clsServersConfiguration With {.VesselsConnectionString = Db.System.VesselsConnectionString}
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() configuration.UpdateNew())
        Assert.Equal("System.Data.SqlClient.SqlException", ex.GetType().FullName)
    End Sub

    <Fact>
    Public Sub SystemStatusAtVersionOnePointThreeReadsItsInstallation()
        ' A system database left at version 1.3, the first that stores the installation.
        Db.Run("STATUS13", "CREATE TABLE Status (STS_ItemStamp nvarchar(50), STS_DBVersion nvarchar(10), STS_DBSystem nvarchar(10), STS_OwnerName nvarchar(250), STS_OwnerLogoByte varbinary); " &
            "INSERT INTO Status VALUES ('DBVessels', '1.3', 'Office', '', NULL)")
        Dim status As New clsStatusSystem(TestDatabases.SystemConnectionString.Replace("IXNOVO", "STATUS13"))
        Assert.Equal("Office", status.DBSystem)
    End Sub

    <Fact>
    Public Sub WebUserIsSavedFoundByLoginAndDeleted()
        ' The web users database on MariaDB, through MySql.Data, at the address the registry gives the running system.
        Dim cs As String = Db.System.VoyagerdataConnectionString
        Dim user As New clsUserMySQL(cs) With {.FirstName = "Anna", .LastName = "Nowak", .Login = "anowak", .Password = "secret", .AccessLevel = 5, .Activated = True}
        Assert.Equal(1, user.UpdateNew())
        Assert.Equal(-1, user.UpdateNew())

        Dim found As New clsUserMySQL("anowak", "secret", cs)
        Assert.Equal({user.ItemStamp, "Anna", "Nowak"}, {found.ItemStamp, found.FirstName, found.LastName})
        Assert.Equal(5, found.AccessLevel)
        Assert.True(found.Activated)
        Assert.Equal("", New clsUserMySQL("anowak", "wrong", cs).Login)

        Assert.Equal(1, found.UpdateDelete())
        Assert.True(New clsUserMySQL(user.ItemStamp, cs).IsDeleted)
    End Sub

    <Fact>
    Public Sub NewUnitWhoseLocalTitleAnActiveUnitHasIsNotAdded()
        ' As the units dialog saves a new unit on an English database: its English title is free, its local title taken.
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim unit As New clsMAUnit(cs, Db.Vessel.VesselsConnectionString) With {.UnitTitle = "kg", .UnitTitleEng = "kilogram"}
        Assert.Equal(1, unit.UpdateNew(False))
        Assert.Equal(-1, New clsMAUnit(cs, Db.Vessel.VesselsConnectionString) With {.UnitTitle = "kg", .UnitTitleEng = "kilo"}.UpdateNew(False))
        ' The unit deleted, then restored: the next synchronization carries it restored, not deleted a second time.
        Assert.Equal(1, unit.UpdateDelete(False))
        Assert.Equal(1, unit.UpdateUnDelete(False))
        Dim synchronizer As New clsSynchronizer(Db.Vessel, Db.Vessel.VesselsConnectionString, Db.System.Notifications, New ArrayList())
        Assert.Equal({"D", "N", "U"}, synchronizer.ExportLoggersCollection.Values.Where(Function(l) l.TableItemStamp = unit.ItemStamp).Select(Function(l) l.Operation).OrderBy(Function(o) o))
        ' The rebuild of the vessel's units from the central ones, no MySQL server set, leaves the units as they are.
        Dim server As String = Db.System.MySQLServer
        Db.System.MySQLServer = ""
        Try
            GetType(clsZALVINIA).GetMethod("funUpdateUnits", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Db.System, {Db.Vessel})
        Finally
            Db.System.MySQLServer = server
        End Try
        Assert.True(New clsMAUnitList(True, cs, Db.Vessel.VesselsConnectionString).IsItemStamp(unit.ItemStamp, Db.Vessel.VesselsConnectionString))
    End Sub

    <Fact>
    Public Sub CentralUnitDeletedThereIsNotFoundByItsTitle()
        ' The central units on MariaDB, read as the running system's rebuild of the vessel's units reads them.
        Dim cs As String = Db.System.VoyagerdataConnectionString
        Assert.Equal(1, New clsMAUnitMySQL(cs) With {.UnitTitle = "gal", .IsDeleted = True}.UpdateNew())
        Dim units As New clsMAUnitMySQLList(cs)
        Assert.False(units.IsUnit("gal"))
        Assert.Equal("", units.GetItemStampByName("gal"))
    End Sub

    <Fact>
    Public Sub VesselReadAgainKeepsItsFtpServerAndItsEditRangeStartsOnTheFirstOfAMonth()
        ' The Training Vessel, whose paths are stored, read and then read again as the start reads it after an upgrade and
        ' the events panel reads it on each click.
        Dim vessel As New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection)
        Dim server As String = vessel.FTPServer
        vessel.LoadByItemStamp(vessel.ItemStamp)
        vessel.LoadByIMONumber(vessel.VesselIMONo)
        Assert.Equal(server, vessel.FTPServer)
        ' Daily reports of last month stay open to editing: from the 1st of February when the last one ends on 31 March.
        Dim edition As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition")
        Dim range As Object = edition.GetValue("ValidityEdit")
        edition.SetValue("ValidityEdit", modCom.funCode("Last month"))
        Try
            vessel.ValidityEditDate = #3/31/2025#
            Assert.Equal(#2/1/2025#, vessel.FindMinEditDate())
            ' A vessel whose database cannot be opened is open from the 1st of last month, as one without daily reports.
            vessel.DatabaseConnectionString = TestDatabases.VesselConnectionString.Replace("VSL001", "MISSING")
            vessel.ValidityEditDate = vessel.FindValidityEditDate()
            Assert.Equal(Today.AddDays(1 - Today.Day).AddMonths(-1), vessel.FindMinEditDate())
        Finally
            If range Is Nothing Then edition.DeleteValue("ValidityEdit") Else edition.SetValue("ValidityEdit", range)
        End Try
    End Sub

    <Fact>
    Public Sub VesselEmptiedForANewOneKeepsNoEnginesOfTheLastOne()
        ' The Training Vessel read, then emptied for a new vessel, as a loader empties it for an empty name: the engines that
        ' the new vessel's options show and save are its own, kept nowhere until it has a database, not the Training Vessel's.
        Dim vessel As New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection)
        vessel.LoadByName("")
        Assert.Equal(-4, vessel.VesselEngineDevices.UpdateEdit())
        ' With no vessels database set, a vessel is not read, and a loader empties it.
        Dim settings As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\ConnectionStrings")
        Dim vessels As Object = settings.GetValue("CS_VESSELSDB")
        settings.SetValue("CS_VESSELSDB", "")
        Try
            vessel = New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection)
            vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
        Finally
            settings.SetValue("CS_VESSELSDB", vessels)
        End Try
        Assert.False(vessel.ValidVessel)
        Assert.Equal(8, vessel.VesselPaths.VesselPathCollection.Count)
    End Sub

    <Fact>
    Public Sub ConversionFrom20To25OfADatabaseThatCannotBeOpenedFails()
        ' The options raise a vessel's database version to 2.5 only when its conversion succeeds.
        Dim convert = GetType(clsZALVINIA).GetMethod("funConvertDatabaseFrom20To25", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.False(CBool(convert.Invoke(Db.System, {"Training Vessel", TestDatabases.VesselConnectionString.Replace("VSL001", "MISSING25")})))
    End Sub

    <Fact>
    Public Sub ConversionFrom55To56AddsTheColumnsOfAVesselDatabase()
        ' A vessel database at 5.5, its addresses without the date of their change, which the 5.6 conversion adds; its
        ' vessel among the running system's vessels.
        Db.Run("ADDR55", "CREATE TABLE MAAddresses (MAA_ItemStamp nvarchar(50), MAA_VOYAddressNumber nvarchar(10), MAA_IsDeleted bit DEFAULT 0)")
        Dim vessel As New clsVessel(New clsVesselPathCollection) With {.VesselName = "Conversion Vessel", .VesselsConnectionString = "",
            .DatabaseConnectionString = TestDatabases.VesselConnectionString.Replace("VSL001", "ADDR55")}
        Db.System.Vessels.Add(vessel.ItemStamp, vessel)
        Try
            Db.System.EnforceConvertDailyReportsFrom55To56("Conversion Vessel")
        Finally
            Db.System.Vessels.Remove(vessel.ItemStamp)
        End Try
        ' Fails on a missing column.
        Db.Run("ADDR55", "SELECT MAA_DateModified FROM MAAddresses")
    End Sub

    <Fact>
    Public Sub ConversionsFrom61To65CountAStepDoneOrThereAlreadyButNotAFailedOne()
        ' A vessel database whose transactions table is missing, so that the 6.3 column cannot be added; and one whose
        ' jobs have the 6.2 column already, as a conversion run once before left them.
        Db.Run("JOBS61", "CREATE TABLE MAJobs (MAJ_ItemStamp nvarchar(50), MAJ_CriticalEquipmentNumber nvarchar(20) NOT NULL DEFAULT '')")
        Dim convert = GetType(clsZALVINIA).GetMethod("funConvertDatabaseFrom62To63", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.False(CBool(convert.Invoke(Db.System, {"Training Vessel", TestDatabases.VesselConnectionString.Replace("VSL001", "JOBS61")})))
        convert = GetType(clsZALVINIA).GetMethod("funConvertDatabaseFrom61To62", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.True(CBool(convert.Invoke(Db.System, {"Training Vessel", TestDatabases.VesselConnectionString.Replace("VSL001", "JOBS61")})))
        ' The same holds after 6.7: the 8.1 column cannot be added to a status table that is missing.
        convert = GetType(clsZALVINIA).GetMethod("funConvertDatabaseFrom80To81", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.False(CBool(convert.Invoke(Db.System, {Db.Vessel.ItemStamp, TestDatabases.VesselConnectionString.Replace("VSL001", "JOBS61"), Db.System.VesselsConnectionString})))
        ' The 6.5 conversion deletes the events of a vessels database; one of these two stays, as a trigger keeps it.
        Db.Run("EVENTS64", "CREATE TABLE Events (ItemStamp nvarchar(255) DEFAULT '', TimeStamp datetime DEFAULT CURRENT_TIMESTAMP, EventName nvarchar(255) DEFAULT '', " &
            "EventDescription nvarchar(255) DEFAULT '', EventItemStamp nvarchar(255) DEFAULT '', VesselName nvarchar(255) DEFAULT '', VesselIMONo nvarchar(255) DEFAULT '', " &
            "UsersInterested nvarchar(255) DEFAULT '', ReadedBy nvarchar(255) DEFAULT ''); INSERT INTO Events (ItemStamp, EventName) VALUES ('E0001', 'New order'), ('E0002', 'New order'); " &
            "CREATE TRIGGER EventKept BEFORE DELETE ON Events WHEN old.ItemStamp = 'E0002' BEGIN SELECT RAISE(IGNORE); END")
        convert = GetType(clsZALVINIA).GetMethod("funConvertDatabaseFrom64To65", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.False(CBool(convert.Invoke(Db.System, {TestDatabases.SystemConnectionString.Replace("IXNOVO", "EVENTS64")})))
    End Sub

    <Fact>
    Public Sub ConversionFrom28To29KeepsTheCarbonFactorOfAFuelOutsideItsList()
        ' The start's fuels MGO, which the conversion knows, and 01LS 080, read after it, which it does not know.
        Db.Run("FUELS28", "CREATE TABLE Fuels (ItemStamp nvarchar(255), FuelName nvarchar(255), MERefers bit DEFAULT 0, AERefers bit DEFAULT 0, " &
            "BoilerRefers bit DEFAULT 0, IncineratorRefers bit DEFAULT 0, OtherRefers bit DEFAULT 0, Fuels_CoalCoeficient real NOT NULL DEFAULT '0'); " &
            "INSERT INTO Fuels (ItemStamp, FuelName, Fuels_CoalCoeficient) VALUES ('F0007', 'MGO', 3.206), ('F0008', '01LS 080', 3.151)")
        Dim cs As String = TestDatabases.VesselConnectionString.Replace("VSL001", "FUELS28")
        Dim convert = GetType(clsZALVINIA).GetMethod("funConvertDatabaseFrom28To29", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        convert.Invoke(Db.System, {"Training Vessel", cs})
        Assert.Equal(3.151F, New clsFuel("F0008", cs).CF)
    End Sub
End Class
