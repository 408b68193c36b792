' Brings the shared Vessels SQL Server database up to date when the object is built, then loads
' the vessels and brings each vessel's own database up to date. After RegistryLoad, and only when
' VesselsConnectionString is set, a chain of schema steps runs, each guarded by the version string
' in StatusSystem. Every successful step sets the version the next step tests, so one run can
' climb several versions. It then reloads Vessels, keeps the help directory in step with the
' registry, records this computer in VoyagerStation, and runs the per-vessel conversions from 8.2
' to 10.1 in fixed order. One SqlConnection is shared by every command, and many failures are
' caught so that construction still finishes.
Imports System.Data.SqlDataReader
Imports System.Data.SqlClient
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Linq
Imports OpenPop
Imports OpenPop.Mime
Imports OpenPop.Pop3
Imports FATHFTP
Imports EvvotraZIP
Imports System.Net.Mail
Imports DevExpress.XtraEditors

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region "Constructor"
    ''' <summary>
    ''' RegistryLoad runs before anything else. The steps below read VesselsConnectionString,
    ''' _DBSystem and _HelpDirectoryLocal, and nothing else in this constructor assigns them.
    ''' </summary>
    Public Sub New(ByVal User As clsUser)
        Call RegistryLoad()
        ' The translation state starts out as not translated with an empty result, whatever the
        ' registry held.
        _IsTranslated = False
        _TranslationResult = ""

        Me.User = User

        ' With an empty connection string, none of the upgrade, loading or registration steps
        ' below run: Vessels stays empty, and StatusSystem and VoyagerStation are not assigned here.
        If VesselsConnectionString <> "" Then
            Dim c As String = VesselsConnectionString
            ' A single connection object serves every command below. Each Try opens it and closes
            ' it again on both the success path and the Catch path, so the next Open always finds
            ' it closed. SqlConnection.Open throws on a connection that is already open.
            Dim sqlc As New SqlConnection(c)
            Dim sqlq As String = ""
            ' On a database that already has IsSynchronized, the ALTER fails. The empty Catch
            ' discards that error, and any other error such as an unreachable server, and
            ' construction carries on.
            sqlq = "ALTER TABLE Vessels ADD IsSynchronized bit NOT NULL DEFAULT 'True'"
            Dim cmd As New SqlCommand(sqlq, sqlc)
            Try
                sqlc.Open()
                cmd.ExecuteNonQuery()
                sqlc.Close()

            Catch ex As Exception
                sqlc.Close()
            End Try
            '----------------------------------------------------- Status system
            sqlq = "ALTER TABLE Vessels ADD IsEconomizer bit NOT NULL DEFAULT 'False', EconomizerDataSource nvarchar(30) NOT NULL DEFAULT 'CSV data file', EconomizerSeparatorSludges real NOT NULL DEFAULT '0', EconomizerFuelConsumptionRound integer NOT NULL DEFAULT '1', EconomizerPowerConsumptionRound integer NOT NULL DEFAULT '1', EconomizerTimeDecimalRound integer NOT NULL DEFAULT '2', EconomizerMEFuelDefault nvarchar(20) NOT NULL DEFAULT '', EconomizerAEFuelDefault nvarchar(20) NOT NULL DEFAULT '', EconomizerBoilerFuelDefault nvarchar(20) NOT NULL DEFAULT '', EconomizerIncineratorFuelDefault nvarchar(20) NOT NULL DEFAULT ''"
            ' The ten Economizer columns are added in one ALTER statement, so SQL Server adds all
            ' of them or none. If any one of them exists already, the whole statement fails and
            ' the Catch discards the error.
            Dim cmd1 As New SqlCommand(sqlq, sqlc)
            Try
                sqlc.Open()
                cmd1.ExecuteNonQuery()
                sqlc.Close()

            Catch ex As Exception
                sqlc.Close()
            End Try
            ' CREATE TABLE only defines the Status columns and their defaults; no row is inserted
            ' by this statement. On a database that already has the table, it fails silently like
            ' the two ALTERs above.
            sqlq = "CREATE TABLE Status (STS_ItemStamp nvarchar(50) NOT NULL Default 'DBVessels', STS_DBVersion nvarchar(10) NOT NULL Default '1.0')"
            Dim cmd2 As New SqlCommand(sqlq, sqlc)
            Try
                sqlc.Open()
                cmd2.ExecuteNonQuery()
                sqlc.Close()

            Catch ex As Exception
                sqlc.Close()
            End Try
            ' StatusSystem is built only after the Status table is sure to exist. Its DBVersion is
            ' tested by each version If below in turn. A step that fails leaves the version
            ' unchanged, so every later step is skipped until the next construction.
            StatusSystem = New clsStatusSystem(_VesselsConnectionString)
            '---------------------------------------------------------------- System updated to 1.1
            If StatusSystem.DBVersion = "1.0" Then
                sqlq = "ALTER TABLE Users ADD IsDeleted bit NOT NULL DEFAULT 'False'"
                Dim cmd3 As New SqlCommand(sqlq, sqlc)
                Dim stat As Integer = 0
                Try
                    sqlc.Open()
                    stat = cmd3.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    ' 2705: the column is there already (Column names in each table must be unique).
                    If funIsSqlError(ex, 2705) Then stat = -1
                    sqlc.Close()
                End Try
                ' For DDL statements ExecuteNonQuery returns -1. After a failed ALTER, the Catch
                ' sets -1 only when IsDeleted already exists, so the step advances once the
                ' column is present. The 1.2, 1.4 and 1.5 steps do the same for their columns.
                If stat = -1 Then
                    ' Of all the version steps, only this one calls UpdateNew, and it does so
                    ' before the version is changed and written with UpdateEdit. The later steps
                    ' call UpdateEdit alone.
                    StatusSystem.UpdateNew()
                    StatusSystem.DBVersion = "1.1"
                    StatusSystem.UpdateEdit()


                    '-------------- Rozbudowa o modu Techniczny

                    Dim l As New clsUserList(_VesselsConnectionString, True, True, False)

                    Dim i As Integer
                    ' Users with both FirstName and LastName empty are removed through
                    ' UpdateDeleteFromDB before the cleanup below.
                    For i = 0 To l.Count - 1 Step 1
                        If l.Item(i).FirstName = "" And l.Item(i).LastName = "" Then
                            l.Item(i).UpdateDeleteFromDB()
                        End If
                    Next

                    ' The list is loaded again with a different third argument. The loops below
                    ' therefore work on a fresh list read after the deletions, not on the list
                    ' that held the removed users.
                    l = New clsUserList(_VesselsConnectionString, True, False, False)
                    For i = 0 To l.Count - 1 Step 1
                        ' Each user in the reloaded list is written back once with UpdateEdit("")
                        ' before any of its fields are changed.
                        l.Item(i).UpdateEdit("")
                    Next


                    For i = 0 To l.Count - 1 Step 1

                        ' Only users without a Department are mapped, and the whole Position
                        ' string is compared with each Case label. For example, "Kapitan" gives
                        ' "Deck" and "Informatyk" gives "Office". A Position that matches no label
                        ' leaves Department empty, yet the user is still saved at the UpdateEdit
                        ' below.
                        If l.Item(i).Department = "" Then

                            Select Case l.Item(i).Position
                                Case "Oficer Ppoż BiHP"
                                    l.Item(i).Department = "Deck"
                                Case "Dyrektor Techniczny"
                                    l.Item(i).Department = "Office"
                                Case "Ochmistrz"
                                    l.Item(i).Department = "Hotel"
                                Case "Starszy Mechanik"
                                    l.Item(i).Department = "Engine"
                                Case "Dyrektor Naczelny"
                                    l.Item(i).Department = "Office"
                                Case "2 Elektryk"
                                    l.Item(i).Department = "Electrician"
                                Case "Linie Europejskie"
                                    l.Item(i).Department = "Office"
                                Case "4 Mechanik"
                                    l.Item(i).Department = "Engine"
                                Case "2 Mechanik"
                                    l.Item(i).Department = "Engine"
                                Case "Bosman"
                                    l.Item(i).Department = "Deck"
                                Case "2 Oficer"
                                    l.Item(i).Department = "Deck"
                                Case "Local administrator"
                                    l.Item(i).Department = "Engine"
                                Case "3 Mechanik"
                                    l.Item(i).Department = "Engine"
                                Case "ISO ISM Pełnomocnik"
                                    l.Item(i).Department = "Office"
                                Case "Starszy Oficer"
                                    l.Item(i).Department = "Deck"
                                Case "Inspektor Techniczny"
                                    l.Item(i).Department = "Technical Department"
                                Case "Monter"
                                    l.Item(i).Department = "Deck"
                                Case "Magazynier Maszynowy"
                                    l.Item(i).Department = "Engine"
                                Case "Linie Afrykańskie"
                                    l.Item(i).Department = "Office"
                                Case "Inspektor Ppoż BiHP"
                                    l.Item(i).Department = "Office"
                                Case "Dział Ubezpieczeń"
                                    l.Item(i).Department = "Office"
                                Case "Informatyk"
                                    l.Item(i).Department = "Office"
                                Case "1 Elektryk"
                                    l.Item(i).Department = "Electrician"
                                Case "Głowny Nawigator"
                                    l.Item(i).Department = "Office"
                                Case "Kapitan"
                                    l.Item(i).Department = "Deck"
                                Case "1 Mechanik"
                                    l.Item(i).Department = "Engine"
                                Case "3 Oficer"
                                    l.Item(i).Department = "Deck"

                            End Select

                            l.Item(i).UpdateEdit("")
                        End If

                        ' A login is built from the Position only when Login is empty and both
                        ' names are present. A user missing either name keeps an empty Login. A
                        ' user handled in the Department branch above may be saved twice in the
                        ' same pass.
                        If l.Item(i).Login = "" And l.Item(i).FirstName <> "" And l.Item(i).LastName <> "" Then

                            l.Item(i).SetLogin(l.Item(i).Position)

                            l.Item(i).UpdateEdit("")
                        End If

                    Next

                End If
            End If

            '----------------------------------------------------- Status MA transfer 1.1 to 1.2
            If StatusSystem.DBVersion = "1.1" Then
                ' Creates the MATransferLocations table keyed by TRL_ItemStamp. Its default status
                ' goes into the sum check further down.
                sqlq = "CREATE TABLE MATransferLocations (TRL_ItemStamp nvarchar(50) NOT NULL Default '', TRL_IsDeleted bit NOT NULL Default 'False', TRL_LocationVesselName nvarchar(50) NOT NULL Default '', TRL_LocationVesselDepartment nvarchar(50) NOT NULL Default '', TRL_Remarks nvarchar(MAX) NOT NULL Default '', TRL_DateModified datetime NOT NULL DEFAULT GETDATE(), PRIMARY KEY(TRL_ItemStamp))"
                Dim cmdCreateTableMATransferLocations As New SqlCommand(sqlq, sqlc)
                ' statMATL has no initializer, so it starts at the Integer default 0. A failure
                ' other than 2714 leaves it at 0, and the version stays at 1.1.
                Dim statMATL As Integer
                Try
                    sqlc.Open()
                    statMATL = cmdCreateTableMATransferLocations.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    ' 2714 is the SQL Server error for an object name that already exists, so a
                    ' table left by an earlier run counts as success.
                    If funIsSqlError(ex, 2714) Then statMATL = -1
                    sqlc.Close()
                End Try

                ' Creates the MATransfers table keyed by TRA_ItemStamp. It is handled the same way
                ' as MATransferLocations, with its status kept in statMATran.
                sqlq = "CREATE TABLE MATransfers (TRA_ItemStamp nvarchar(50) NOT NULL Default '', TRA_IsDeleted bit NOT NULL Default 'False', TRA_Status nvarchar(20) NOT NULL Default '', TRA_TransferItemType nvarchar(20) NOT NULL Default '', TRA_TransferType nvarchar(20) NOT NULL Default '', TRA_LocationVesselNameFrom nvarchar(50) NOT NULL Default '', TRA_LocationVesselDepartmentFrom nvarchar(50) NOT NULL Default '', TRA_LocationVesselNameTo nvarchar(50) NOT NULL Default '', TRA_LocationVesselDepartmentTo nvarchar(50) NOT NULL Default '', TRA_TransferDate date NOT NULL DEFAULT GETDATE(), TRA_IsTransferReturnDate bit NOT NULL Default 'False', TRA_ReturnDate date NOT NULL DEFAULT GETDATE(), TRA_TransferItemItemStamp nvarchar(50) NOT NULL Default '', TRA_TransferItemNumber nvarchar(50) NOT NULL Default '', TRA_TransferItemName nvarchar(255) NOT NULL Default '', TRA_UnitItemStamp nvarchar(50) NOT NULL Default '', TRA_QuantityTransfered integer NOT NULL Default '0', TRA_QuantityReturned integer NOT NULL Default '0', TRA_TransferUserSignature nvarchar(100) NOT NULL Default '', TRA_Remarks nvarchar(MAX) NOT NULL Default '', TRA_DateModified datetime NOT NULL DEFAULT GETDATE(), PRIMARY KEY(TRA_ItemStamp))"
                Dim cmdCreateTableMATransfers As New SqlCommand(sqlq, sqlc)
                Dim statMATran As Integer
                Try
                    sqlc.Open()
                    statMATran = cmdCreateTableMATransfers.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    If funIsSqlError(ex, 2714) Then statMATran = -1
                    sqlc.Close()
                End Try

                ' Each status is -1 after a successful CREATE TABLE and after one that failed
                ' because the table is there already (2714). So a sum of -2 covers both tables
                ' created, both already present, or any mix of the two.
                If statMATL + statMATran = -2 Then
                    ' Only the version changes here, and it is saved through UpdateEdit. No data
                    ' is moved into the two new tables.
                    StatusSystem.DBVersion = "1.2"
                    StatusSystem.UpdateEdit()

                End If

            End If

            If StatusSystem.DBVersion = "1.2" Then
                ' Adds the STS_DBSystem column to Status, with 'Ship' as the default for existing
                ' rows.
                sqlq = "ALTER TABLE Status ADD STS_DBSystem nvarchar(10) NOT NULL Default 'Ship'"
                Dim cmd4 As New SqlCommand(sqlq, sqlc)
                Dim stat As Integer = 0
                Try
                    sqlc.Open()
                    stat = cmd4.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    If funIsSqlError(ex, 2705) Then stat = -1
                    sqlc.Close()
                End Try
                If stat = -1 Then
                    StatusSystem.DBVersion = "1.3"
                    ' Once the column exists, the value in _DBSystem is written both to the status
                    ' row and to HKCU\Software\ZALVINIA\System as SystemVersion. CreateSubKey
                    ' opens the key, or creates it when it is missing. This block has no Try, so a
                    ' registry exception leaves the constructor.
                    StatusSystem.DBSystem = _DBSystem
                    Dim regKey2 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\System")
                    Call regKey2.SetValue("SystemVersion", StatusSystem.DBSystem)
                    StatusSystem.UpdateEdit()
                End If
            End If
            '------------------------------------------------ Security - servers configuration
            If StatusSystem.DBVersion = "1.3" Then
                ' statScn and statScn_A both start at 0. statScn gets the CREATE result, and
                ' statScn_A adds up the row counts returned by the saves of the configuration.
                Dim scn As New clsServersConfiguration
                Dim statScn As Integer
                Dim statScn_A As Integer
                sqlq = "CREATE TABLE ServersConfiguration (SCN_ItemStamp nvarchar(50) NOT NULL Default '', SCN_IsValidConfiguration bit NOT NULL Default 'False', SCN_MsSQLSeverName nvarchar(70) NOT NULL Default '', SCN_MsSQLSeverLogin nvarchar(30) NOT NULL Default '', SCN_MsSQLSeverPassword nvarchar(255) NOT NULL Default '', SCN_MsSQLVesselsDatabaseName nvarchar(250) NOT NULL Default '', SCN_FTPSeverName nvarchar(70) NOT NULL Default '', SCN_FTPSeverLogin nvarchar(30) NOT NULL Default '', SCN_FTPSeverPassword nvarchar(255) NOT NULL Default '', SCN_FTPUsersRoot nvarchar(250) NOT NULL Default '', SCN_FTPUpgradeRoot nvarchar(250) NOT NULL Default '', SCN_MySQLSeverName nvarchar(70) NOT NULL Default '', SCN_MySQLSeverLogin nvarchar(30) NOT NULL Default '', SCN_MySQLSeverPassword nvarchar(255) NOT NULL Default '', SCN_MySQLTimeout integer NOT NULL Default '30', SCN_MySQLPortNumber integer NOT NULL Default '3306', SCN_MySQLDatabaseName nvarchar(250) NOT NULL Default '', PRIMARY KEY(SCN_ItemStamp))"
                Dim cmd5 As New SqlCommand(sqlq, sqlc)
                Try
                    sqlc.Open()
                    ' Adding to 0 leaves statScn equal to the ExecuteNonQuery result, which is -1
                    ' for a CREATE TABLE. No error number is accepted in this step. If
                    ' ServersConfiguration already exists, the CREATE throws, the Catch shows the
                    ' message, statScn stays 0, and the version remains 1.3.
                    statScn += cmd5.ExecuteNonQuery()
                    sqlc.Close()
                    If statScn = -1 Then
                        scn.VesselsConnectionString = _VesselsConnectionString
                        ' The connection string is handed to scn before UpdateNew. UpdateNew's
                        ' return value must be exactly 1 for the registry values to be loaded
                        ' next.
                        statScn_A += scn.UpdateNew()
                    Else
                        ' Reached only when the CREATE returned something other than -1 without
                        ' throwing.
                        XtraMessageBox.Show("ServersConfiguration table - not created", "Common database conversion 1.3 to 1.4", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    If statScn = -1 And statScn_A = 1 Then
                        ' The server settings are read from the registry into scn. They are saved
                        ' with UpdateEdit only when scn judges them valid, which adds its return
                        ' value to statScn_A.
                        scn.LoadDataServersFromRegistry()

                        If scn.IsValidConfiguration = True Then
                            statScn_A += scn.UpdateEdit
                        Else
                            XtraMessageBox.Show("Servers configuration not saved to database", "Common database conversion 1.3 to 1.4", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                    End If

                Catch ex As Exception
                    sqlc.Close()
                    XtraMessageBox.Show(ex.Message, "Common database conversion 1.3 to 1.4", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' The version moves on once the table is created and the row is inserted, even if
                ' the settings were not valid. For example, an insert returning 1 and an edit
                ' returning 1 give 2, and so do an insert of 1 with no edit. An insert returning 0
                ' gives 0, and the "not upgraded" message is shown.
                If statScn = -1 And statScn_A >= 1 Then
                    StatusSystem.DBVersion = "1.4"
                    StatusSystem.UpdateEdit()
                Else
                    XtraMessageBox.Show("Common database conversion 1.3 to 1.4 - not upgraded", "Common database conversion 1.3 to 1.4", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If


            '------------------------------------------------ Velocita Nominal
            If StatusSystem.DBVersion = "1.4" Then
                ' VesselMaxSpeed gets 16 as its default for every existing vessel row.
                sqlq = "ALTER TABLE Vessels ADD VesselMaxSpeed integer NOT NULL Default '16'"
                Dim cmd4 As New SqlCommand(sqlq, sqlc)
                Dim stat4 As Integer = 0
                Try
                    sqlc.Open()
                    stat4 = cmd4.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    If funIsSqlError(ex, 2705) Then stat4 = -1
                    sqlc.Close()
                End Try


                ' STS_OwnerName gets an empty default. STS_OwnerLogoByte has no NOT NULL, so
                ' existing rows hold NULL there.
                sqlq = "ALTER TABLE Status ADD STS_OwnerName nvarchar(250) NOT NULL DEFAULT '', STS_OwnerLogoByte VARBINARY(MAX)"
                Dim cmd5 As New SqlCommand(sqlq, sqlc)
                Dim stat5 As Integer = 0
                Try
                    sqlc.Open()
                    stat5 = cmd5.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    If funIsSqlError(ex, 2705) Then stat5 = -1
                    sqlc.Close()
                End Try
                ' Both ALTERs must have succeeded, or found their column already present, before
                ' the version becomes 1.5.
                If stat4 = -1 And stat5 = -1 Then
                    StatusSystem.DBVersion = "1.5"
                    StatusSystem.DBSystem = _DBSystem
                    StatusSystem.UpdateEdit()
                End If
                '----------------- Ice Class 1A

                sqlq = "SELECT * FROM Vessels "
                ' The Ice Class block runs every time the version was 1.4 when tested above,
                ' whether or not the version has just moved to 1.5. While the database stays at
                ' 1.4, vessels are reset on each construction.
                Dim cmdRead As New SqlCommand(sqlq, sqlc)
                Try
                    sqlc.Open()
                    Dim dataReader As SqlDataReader
                    dataReader = cmdRead.ExecuteReader()
                    Do While dataReader.Read()
                        ' Each vessel is keyed by its ItemStamp text and built with a new, empty
                        ' path collection.
                        Vessels.Add(dataReader("ItemStamp").ToString, New clsVessel(dataReader("ItemStamp").ToString, New clsVesselPathCollection))
                    Loop
                    dataReader.Close()
                    sqlc.Close()

                    Dim i As Integer
                    For i = 0 To Vessels.Count - 1 Step 1
                        ' Every vessel that is not a timetable vessel gets ice class "1A" and is
                        ' saved. Timetable vessels keep their current value.
                        If Vessels.ElementAt(i).Value.VesselStatus.IsTimetableVessel = False Then
                            Vessels.ElementAt(i).Value.IceClass = "1A"
                            Vessels.ElementAt(i).Value.UpdateEdit(False, "")
                        End If
                    Next i

                Catch Ex As Exception
                    sqlc.Close()
                    XtraMessageBox.Show(Ex.Message.ToString, "Common database conversion 1.4 to 1.5", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
            '-------------------------------------------------------------------------- Status 1.6
            If StatusSystem.DBVersion = "1.5" Then

                ' VesselBlockCoefficient is a real column with a default of 0.8 for existing
                ' vessels.
                sqlq = "ALTER TABLE Vessels ADD VesselBlockCoefficient real NOT NULL Default '0.8'"
                Dim cmdA As New SqlCommand(sqlq, sqlc)
                Dim statA As Integer = 0


                Try
                    sqlc.Open()
                    statA = cmdA.ExecuteNonQuery()
                    sqlc.Close()
                Catch ex As Exception
                    If funIsSqlError(ex, 2705) Then statA = -1
                    sqlc.Close()
                End Try

                If statA = -1 Then
                    ' The 1.5 to 1.6 step also writes _DBSystem back into the status row, as the
                    ' 1.2 and 1.4 steps do.
                    StatusSystem.DBVersion = "1.6"
                    StatusSystem.DBSystem = _DBSystem
                    StatusSystem.UpdateEdit()
                End If
            End If

            ' Clears any vessels the 1.4 step added, so the load below starts empty and adds each
            ' ItemStamp only once.
            Vessels.Clear()


            sqlq = "SELECT * FROM Vessels "
            Dim cmdLoadVessels As New SqlCommand(sqlq, sqlc)

            Try

                sqlc.Open()
                Dim dataReader As SqlDataReader
                dataReader = cmdLoadVessels.ExecuteReader()
                Do While dataReader.Read()
                    Vessels.Add(dataReader("ItemStamp").ToString, New clsVessel(dataReader("ItemStamp").ToString, New clsVesselPathCollection))
                    ' Entry 1 of the vessel's path collection is compared with the local help
                    ' directory. When they differ, the field and the HelpDirectory value under
                    ' HKCU\Software\ZALVINIA\Directories are both updated. With two vessels whose
                    ' paths are "X" and "Y", both writes happen and "Y" is what remains.
                    If Vessels.Item(dataReader("ItemStamp").ToString).VesselPaths.VesselPathCollection(1).Path <> _HelpDirectoryLocal Then
                        _HelpDirectoryLocal = Vessels.Item(dataReader("ItemStamp").ToString).VesselPaths.VesselPathCollection(1).Path
                        Dim regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
                        Call regKey.SetValue("HelpDirectory", _HelpDirectoryLocal)
                        regKey.Close()
                    End If
                Loop
                dataReader.Close()
                sqlc.Close()

            Catch Ex As Exception
                ' If the load fails partway, Vessels keeps the vessels read so far. The error is
                ' shown, and construction goes on with that partial set.
                sqlc.Close()

                XtraMessageBox.Show(Ex.Message.ToString, "clsZALVINIA_New Load Vessels", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            ' Called only after the vessel load has finished or failed.
            ReloadNotifications()

            '--------------------- Voyager Station
            Me.VoyagerStation = New clsVoyagerStation(My.Computer.Name, _VesselsConnectionString)
            ' A VersionNumber of 0 is taken to mean that this computer has no station record yet.
            ' A new record is filled and inserted. VersionNumber is Major * 100 + Minor, so
            ' version 3.7 is stored as 307.
            If Me.VoyagerStation.VersionNumber = 0 Then
                Me.VoyagerStation.StationNumber = My.Computer.Name
                Me.VoyagerStation.VersionMajor = My.Application.Info.Version.Major
                Me.VoyagerStation.VersionMinor = My.Application.Info.Version.Minor
                Me.VoyagerStation.VersionNumber = Me.VoyagerStation.VersionMajor * 100 + Me.VoyagerStation.VersionMinor
                Me.VoyagerStation.UpdateNew(False, "")
            ElseIf My.Application.Info.Version.Major * 100 + My.Application.Info.Version.Minor > Me.VoyagerStation.VersionMajor * 100 + Me.VoyagerStation.VersionMinor Then
                Me.VoyagerStation.TimeStamp = Date.Today
                Me.VoyagerStation.VersionMajor = My.Application.Info.Version.Major
                Me.VoyagerStation.VersionMinor = My.Application.Info.Version.Minor
                Me.VoyagerStation.VersionNumber = Me.VoyagerStation.VersionMajor * 100 + Me.VoyagerStation.VersionMinor
                Me.VoyagerStation.UpdateEdit(False, "")
                Dim f As New SplashUpgrade
                Call f.ShowDialog()
            Else
                Me.VoyagerStation.TimeStamp = Date.Today
                Me.VoyagerStation.UpdateEdit(False, "")
            End If


            '----- Database version
            Dim j As Integer
            ' Five loops follow, one for each step from 8.2 to 10.1, and they run in version
            ' order. Each loop reads the vessel status as the previous loop left it, so a vessel
            ' at 8.2 can pass every step in one run. Vessels with an empty
            ' DatabaseConnectionString are skipped.
            For j = 0 To Vessels.Count - 1 Step 1
                If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                    If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                        If Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "8.2" Then
                            ' The notice is modal, so the conversion starts only after the user
                            ' closes it.
                            XtraMessageBox.Show("Database will be upgraded to 9.0. It may take several minutes. Please wait.", Vessels.ElementAt(j).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Information)


                            '--- WaitForm
                            Dim _splashScreenManager1 As New DevExpress.XtraSplashScreen.SplashScreenManager
                            ' The WaitF wait form is shown for the length of the conversion and is
                            ' closed right after the call returns.
                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(WaitF))

                            ' The conversion receives the vessel's ItemStamp, its own database
                            ' connection string and the Vessels connection string. It reports
                            ' success as a Boolean.
                            Dim isConvertedDatabases As Boolean = funConvertDatabaseFrom82To90(Vessels.ElementAt(j).Value.ItemStamp, Vessels.ElementAt(j).Value.DatabaseConnectionString, Vessels.ElementAt(j).Value.VesselsConnectionString)

                            '--- WaitForm
                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

                            ' Both outcomes are reported with the Information icon, and the vessel
                            ' name is in the caption.
                            If isConvertedDatabases Then XtraMessageBox.Show("Database convertion from 8.2 to 9.0 - completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information) Else XtraMessageBox.Show("Database convertion from 8.2 to 9.0 - NOT completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            ' Only a successful conversion raises the stored version. The vessel
                            ' is then reloaded by its ItemStamp so the next loop sees the new
                            ' status. After a failure the vessel stays at 8.2, every later loop
                            ' skips it, and the conversion is offered again on the next
                            ' construction.
                            If isConvertedDatabases Then
                                Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "9.0"
                                Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                                Vessels.ElementAt(j).Value.LoadByItemStamp(Vessels.ElementAt(j).Value.ItemStamp)
                            End If
                        End If
                    End If
                End If
            Next
            '------------------------------------------------------------------------------------------------------
            For j = 0 To Vessels.Count - 1 Step 1
                ' Same pattern for 9.0 to 9.1. It picks up vessels raised to 9.0 by the loop above
                ' in the same run.
                If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                    If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                        If Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "9.0" Then
                            XtraMessageBox.Show("Database will be upgraded to 9.1. It may take several minutes. Please wait.", Vessels.ElementAt(j).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Information)


                            '--- WaitForm
                            Dim _splashScreenManager1 As New DevExpress.XtraSplashScreen.SplashScreenManager
                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(WaitF))

                            ' The 9.0 to 9.1 conversion takes the same three arguments as the 8.2
                            ' to 9.0 conversion.
                            Dim isConvertedDatabases As Boolean = funConvertDatabaseFrom90To91(Vessels.ElementAt(j).Value.ItemStamp, Vessels.ElementAt(j).Value.DatabaseConnectionString, Vessels.ElementAt(j).Value.VesselsConnectionString)

                            '--- WaitForm
                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

                            If isConvertedDatabases Then XtraMessageBox.Show("Database convertion from 9.0 to 9.1 - completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information) Else XtraMessageBox.Show("Database convertion from 9.0 to 9.1 - NOT completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            If isConvertedDatabases Then
                                ' The version is raised to 9.1 and the vessel is reloaded only on
                                ' success, so a failed vessel is left out of the 9.2 and 10.x
                                ' loops.
                                Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "9.1"
                                Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                                Vessels.ElementAt(j).Value.LoadByItemStamp(Vessels.ElementAt(j).Value.ItemStamp)
                            End If

                        End If
                    End If
                End If
            Next
            '------------------------------------------------------------------------------------------------------ 
            For j = 0 To Vessels.Count - 1 Step 1
                ' Same pattern for 9.1 to 9.2, reached by vessels that finished the 9.1 step above
                ' or started at 9.1.
                If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                    If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                        If Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "9.1" Then
                            XtraMessageBox.Show("Database will be upgraded to 9.2. It may take several minutes. Please wait.", Vessels.ElementAt(j).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Information)


                            '--- WaitForm
                            Dim _splashScreenManager1 As New DevExpress.XtraSplashScreen.SplashScreenManager
                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(WaitF))

                            ' A failed 9.1 to 9.2 conversion leaves the vessel at 9.1, and the
                            ' message above reports it.
                            Dim isConvertedDatabases As Boolean = funConvertDatabaseFrom91To92(Vessels.ElementAt(j).Value.ItemStamp, Vessels.ElementAt(j).Value.DatabaseConnectionString, Vessels.ElementAt(j).Value.VesselsConnectionString)

                            '--- WaitForm
                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

                            If isConvertedDatabases Then XtraMessageBox.Show("Database convertion from 9.1 to 9.2 - completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information) Else XtraMessageBox.Show("Database convertion from 9.1 to 9.2 - NOT completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            If isConvertedDatabases Then
                                Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "9.2"
                                Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                                Vessels.ElementAt(j).Value.LoadByItemStamp(Vessels.ElementAt(j).Value.ItemStamp)
                            End If

                        End If
                    End If
                End If
            Next j

            For j = 0 To Vessels.Count - 1 Step 1
                ' Same pattern for 9.2 to 10.0. Here the version label changes from a 9.x number
                ' to "10.0", compared as exact text.
                If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                    If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                        If Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "9.2" Then
                            XtraMessageBox.Show("Database will be upgraded to 10.0. It may take several minutes. Please wait.", Vessels.ElementAt(j).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Information)


                            '--- WaitForm
                            Dim _splashScreenManager1 As New DevExpress.XtraSplashScreen.SplashScreenManager
                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(WaitF))

                            Dim isConvertedDatabases As Boolean = funConvertDatabaseFrom92To100(Vessels.ElementAt(j).Value.ItemStamp, Vessels.ElementAt(j).Value.DatabaseConnectionString, Vessels.ElementAt(j).Value.VesselsConnectionString)

                            '--- WaitForm
                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

                            If isConvertedDatabases Then XtraMessageBox.Show("Database convertion from 9.2 to 10.0 - completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information) Else XtraMessageBox.Show("Database convertion from 9.2 to 10.0 - NOT completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            If isConvertedDatabases Then
                                ' "10.0" is the exact text the last loop tests, so it must be
                                ' written exactly like this for that loop to pick the vessel up.
                                Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "10.0"
                                Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                                Vessels.ElementAt(j).Value.LoadByItemStamp(Vessels.ElementAt(j).Value.ItemStamp)

                            End If
                        End If
                    End If
                End If
            Next j

            For j = 0 To Vessels.Count - 1 Step 1
                ' The last step, 10.0 to 10.1. A vessel at any version not named in these loops is
                ' left unchanged.
                If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                    If Vessels.ElementAt(j).Value.DatabaseConnectionString <> "" Then
                        If Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "10.0" Then
                            XtraMessageBox.Show("Database will be upgraded to 10.1. It may take several minutes. Please wait.", Vessels.ElementAt(j).Value.VesselName, MessageBoxButtons.OK, MessageBoxIcon.Information)


                            '--- WaitForm
                            Dim _splashScreenManager1 As New DevExpress.XtraSplashScreen.SplashScreenManager
                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(WaitF))

                            Dim isConvertedDatabases As Boolean = funConvertDatabaseFrom100To101(Vessels.ElementAt(j).Value.ItemStamp, Vessels.ElementAt(j).Value.DatabaseConnectionString, Vessels.ElementAt(j).Value.VesselsConnectionString)

                            '--- WaitForm
                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

                            If isConvertedDatabases Then XtraMessageBox.Show("Database convertion from 10.0 to 10.1 - completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information) Else XtraMessageBox.Show("Database convertion from 10.0 to 10.1 - NOT completed succesfully.", Vessels.ElementAt(j).Value.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            If isConvertedDatabases Then
                                ' After a successful step, the vessel's stored version is "10.1",
                                ' which no loop here tests, so later constructions leave it alone.
                                Vessels.ElementAt(j).Value.VesselStatus.DBVersion = "10.1"
                                Vessels.ElementAt(j).Value.VesselStatus.UpdateEdit()
                                Vessels.ElementAt(j).Value.LoadByItemStamp(Vessels.ElementAt(j).Value.ItemStamp)

                            End If

                        End If
                    End If
                End If
            Next j



        End If
    End Sub
#End Region


End Class
