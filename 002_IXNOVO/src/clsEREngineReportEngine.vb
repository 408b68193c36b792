' Models one engine for the engine report: a header row of counts and settings in the EREngines
' table plus a set of report items, one per component position, held in SortedLists keyed from 1.
' The name-based constructor reads the header row and then every ERItems row for that engine,
' sorting each item into a list by two letters of its item code. For a new engine the caller sets
' the counts, calls GenerateStructure to build the items, then calls UpdateNew to insert the
' header and ask every item to save itself. VerifyStructure resizes the lists after the counts
' change. Database errors are reported in a DevExpress message box rather than thrown.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

''' <summary>
''' The counts and lists are public and shared with callers. Only GenerateStructure and
''' VerifyStructure bring a list's size in line with its count.
''' </summary>
Public Class clsEREngineReportEngine
    Implements IDisposable

    ''' <summary>
    ''' GUID string that identifies the header row. UpdateNew inserts only when no EREngines row
    ''' carries this stamp. Loaded engines take it from ERE_ItemStamp, and new ones get a fresh
    ''' GUID.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' When set, an FB item is expected: GenerateStructure and VerifyStructure create it, and
    ''' UpdateNew saves it and adds it to the expected total.
    ''' </summary>
    Public Property IsFlyWheelBearing As Boolean
    ''' <summary>
    ''' EngineName filters both loading queries, and every item GenerateStructure or VerifyStructure
    ''' creates is given it.
    ''' </summary>
    Public Property EngineName As String
    Public Property EngineType As String
    Public Property ComponentNumber As String
    ''' <summary>
    ''' Passed unchanged to every report item this class creates or loads.
    ''' </summary>
    Public Property EngineCylinderCountType As String
    ''' <summary>
    ''' NumberBlocks is stored and loaded, but no list here is sized by it.
    ''' </summary>
    Public Property NumberBlocks As Integer
    Public Property NumberCylinderCovers As Integer
    Public Property NumberCylinderLiners As Integer
    Public Property NumberInjectionValves As Integer
    ''' <summary>
    ''' NumberInjectionValvesPerCyl is stored and loaded only. The InjectionValves list is sized by
    ''' NumberInjectionValves alone.
    ''' </summary>
    Public Property NumberInjectionValvesPerCyl As Integer
    Public Property NumberPistonCranks As Integer
    Public Property NumberCrossHeadBearings As Integer
    Public Property NumberCrankPinBearings As Integer
    Public Property NumberMainBearings As Integer
    Public Property NumberFuelPumps As Integer
    ''' <summary>
    ''' NumberTurbochargers and NumberAirCoolers count units. Each unit has two list entries, so
    ''' their lists hold twice these values.
    ''' </summary>
    Public Property NumberTurbochargers As Integer
    Public Property NumberAirCoolers As Integer
    Public Property NumberExhaustValves As Integer

    ''' <summary>
    ''' Filled from the vessel status. The item constructors are handed
    ''' Vessel.VesselStatus.DBLanguage directly rather than this property.
    ''' </summary>
    Public Property Language As String
    ''' <summary>
    ''' An empty ConnectionString makes the loading constructor fall back to defaults and makes
    ''' UpdateNew return -4.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Only passed through to the report items; this class runs no query with it.
    ''' </summary>
    Public Property VesselsConnectionString As String

    ''' <summary>
    ''' Stays Nothing until an FB or TB item is loaded or GenerateStructure creates it. VerifyStructure
    ''' also creates the FB item when IsFlyWheelBearing is set and none was loaded.
    ''' </summary>
    Public FlyWheelBearing As clsEREngineReportItem
    ''' <summary>
    ''' Created by GenerateStructure or by loading a TB row. UpdateNew calls it without a Nothing
    ''' check, so it must exist before saving.
    ''' </summary>
    Public ThrustBearing As clsEREngineReportItem
    ''' <summary>
    ''' Every list is keyed 1..n with no gaps: loading uses Count + 1 and GenerateStructure uses the
    ''' position. VerifyStructure's trimming relies on this to remove only the last keys. SortedList
    ''' keeps entries in key order, which is the order UpdateNew saves them in.
    ''' </summary>
    Public CylinderCovers As New SortedList(Of Integer, clsEREngineReportItem)
    Public CylinderLiners As New SortedList(Of Integer, clsEREngineReportItem)
    Public InjectionValves As New SortedList(Of Integer, clsEREngineReportItem)
    Public PistonCranks As New SortedList(Of Integer, clsEREngineReportItem)
    Public CrossHeadBearings As New SortedList(Of Integer, clsEREngineReportItem)
    Public CrankPinBearings As New SortedList(Of Integer, clsEREngineReportItem)
    Public MainBearings As New SortedList(Of Integer, clsEREngineReportItem)
    Public FuelPumps As New SortedList(Of Integer, clsEREngineReportItem)
    Public ExhaustValves As New SortedList(Of Integer, clsEREngineReportItem)
    ''' <summary>
    ''' Turbochargers and AirCoolers hold two entries per unit, at key (unit - 1) * 2 + sub, where
    ''' sub is 1 or 2. For unit 3 that gives keys 5 and 6.
    ''' </summary>
    Public Turbochargers As New SortedList(Of Integer, clsEREngineReportItem)
    Public AirCoolers As New SortedList(Of Integer, clsEREngineReportItem)
    ''' <summary>
    ''' GenerateStructure always builds one unit of two entries here, and VerifyStructure leaves
    ''' this list alone.
    ''' </summary>
    Public SpeedGovernors As New SortedList(Of Integer, clsEREngineReportItem)

    ' new empty engine
    Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String,
                     ByVal Vessel As clsVessel)

        ' new set
        ItemStamp = Guid.NewGuid().ToString
        ' The connection strings are kept for every later load, insert and item creation. The
        ' lists start empty, so GenerateStructure must run before UpdateNew can save a complete
        ' engine. Vessel and its VesselStatus must not be Nothing, because the language is read
        ' from them.
        ConnectionString = DatabaseConnectionString
        Me.VesselsConnectionString = VesselsConnectionString

        ' default language from VesselStatus
        Language = Vessel.VesselStatus.DBLanguage

        ' assign starting values
        Me.IsFlyWheelBearing = False
        ' The same defaults are repeated in the loading constructor's three fallback branches, so
        ' keep them in step when changing one.
        Me.EngineName = ""
        Me.EngineType = "Unspecifed"
        Me.ComponentNumber = ""
        Me.EngineCylinderCountType = "Unspecifed"
        ' All counts start at zero, so GenerateStructure on an untouched engine creates only the
        ' thrust bearing and the two speed governor entries.
        Me.NumberBlocks = 0
        Me.NumberCylinderCovers = 0
        Me.NumberCylinderLiners = 0
        Me.NumberInjectionValves = 0
        Me.NumberInjectionValvesPerCyl = 0
        Me.NumberPistonCranks = 0
        Me.NumberCrossHeadBearings = 0
        Me.NumberCrankPinBearings = 0
        Me.NumberMainBearings = 0
        Me.NumberFuelPumps = 0
        Me.NumberTurbochargers = 0
        Me.NumberAirCoolers = 0
        Me.NumberExhaustValves = 0

    End Sub

    ' helper constructor
    ' load engine data from database
    Public Sub New(ByVal EngineName As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String,
                     ByVal Vessel As clsVessel)

        ' An empty name skips the database and gives the same defaults as the empty-engine
        ' constructor.
        If EngineName = "" Then
            ItemStamp = Guid.NewGuid().ToString
            ConnectionString = DatabaseConnectionString
            Me.VesselsConnectionString = VesselsConnectionString
            ' default language from VesselStatus
            Language = Vessel.VesselStatus.DBLanguage

            ' assign starting values
            Me.IsFlyWheelBearing = False
            Me.EngineName = ""
            Me.EngineType = "Unspecifed"
            Me.ComponentNumber = ""
            Me.EngineCylinderCountType = "Unspecifed"
            Me.NumberBlocks = 0
            Me.NumberCylinderCovers = 0
            Me.NumberCylinderLiners = 0
            Me.NumberInjectionValves = 0
            Me.NumberInjectionValvesPerCyl = 0
            Me.NumberPistonCranks = 0
            Me.NumberCrossHeadBearings = 0
            Me.NumberCrankPinBearings = 0
            Me.NumberMainBearings = 0
            Me.NumberFuelPumps = 0
            Me.NumberTurbochargers = 0
            Me.NumberAirCoolers = 0
            Me.NumberExhaustValves = 0

        Else

            ' EngineName is set first because both queries below filter by it.
            Me.EngineName = EngineName
            Me.ConnectionString = DatabaseConnectionString
            Me.VesselsConnectionString = VesselsConnectionString
            ' default language from VesselStatus
            Me.Language = Vessel.VesselStatus.DBLanguage

            ' Without a connection string no query runs, and the engine falls back to the defaults
            ' below, including an empty EngineName.
            If Me.ConnectionString <> "" Then
                ' The Using block disposes the connection on every exit, including the early
                ' Return in the item query's error handler.
                Using sqlConn As New SqlConnection(Me.ConnectionString)

                    ' gather engines from LIST OF ENGINES
                    Dim StrSQL As String = "SELECT * FROM EREngines WHERE ERE_EngineName=@ERE_EngineName"
                    Dim sqlComm As New SqlCommand(StrSQL, sqlConn)
                    ' The name is passed as a parameter, so the query text never contains it.
                    sqlComm.Parameters.AddWithValue("@ERE_EngineName", Me.EngineName)

                    Dim sqlRead As SqlDataReader
                    ' If opening or reading fails, the message is shown and execution still
                    ' continues to the item query below.
                    Try
                        sqlConn.Open()
                        sqlRead = sqlComm.ExecuteReader()
                        ' If several engines share the name, only the first row returned is read.
                        If sqlRead.Read() Then
                            Me.ItemStamp = sqlRead("ERE_ItemStamp").ToString
                            ' These values are converted from Object implicitly. A DBNull value
                            ' throws InvalidCastException, which the Catch below reports, and the
                            ' properties after it stay unassigned.
                            Me.IsFlyWheelBearing = sqlRead("ERE_IsFlyWheelBearing")
                            Me.EngineType = sqlRead("ERE_EngineType").ToString
                            Me.ComponentNumber = sqlRead("ERE_ComponentNumber").ToString
                            Me.EngineCylinderCountType = sqlRead("ERE_EngineCylinderCountType").ToString
                            ' The counts read here are numbers only. No items are created until
                            ' the ERItems rows below are read.
                            Me.NumberBlocks = sqlRead("ERE_NumberBlocks")
                            Me.NumberCylinderCovers = sqlRead("ERE_NumberCylinderCovers")
                            Me.NumberCylinderLiners = sqlRead("ERE_NumberCylinderLiners")
                            Me.NumberInjectionValves = sqlRead("ERE_NumberInjectionValves")
                            Me.NumberInjectionValvesPerCyl = sqlRead("ERE_NumberInjectionValvesPerCyl")
                            Me.NumberPistonCranks = sqlRead("ERE_NumberPistonCranks")
                            Me.NumberCrossHeadBearings = sqlRead("ERE_NumberCrossHeadBearings")
                            Me.NumberCrankPinBearings = sqlRead("ERE_NumberCrankPinBearings")
                            Me.NumberMainBearings = sqlRead("ERE_NumberMainBearings")
                            Me.NumberFuelPumps = sqlRead("ERE_NumberFuelPumps")
                            Me.NumberTurbochargers = sqlRead("ERE_NumberTurbochargers")
                            Me.NumberAirCoolers = sqlRead("ERE_NumberAirCoolers")
                            Me.NumberExhaustValves = sqlRead("ERE_NumberExhaustValves")
                        Else
                            ' engine name was not matched in database
                            ' new set 
                            Me.ItemStamp = Guid.NewGuid().ToString
                            Me.ConnectionString = DatabaseConnectionString
                            Me.VesselsConnectionString = VesselsConnectionString
                            ' default language from VesselStatus
                            Me.Language = Vessel.VesselStatus.DBLanguage

                            ' assign starting values
                            Me.IsFlyWheelBearing = False
                            Me.EngineName = ""
                            Me.EngineType = "Unspecifed"
                            Me.ComponentNumber = ""
                            Me.EngineCylinderCountType = "Unspecifed"
                            Me.NumberBlocks = 0
                            Me.NumberCylinderCovers = 0
                            Me.NumberCylinderLiners = 0
                            Me.NumberInjectionValves = 0
                            Me.NumberInjectionValvesPerCyl = 0
                            Me.NumberPistonCranks = 0
                            Me.NumberCrossHeadBearings = 0
                            Me.NumberCrankPinBearings = 0
                            Me.NumberMainBearings = 0
                            Me.NumberFuelPumps = 0
                            Me.NumberTurbochargers = 0
                            Me.NumberAirCoolers = 0
                            Me.NumberExhaustValves = 0
                        End If
                        sqlRead.Close()
                    Catch ex As Exception
                        ' sqlRead is Nothing when Open or ExecuteReader threw, so Close runs only
                        ' on a reader that was created.
                        If sqlRead IsNot Nothing Then sqlRead.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' now load engine REPORT Items
                    Dim StrSQL3 As String = "SELECT * FROM ERItems WHERE ERI_EngineName=@ERI_EngineName ORDER BY ERI_ItemCode ASC"
                    Dim sqlComm3 As New SqlCommand(StrSQL3, sqlConn)
                    sqlComm3.Parameters.AddWithValue("@ERI_EngineName", Me.EngineName)
                    Dim sqlRead3 As SqlDataReader

                    Try

                        ' This reuses the connection opened for the engine query. If that query
                        ' failed before opening, ExecuteReader throws here and the Catch returns.
                        sqlRead3 = sqlComm3.ExecuteReader()
                        While sqlRead3.Read()

                            ' Rows with a NULL item code are skipped.
                            If Not sqlRead3("ERI_ItemCode") Is DBNull.Value Then
                                ' The kind is the two characters at zero-based positions 3 and 4
                                ' of the item code. A code shorter than five characters makes
                                ' Substring throw, which ends loading at that row through the
                                ' Catch. Codes with any other pair of letters are ignored.
                                Select Case sqlRead3("ERI_ItemCode").ToString.Substring(3, 2)
                                    Case "FB"
                                        ' A second FB or TB row replaces the item created from the
                                        ' one before it.
                                        FlyWheelBearing = New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                    Case "TB"
                                        ThrustBearing = New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                    Case "CC"
                                        Dim clsERI_CC As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        ' Count + 1 gives keys 1, 2, 3 and so on in reading order,
                                        ' so the third CC row gets key 3.
                                        Call CylinderCovers.Add(CylinderCovers.Count + 1, clsERI_CC)
                                    Case "CL"
                                        Dim clsERI_CL As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call CylinderLiners.Add(CylinderLiners.Count + 1, clsERI_CL)
                                    Case "IV"
                                        Dim clsERI_IV As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call InjectionValves.Add(InjectionValves.Count + 1, clsERI_IV)
                                    Case "PC"
                                        Dim clsERI_PC As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call PistonCranks.Add(PistonCranks.Count + 1, clsERI_PC)
                                    Case "CH"
                                        Dim clsERI_CH As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call CrossHeadBearings.Add(CrossHeadBearings.Count + 1, clsERI_CH)
                                    Case "CP"
                                        Dim clsERI_CP As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call CrankPinBearings.Add(CrankPinBearings.Count + 1, clsERI_CP)
                                    Case "MB"
                                        Dim clsERI_MB As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call MainBearings.Add(MainBearings.Count + 1, clsERI_MB)
                                    Case "FP"
                                        Dim clsERI_FP As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call FuelPumps.Add(FuelPumps.Count + 1, clsERI_FP)
                                    Case "EV"
                                        Dim clsERI_EV As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call ExhaustValves.Add(ExhaustValves.Count + 1, clsERI_EV)
                                    Case "TC"
                                        Dim clsERI_TC As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call Turbochargers.Add(Turbochargers.Count + 1, clsERI_TC)
                                    Case "AC"
                                        Dim clsERI_AC As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call AirCoolers.Add(AirCoolers.Count + 1, clsERI_AC)
                                    Case "SG"
                                        Dim clsERI_SG As New clsEREngineReportItem(sqlRead3("ERI_ItemCode").ToString, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage)
                                        Call SpeedGovernors.Add(SpeedGovernors.Count + 1, clsERI_SG)
                                End Select
                            End If

                        End While
                        sqlRead3.Close()

                        ' The connection is closed here on success; on failure the Using disposal
                        ' closes it.
                        sqlConn.Close()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Return ends the constructor keeping whatever items were added before the
                        ' failure.
                        Return
                    End Try
                End Using

            Else
                ' connection string not defined
                ' new set 
                Me.ItemStamp = Guid.NewGuid().ToString
                Me.ConnectionString = DatabaseConnectionString
                Me.VesselsConnectionString = VesselsConnectionString
                ' default language from VesselStatus
                Me.Language = Vessel.VesselStatus.DBLanguage

                ' assign starting values
                Me.IsFlyWheelBearing = False
                Me.EngineName = ""
                Me.EngineType = "Unspecifed"
                Me.ComponentNumber = ""
                Me.EngineCylinderCountType = "Unspecifed"
                Me.NumberBlocks = 0
                Me.NumberCylinderCovers = 0
                Me.NumberCylinderLiners = 0
                Me.NumberInjectionValves = 0
                Me.NumberInjectionValvesPerCyl = 0
                Me.NumberPistonCranks = 0
                Me.NumberCrossHeadBearings = 0
                Me.NumberCrankPinBearings = 0
                Me.NumberMainBearings = 0
                Me.NumberFuelPumps = 0
                Me.NumberTurbochargers = 0
                Me.NumberAirCoolers = 0
                Me.NumberExhaustValves = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts the engine header if its ItemStamp is not yet in EREngines, then saves every item
    ''' and checks that all of them succeeded. Returns 1 on full success, 0 on a failed or partial
    ''' save, -1 if the stamp already exists and -4 without a connection string. Each result other
    ''' than 1 also shows a message box.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False,
                           Optional ByVal SyncFileName As String = "") As Integer
        Dim Success As Integer = 0
        ' _ConnectionString, _ItemStamp and the other underscore names are the backing fields
        ' Visual Basic creates for the auto-implemented properties, so they hold the same values
        ' as the properties.
        If _ConnectionString <> "" Then
            Dim sqlConn As New SqlConnection(_ConnectionString)
            Dim StrSQL As String = "SELECT * FROM EREngines WHERE ERE_ItemStamp=@ERE_ItemStamp"
            Dim sqlComm As New SqlCommand(StrSQL, sqlConn)
            sqlComm.Parameters.AddWithValue("@ERE_ItemStamp", _ItemStamp)
            Dim sqlRead As SqlDataReader
            Try
                sqlConn.Open()
                sqlRead = sqlComm.ExecuteReader()
                ' The existence check and the insert run as separate commands on one connection,
                ' with no transaction between them.
                If Not sqlRead.Read() Then
                    ' item stamp not present
                    ' can insert record
                    sqlRead.Close()
                    ' An INSERT without a column list fills columns by position. The parameters
                    ' must therefore stay in the table's column order and cover every column.
                    StrSQL = "INSERT INTO EREngines VALUES (" &
                         "@ERE_ItemStamp, @ERE_IsFlyWheelBearing, @ERE_EngineName, @ERE_EngineType, @ERE_ComponentNumber, @ERE_EngineCylinderCountType, @ERE_NumberBlocks, @ERE_NumberCylinderCovers, @ERE_NumberCylinderLiners, @ERE_NumberInjectionValves, @ERE_NumberInjectionValvesPerCyl, @ERE_NumberPistonCranks, @ERE_NumberCrossHeadBearings, @ERE_NumberCrankPinBearings, @ERE_NumberMainBearings, @ERE_NumberFuelPumps, @ERE_NumberTurbochargers, @ERE_NumberAirCoolers, @ERE_NumberExhaustValves)"
                    Dim sqlCommIns As New SqlCommand(StrSQL, sqlConn)
                    sqlCommIns.Parameters.AddWithValue("@ERE_ItemStamp", Me.ItemStamp)
                    sqlCommIns.Parameters.AddWithValue("@ERE_IsFlyWheelBearing", Me.IsFlyWheelBearing)
                    sqlCommIns.Parameters.AddWithValue("@ERE_EngineName", Me.EngineName)
                    sqlCommIns.Parameters.AddWithValue("@ERE_EngineType", Me.EngineType)
                    sqlCommIns.Parameters.AddWithValue("@ERE_ComponentNumber", Me.ComponentNumber)
                    sqlCommIns.Parameters.AddWithValue("@ERE_EngineCylinderCountType", Me.EngineCylinderCountType)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberBlocks", Me.NumberBlocks)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberCylinderCovers", Me.NumberCylinderCovers)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberCylinderLiners", Me.NumberCylinderLiners)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberInjectionValves", Me.NumberInjectionValves)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberInjectionValvesPerCyl", Me.NumberInjectionValvesPerCyl)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberPistonCranks", Me.NumberPistonCranks)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberCrossHeadBearings", Me.NumberCrossHeadBearings)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberCrankPinBearings", Me.NumberCrankPinBearings)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberMainBearings", Me.NumberMainBearings)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberFuelPumps", Me.NumberFuelPumps)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberTurbochargers", Me.NumberTurbochargers)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberAirCoolers", Me.NumberAirCoolers)
                    sqlCommIns.Parameters.AddWithValue("@ERE_NumberExhaustValves", Me.NumberExhaustValves)
                    ' ExecuteNonQuery returns the number of affected rows, normally 1, and this
                    ' becomes the Success code below.
                    Dim i As Integer = sqlCommIns.ExecuteNonQuery
                    sqlConn.Close()
                    Success = i
                Else
                    sqlRead.Close()
                    sqlConn.Close()
                    ' -1 marks an existing record. The header is not updated and no item is saved.
                    Success = -1
                End If
                sqlConn.Close()
            Catch ex As Exception
                ' On any exception Success stays 0, which leads to the "NOT succesfully saved"
                ' message below.
                sqlConn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Success = -4
        End If

        ' A row count other than 1 or 0 matches no Case, and the function returns Integer's
        ' default of 0 without a message.
        Select Case Success
            Case 1
                ' Each item's UpdateNew result is added up and compared with the number of items,
                ' so every item must return exactly 1 for the engine to count as saved.
                Dim SuccessTot As Integer = 0

                ' FlyWheelBearing and ThrustBearing are called without a Nothing check, so loading
                ' or GenerateStructure must have created them. An exception from these calls is
                ' outside the Try above and is not caught here.
                If _IsFlyWheelBearing Then SuccessTot += FlyWheelBearing.UpdateNew(0, False, "")
                SuccessTot += ThrustBearing.UpdateNew(0, False, "")
                For j As Integer = 0 To CylinderCovers.Count - 1
                    ' Each item receives its one-based position in the list, which equals its key
                    ' while the keys run 1..n.
                    SuccessTot += CylinderCovers.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To CylinderLiners.Count - 1
                    SuccessTot += CylinderLiners.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To InjectionValves.Count - 1
                    SuccessTot += InjectionValves.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To PistonCranks.Count - 1
                    SuccessTot += PistonCranks.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To CrossHeadBearings.Count - 1
                    SuccessTot += CrossHeadBearings.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To CrankPinBearings.Count - 1
                    SuccessTot += CrankPinBearings.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To MainBearings.Count - 1
                    SuccessTot += MainBearings.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To FuelPumps.Count - 1
                    SuccessTot += FuelPumps.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To ExhaustValves.Count - 1
                    SuccessTot += ExhaustValves.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To Turbochargers.Count - 1
                    SuccessTot += Turbochargers.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To AirCoolers.Count - 1
                    SuccessTot += AirCoolers.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next
                For j As Integer = 0 To SpeedGovernors.Count - 1
                    SuccessTot += SpeedGovernors.ElementAt(j).Value.UpdateNew(j + 1, False, "")
                Next

                ' Counter is the expected total: 1 for the thrust bearing, 1 more with a flywheel
                ' bearing, plus every list's size. With no flywheel bearing, 6 cylinder covers, 6
                ' liners and the two speed governor entries, the expected total is 1 + 6 + 6 + 2 =
                ' 15.
                Dim Counter As Integer = 0

                If _IsFlyWheelBearing Then
                    Counter = 2 + CylinderCovers.Count + CylinderLiners.Count + InjectionValves.Count + PistonCranks.Count +
                        CrossHeadBearings.Count + CrankPinBearings.Count + MainBearings.Count + FuelPumps.Count + ExhaustValves.Count +
                    Turbochargers.Count + AirCoolers.Count + SpeedGovernors.Count
                Else
                    Counter = 1 + CylinderCovers.Count + CylinderLiners.Count + InjectionValves.Count + PistonCranks.Count +
                        CrossHeadBearings.Count + CrankPinBearings.Count + MainBearings.Count + FuelPumps.Count + ExhaustValves.Count +
                    Turbochargers.Count + AirCoolers.Count + SpeedGovernors.Count
                End If

                ' A mismatch in either direction returns 0. The header row inserted above stays in
                ' place.
                If SuccessTot = Counter Then
                    Return 1
                Else
                    ' The header is already in EREngines at this point, so calling UpdateNew again
                    ' with the same ItemStamp returns -1.
                    DevExpress.XtraEditors.XtraMessageBox.Show("Engine Report Engine: " & _EngineName & " items NOT succesfully saved.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return 0
                End If
            Case 0
                DevExpress.XtraEditors.XtraMessageBox.Show("Engine Report Engine: " & _EngineName & " NOT succesfully saved.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            Case -1
                DevExpress.XtraEditors.XtraMessageBox.Show("Engine Report Engine: " & _EngineName & " record already exists", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -1
            Case -4
                DevExpress.XtraEditors.XtraMessageBox.Show("Connection string error", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -4
        End Select
    End Function

    ''' <summary>
    ''' Builds all items from the current counts. The lists must be empty, because SortedList.Add
    ''' throws on a key that already exists; after a count change use VerifyStructure instead.
    ''' </summary>
    Public Sub GenerateStructure(ByVal Vessel As clsVessel)

        ' create components
        If Me.IsFlyWheelBearing Then
            ' Each item gets the engine name, its two-letter kind, its unit number and a final
            ' sub-number, which is 1 for single-entry kinds.
            Me.FlyWheelBearing = New clsEREngineReportItem(Me.EngineName, "FB", 1, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
        End If
        Me.ThrustBearing = New clsEREngineReportItem(Me.EngineName, "TB", 1, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
        ' Keys equal the unit number, from 1 to the configured count. A count of 0 or less adds
        ' nothing.
        For i As Integer = 1 To Me.NumberCylinderCovers
            Dim clsERI_CC As New clsEREngineReportItem(Me.EngineName, "CC", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.CylinderCovers.Add(i, clsERI_CC)
        Next
        For i As Integer = 1 To Me.NumberCylinderLiners
            Dim clsERI_CL As New clsEREngineReportItem(Me.EngineName, "CL", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.CylinderLiners.Add(i, clsERI_CL)
        Next
        For i As Integer = 1 To Me.NumberInjectionValves
            Dim clsERI_IV As New clsEREngineReportItem(Me.EngineName, "IV", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.InjectionValves.Add(i, clsERI_IV)
        Next
        For i As Integer = 1 To Me.NumberPistonCranks
            Dim clsERI_PC As New clsEREngineReportItem(Me.EngineName, "PC", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.PistonCranks.Add(i, clsERI_PC)
        Next
        For i As Integer = 1 To Me.NumberCrossHeadBearings
            Dim clsERI_CH As New clsEREngineReportItem(Me.EngineName, "CH", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.CrossHeadBearings.Add(i, clsERI_CH)
        Next
        For i As Integer = 1 To Me.NumberCrankPinBearings
            Dim clsERI_CP As New clsEREngineReportItem(Me.EngineName, "CP", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.CrankPinBearings.Add(i, clsERI_CP)
        Next
        For i As Integer = 1 To Me.NumberMainBearings
            Dim clsERI_MB As New clsEREngineReportItem(Me.EngineName, "MB", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.MainBearings.Add(i, clsERI_MB)
        Next
        For i As Integer = 1 To Me.NumberFuelPumps
            Dim clsERI_FP As New clsEREngineReportItem(Me.EngineName, "FP", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.FuelPumps.Add(i, clsERI_FP)
        Next
        For i As Integer = 1 To Me.NumberExhaustValves
            Dim clsERI_EV As New clsEREngineReportItem(Me.EngineName, "EV", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
            Call Me.ExhaustValves.Add(i, clsERI_EV)
        Next
        ' cnt is the running list key across the two entries of each unit.
        Dim cnt As Integer = 0

        cnt = 0
        ' With NumberTurbochargers = 2 this adds keys 1 to 4 as (unit 1, sub 1), (1, 2), (2, 1)
        ' and (2, 2).
        For i As Integer = 1 To Me.NumberTurbochargers
            For j As Integer = 1 To 2
                cnt += 1
                Dim clsERI_TC As New clsEREngineReportItem(Me.EngineName, "TC", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, j)
                Call Me.Turbochargers.Add(cnt, clsERI_TC)
            Next
        Next

        ' Air coolers use the same pairing, so 3 units give keys 1 to 6.
        cnt = 0
        For i As Integer = 1 To Me.NumberAirCoolers
            For j As Integer = 1 To 2
                cnt += 1
                Dim clsERI_AC As New clsEREngineReportItem(Me.EngineName, "AC", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, j)
                Call Me.AirCoolers.Add(cnt, clsERI_AC)
            Next
        Next

        cnt = 0
        ' Speed governors are fixed at one unit, so this always adds exactly keys 1 and 2.
        For i As Integer = 1 To 1
            For j As Integer = 1 To 2
                cnt += 1
                Dim clsERI_SG As New clsEREngineReportItem(Me.EngineName, "SG", i, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, j)
                Call Me.SpeedGovernors.Add(cnt, clsERI_SG)
            Next
        Next


    End Sub

    ''' <summary>
    ''' Brings the lists in line with the configured counts after a change, turbochargers and air
    ''' coolers at two entries per unit. Existing items are kept, and entries are trimmed or
    ''' appended only at the end.
    ''' </summary>
    Public Sub VerifyStructure(ByVal Vessel As clsVessel)

        ' verify components/Dictionaries
        If Me.IsFlyWheelBearing AndAlso Me.FlyWheelBearing Is Nothing Then
            ' This only adds a missing FB item. Clearing IsFlyWheelBearing leaves an existing one
            ' in place, and ThrustBearing is not checked here.
            Me.FlyWheelBearing = New clsEREngineReportItem(Me.EngineName, "FB", 1, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
        End If
        ' Trimming walks the keys from Count down to the new count + 1. This removes only the last
        ' entries because the keys run 1..Count with no gaps. Cutting 8 covers to 6 removes keys 8
        ' and 7.
        If Me.NumberCylinderCovers < Me.CylinderCovers.Count Then
            For j As Integer = Me.CylinderCovers.Count To Me.NumberCylinderCovers + 1 Step -1
                Call Me.CylinderCovers.Remove(j)
            Next
        End If
        ' Growing starts at Count + 1, so existing items stay as they are. Raising 6 covers to 8
        ' adds keys 7 and 8.
        If Me.NumberCylinderCovers > Me.CylinderCovers.Count Then
            For j As Integer = Me.CylinderCovers.Count + 1 To Me.NumberCylinderCovers
                Dim clsERI_CC As New clsEREngineReportItem(Me.EngineName, "CC", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.CylinderCovers.Add(j, clsERI_CC)
            Next
        End If
        ' Each later kind follows the same trim-then-grow pattern. After a trim the count equals
        ' the setting, so the grow block that follows does nothing.
        If Me.NumberCylinderLiners < Me.CylinderLiners.Count Then
            For j As Integer = Me.CylinderLiners.Count To Me.NumberCylinderLiners + 1 Step -1
                Call Me.CylinderLiners.Remove(j)
            Next
        End If
        If Me.NumberCylinderLiners > Me.CylinderLiners.Count Then
            For j As Integer = Me.CylinderLiners.Count + 1 To Me.NumberCylinderLiners
                Dim clsERI_CL As New clsEREngineReportItem(Me.EngineName, "CL", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.CylinderLiners.Add(j, clsERI_CL)
            Next
        End If
        If Me.NumberInjectionValves < Me.InjectionValves.Count Then
            For j As Integer = Me.InjectionValves.Count To Me.NumberInjectionValves + 1 Step -1
                Call Me.InjectionValves.Remove(j)
            Next
        End If
        If Me.NumberInjectionValves > Me.InjectionValves.Count Then
            For j As Integer = Me.InjectionValves.Count + 1 To Me.NumberInjectionValves
                Dim clsERI_IV As New clsEREngineReportItem(Me.EngineName, "IV", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.InjectionValves.Add(j, clsERI_IV)
            Next
        End If
        If Me.NumberPistonCranks < Me.PistonCranks.Count Then
            For j As Integer = Me.PistonCranks.Count To Me.NumberPistonCranks + 1 Step -1
                Call Me.PistonCranks.Remove(j)
            Next
        End If
        If Me.NumberPistonCranks > Me.PistonCranks.Count Then
            For j As Integer = Me.PistonCranks.Count + 1 To Me.NumberPistonCranks
                Dim clsERI_PC As New clsEREngineReportItem(Me.EngineName, "PC", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.PistonCranks.Add(j, clsERI_PC)
            Next
        End If
        If Me.NumberCrossHeadBearings < Me.CrossHeadBearings.Count Then
            For j As Integer = Me.CrossHeadBearings.Count To Me.NumberCrossHeadBearings + 1 Step -1
                Call Me.CrossHeadBearings.Remove(j)
            Next
        End If
        If Me.NumberCrossHeadBearings > Me.CrossHeadBearings.Count Then
            For j As Integer = Me.CrossHeadBearings.Count + 1 To Me.NumberCrossHeadBearings
                Dim clsERI_CH As New clsEREngineReportItem(Me.EngineName, "CH", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.CrossHeadBearings.Add(j, clsERI_CH)
            Next
        End If
        If Me.NumberCrankPinBearings < Me.CrankPinBearings.Count Then
            For j As Integer = Me.CrankPinBearings.Count To Me.NumberCrankPinBearings + 1 Step -1
                Call Me.CrankPinBearings.Remove(j)
            Next
        End If
        If Me.NumberCrankPinBearings > Me.CrankPinBearings.Count Then
            For j As Integer = Me.CrankPinBearings.Count + 1 To Me.NumberCrankPinBearings
                Dim clsERI_CP As New clsEREngineReportItem(Me.EngineName, "CP", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.CrankPinBearings.Add(j, clsERI_CP)
            Next
        End If
        If Me.NumberMainBearings < Me.MainBearings.Count Then
            For j As Integer = Me.MainBearings.Count To Me.NumberMainBearings + 1 Step -1
                Call Me.MainBearings.Remove(j)
            Next
        End If
        If Me.NumberMainBearings > Me.MainBearings.Count Then
            For j As Integer = Me.MainBearings.Count + 1 To Me.NumberMainBearings
                Dim clsERI_MB As New clsEREngineReportItem(Me.EngineName, "MB", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.MainBearings.Add(j, clsERI_MB)
            Next
        End If
        If Me.NumberFuelPumps < Me.FuelPumps.Count Then
            For j As Integer = Me.FuelPumps.Count To Me.NumberFuelPumps + 1 Step -1
                Call Me.FuelPumps.Remove(j)
            Next
        End If
        If Me.NumberFuelPumps > Me.FuelPumps.Count Then
            For j As Integer = Me.FuelPumps.Count + 1 To Me.NumberFuelPumps
                Dim clsERI_FP As New clsEREngineReportItem(Me.EngineName, "FP", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.FuelPumps.Add(j, clsERI_FP)
            Next
        End If
        If Me.NumberExhaustValves < Me.ExhaustValves.Count Then
            For j As Integer = Me.ExhaustValves.Count To Me.NumberExhaustValves + 1 Step -1
                Call Me.ExhaustValves.Remove(j)
            Next
        End If
        If Me.NumberExhaustValves > Me.ExhaustValves.Count Then
            For j As Integer = Me.ExhaustValves.Count + 1 To Me.NumberExhaustValves
                Dim clsERI_EV As New clsEREngineReportItem(Me.EngineName, "EV", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, 1)
                Call Me.ExhaustValves.Add(j, clsERI_EV)
            Next
        End If

        ' cnt is recomputed from the unit and sub-number for every entry, so its starting value
        ' does not matter.
        Dim cnt As Integer = 0
        cnt = 0
        ' Turbochargers are resized by whole units: Count \ 2 is the current unit count, and key
        ' (unit - 1) * 2 + sub addresses each entry. Cutting 3 units to 1 removes keys 6, 5, 4 and
        ' 3, sub 2 before sub 1.
        If Me.NumberTurbochargers * 2 < Me.Turbochargers.Count Then
            For j As Integer = Me.Turbochargers.Count \ 2 To Me.NumberTurbochargers + 1 Step -1
                For i As Integer = 2 To 1 Step -1
                    cnt = (j - 1) * 2 + i
                    Call Me.Turbochargers.Remove(cnt)
                Next
            Next
        End If
        ' Growing from 1 unit to 3 starts at unit 2 and adds keys 3, 4, 5 and 6, passing each
        ' entry's unit and sub-number to the item.
        If Me.NumberTurbochargers * 2 > Me.Turbochargers.Count Then
            For j As Integer = Me.Turbochargers.Count \ 2 + 1 To Me.NumberTurbochargers
                For i As Integer = 1 To 2
                    cnt = (j - 1) * 2 + i
                    Dim clsERI_TC As New clsEREngineReportItem(Me.EngineName, "TC", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, i)
                    Call Me.Turbochargers.Add(cnt, clsERI_TC)
                Next
            Next
        End If

        cnt = 0
        ' Air coolers use the same two-entries-per-unit keys and unit arithmetic as the
        ' turbochargers.
        If Me.NumberAirCoolers * 2 < Me.AirCoolers.Count Then
            For j As Integer = Me.AirCoolers.Count \ 2 To Me.NumberAirCoolers + 1 Step -1
                For i As Integer = 2 To 1 Step -1
                    cnt = (j - 1) * 2 + i
                    Call Me.AirCoolers.Remove(cnt)
                Next
            Next
        End If
        If Me.NumberAirCoolers * 2 > Me.AirCoolers.Count Then
            For j As Integer = Me.AirCoolers.Count \ 2 + 1 To Me.NumberAirCoolers
                For i As Integer = 1 To 2
                    cnt = (j - 1) * 2 + i
                    Dim clsERI_AC As New clsEREngineReportItem(Me.EngineName, "AC", j, Me.EngineCylinderCountType, Me.ConnectionString, Me.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, i)
                    Call Me.AirCoolers.Add(cnt, clsERI_AC)
                Next
            Next
        End If

        ' no consistency check for speed governors
    End Sub

    ''' <summary>
    ''' This only records that Dispose ran. The engine holds no open connection between calls,
    ''' because each database access here opens and closes its own, and the item lists are not
    ''' cleared.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Private disposedValue As Boolean = False        ' Per rilevare chiamate ridondanti

End Class
