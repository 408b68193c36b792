' Builds a clsDRItem either by loading one DRItems row matched on its item stamp or by filling
' fixed defaults for a new item, and can also build the item's child collections. There are three
' paths. A non-empty stamp with a matching row copies each column into its backing field. A
' non-empty stamp with no matching row gets defaults, keeps the caller's stamp and is marked new.
' An empty stamp gets a fresh GUID stamp and defaults. UploadData decides on every path whether
' the matrices, documents, fuel, oil, cargo and stoppage collections are created from the same
' stamp and connection string.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class clsDRItem
    Implements IDisposable

    ''' <summary>
    ''' UploadData only controls whether the child collections are built; the scalar fields are set
    ''' either way on every path that reaches them.
    ''' </summary>
    Public Sub New(ByVal UploadData As Boolean, ByVal DRItemItemStamp As String, ByVal DatabaseConnectionString As String)
        ' Clears the flag of the IDisposable pattern so a later Dispose call on this instance does
        ' its work.
        disposedValue = False
        ' VB string comparison treats Nothing as equal to "", so both an empty and a Nothing stamp
        ' go to the new-item branch; for example "" skips the query and gets a GUID stamp.
        If DRItemItemStamp <> "" Then

            _ItemStamp = DRItemItemStamp
            _ConnectionString = DatabaseConnectionString

            ' With an empty connection string no query runs, no child collection is built, and
            ' every field except the stamp and connection string keeps its type default.
            If ConnectionString <> "" Then
                Dim SQLConnectionString As String = ConnectionString
                Dim SQLConnection As New SqlConnection(SQLConnectionString)
                Dim SQLCommandString As String
                Dim SQLCommand As SqlCommand
                Dim SQLDataReader As SqlDataReader = Nothing

                ' The stamp goes in as a parameter, not concatenated text, so its contents cannot
                ' change the statement; only the first returned row is ever read.
                SQLCommandString = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
                SQLCommand = New SqlCommand(SQLCommandString, SQLConnection)
                SQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SQLConnection.Open()
                    ' If Open or ExecuteReader throws, SQLDataReader stays Nothing, which the
                    ' Finally block checks before closing.
                    SQLDataReader = SQLCommand.ExecuteReader
                    ' Read returns False when no row has this stamp, which sends control to the
                    ' default-filling branch further down instead of raising an error.
                    If SQLDataReader.Read Then

                        ' Every column follows the same rule: DBNull gives a per-field default,
                        ' otherwise the value is assigned with VB's implicit conversion from
                        ' Object, so a column whose type does not convert throws and leaves the
                        ' remaining fields unset.
                        If SQLDataReader.Item("OwnerNumber") Is DBNull.Value Then _OwnerNumber = "" Else _OwnerNumber = SQLDataReader.Item("OwnerNumber").ToString
                        ' A null Count is not defaulted to zero but recomputed by funFixCount.
                        If SQLDataReader.Item("Count") Is DBNull.Value Then _Count = funFixCount() Else _Count = SQLDataReader.Item("Count")
                        If SQLDataReader.Item("Type") Is DBNull.Value Then _Type = "" Else _Type = SQLDataReader.Item("Type").ToString
                        ' A null owner prefix falls back to the first two characters of the
                        ' current user's login, so a login such as "MA01" gives "MA"; a login
                        ' shorter than two characters throws and ends the load in the Catch.
                        If SQLDataReader.Item("OwnerPrefix") Is DBNull.Value Then _OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) Else _OwnerPrefix = SQLDataReader.Item("OwnerPrefix").ToString
                        ' A null owner access level takes the current user's access level rather
                        ' than a fixed value.
                        If SQLDataReader.Item("OwnerAccessLevel") Is DBNull.Value Then _OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel Else _OwnerAccessLevel = SQLDataReader.Item("OwnerAccessLevel").ToString
                        If SQLDataReader.Item("IsCompleted") Is DBNull.Value Then _IsCompleted = False Else _IsCompleted = SQLDataReader.Item("IsCompleted")
                        If SQLDataReader.Item("IsMACompleted") Is DBNull.Value Then _IsMACompleted = False Else _IsMACompleted = SQLDataReader.Item("IsMACompleted")
                        If SQLDataReader.Item("IsCECompleted") Is DBNull.Value Then _IsCECompleted = False Else _IsCECompleted = SQLDataReader.Item("IsCECompleted")
                        If SQLDataReader.Item("IsCOCompleted") Is DBNull.Value Then _IsCOCompleted = False Else _IsCOCompleted = SQLDataReader.Item("IsCOCompleted")
                        If SQLDataReader.Item("IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = SQLDataReader.Item("IsDeleted")
                        ' Null dates, here and for the next-port ETA and the discharge and load
                        ' dates, all become today's date rather than a minimum date.
                        If SQLDataReader.Item("DateBegin") Is DBNull.Value Then _DateBegin = Date.Today Else _DateBegin = SQLDataReader.Item("DateBegin")
                        If SQLDataReader.Item("DateEnd") Is DBNull.Value Then _DateEnd = Date.Today Else _DateEnd = SQLDataReader.Item("DateEnd")
                        If SQLDataReader.Item("TimeZone") Is DBNull.Value Then _TimeZone = 0 Else _TimeZone = SQLDataReader.Item("TimeZone")
                        If SQLDataReader.Item("HourBegin") Is DBNull.Value Then _HourBegin = "" Else _HourBegin = SQLDataReader.Item("HourBegin").ToString
                        If SQLDataReader.Item("HourEnd") Is DBNull.Value Then _HourEnd = "" Else _HourEnd = SQLDataReader.Item("HourEnd").ToString
                        If SQLDataReader.Item("OwnerVoyageDayNo") Is DBNull.Value Then _OwnerVoyageDayNo = 0 Else _OwnerVoyageDayNo = SQLDataReader.Item("OwnerVoyageDayNo")
                        If SQLDataReader.Item("ChartererVoyageDayNo") Is DBNull.Value Then _ChartererVoyageDayNo = 0 Else _ChartererVoyageDayNo = SQLDataReader.Item("ChartererVoyageDayNo")
                        If SQLDataReader.Item("WeatherGeneral") Is DBNull.Value Then _WeatherGeneral = "" Else _WeatherGeneral = SQLDataReader.Item("WeatherGeneral").ToString
                        If SQLDataReader.Item("WeatherWind") Is DBNull.Value Then _WeatherWind = "" Else _WeatherWind = SQLDataReader.Item("WeatherWind").ToString
                        If SQLDataReader.Item("WeatherWindForce") Is DBNull.Value Then _WeatherWindForce = 0 Else _WeatherWindForce = SQLDataReader.Item("WeatherWindForce")
                        If SQLDataReader.Item("WeatherHullDirection") Is DBNull.Value Then _WeatherHullDirection = "" Else _WeatherHullDirection = SQLDataReader.Item("WeatherHullDirection").ToString
                        If SQLDataReader.Item("WeatherSeaState") Is DBNull.Value Then _WeatherSeaState = 0 Else _WeatherSeaState = SQLDataReader.Item("WeatherSeaState")
                        If SQLDataReader.Item("HourEOSP") Is DBNull.Value Then _HourEOSP = "" Else _HourEOSP = SQLDataReader.Item("HourEOSP").ToString
                        If SQLDataReader.Item("HourCOSP") Is DBNull.Value Then _HourCOSP = "" Else _HourCOSP = SQLDataReader.Item("HourCOSP").ToString
                        If SQLDataReader.Item("HourBerthed") Is DBNull.Value Then _HourBerthed = "" Else _HourBerthed = SQLDataReader.Item("HourBerthed").ToString
                        If SQLDataReader.Item("HourUnberthed") Is DBNull.Value Then _HourUnberthed = "" Else _HourUnberthed = SQLDataReader.Item("HourUnberthed").ToString
                        If SQLDataReader.Item("HourNOR") Is DBNull.Value Then _HourNOR = "" Else _HourNOR = SQLDataReader.Item("HourNOR").ToString
                        If SQLDataReader.Item("Distance") Is DBNull.Value Then _Distance = 0 Else _Distance = SQLDataReader.Item("Distance")
                        If SQLDataReader.Item("PilotsNo") Is DBNull.Value Then _PilotsNo = 0 Else _PilotsNo = SQLDataReader.Item("PilotsNo")
                        If SQLDataReader.Item("TugsNo") Is DBNull.Value Then _TugsNo = 0 Else _TugsNo = SQLDataReader.Item("TugsNo")
                        If SQLDataReader.Item("PortName") Is DBNull.Value Then _PortName = "" Else _PortName = SQLDataReader.Item("PortName").ToString
                        If SQLDataReader.Item("NextPortName") Is DBNull.Value Then _NextPortName = "" Else _NextPortName = SQLDataReader.Item("NextPortName").ToString
                        ' The port code field is filled from the DRI_PortPrefix column, whose name
                        ' differs from the field's.
                        If SQLDataReader.Item("DRI_PortPrefix") Is DBNull.Value Then _PortCode = "" Else _PortCode = SQLDataReader.Item("DRI_PortPrefix").ToString
                        If SQLDataReader.Item("NextPortETA") Is DBNull.Value Then _NextPortETA = Date.Today Else _NextPortETA = SQLDataReader.Item("NextPortETA")
                        ' The next-port distance is kept as text, unlike Distance, which is
                        ' numeric and defaults to 0.
                        If SQLDataReader.Item("NextPortDistance") Is DBNull.Value Then _NextPortDistance = "" Else _NextPortDistance = SQLDataReader.Item("NextPortDistance").ToString
                        If SQLDataReader.Item("AnchorOperation") Is DBNull.Value Then _AnchorOperation = "" Else _AnchorOperation = SQLDataReader.Item("AnchorOperation").ToString
                        If SQLDataReader.Item("HourAnchor") Is DBNull.Value Then _HourAnchor = "" Else _HourAnchor = SQLDataReader.Item("HourAnchor").ToString
                        If SQLDataReader.Item("CommentsMA") Is DBNull.Value Then _CommentsMA = "" Else _CommentsMA = SQLDataReader.Item("CommentsMA").ToString
                        If SQLDataReader.Item("CommentsCE") Is DBNull.Value Then _CommentsCE = "" Else _CommentsCE = SQLDataReader.Item("CommentsCE").ToString
                        If SQLDataReader.Item("CommentsCO") Is DBNull.Value Then _CommentsCO = "" Else _CommentsCO = SQLDataReader.Item("CommentsCO").ToString
                        If SQLDataReader.Item("DateDiscBegin") Is DBNull.Value Then _DateDiscBegin = Date.Today Else _DateDiscBegin = SQLDataReader.Item("DateDiscBegin")
                        If SQLDataReader.Item("DateDiscEnd") Is DBNull.Value Then _DateDiscEnd = Date.Today Else _DateDiscEnd = SQLDataReader.Item("DateDiscEnd")
                        If SQLDataReader.Item("DateLoadBegin") Is DBNull.Value Then _DateLoadBegin = Date.Today Else _DateLoadBegin = SQLDataReader.Item("DateLoadBegin")
                        If SQLDataReader.Item("DateLoadEnd") Is DBNull.Value Then _DateLoadEnd = Date.Today Else _DateLoadEnd = SQLDataReader.Item("DateLoadEnd")
                        If SQLDataReader.Item("HourDiscBegin") Is DBNull.Value Then _HourDiscBegin = "" Else _HourDiscBegin = SQLDataReader.Item("HourDiscBegin").ToString
                        If SQLDataReader.Item("HourDiscEnd") Is DBNull.Value Then _HourDiscEnd = "" Else _HourDiscEnd = SQLDataReader.Item("HourDiscEnd").ToString
                        If SQLDataReader.Item("HourLoadBegin") Is DBNull.Value Then _HourLoadBegin = "" Else _HourLoadBegin = SQLDataReader.Item("HourLoadBegin").ToString
                        If SQLDataReader.Item("HourLoadEnd") Is DBNull.Value Then _HourLoadEnd = "" Else _HourLoadEnd = SQLDataReader.Item("HourLoadEnd").ToString
                        If SQLDataReader.Item("GarbageDischarged") Is DBNull.Value Then _GarbageDischarged = 0 Else _GarbageDischarged = SQLDataReader.Item("GarbageDischarged")
                        If SQLDataReader.Item("FWSupplied") Is DBNull.Value Then _FWSupplied = 0 Else _FWSupplied = SQLDataReader.Item("FWSupplied")

                        If SQLDataReader.Item("FWOnBoard") Is DBNull.Value Then _FWOnBoard = 0 Else _FWOnBoard = SQLDataReader.Item("FWOnBoard")
                        If SQLDataReader.Item("DRI_TotalCargoOnBoard") Is DBNull.Value Then _TotalCargoOnBoard = 0 Else _TotalCargoOnBoard = SQLDataReader.Item("DRI_TotalCargoOnBoard")
                        If SQLDataReader.Item("DRI_DWTCarried") Is DBNull.Value Then _DWTCarried = 0 Else _DWTCarried = SQLDataReader.Item("DRI_DWTCarried")
                        ' Water density defaults to 1, not 0, when the column is null; the
                        ' new-item paths use the same 1.
                        If SQLDataReader.Item("DRI_WaterDensity") Is DBNull.Value Then _WaterDensity = 1 Else _WaterDensity = SQLDataReader.Item("DRI_WaterDensity")
                        If SQLDataReader.Item("FreeDWT") Is DBNull.Value Then _FreeDWT = 0 Else _FreeDWT = SQLDataReader.Item("FreeDWT")
                        If SQLDataReader.Item("FreeVolume") Is DBNull.Value Then _FreeVolume = 0 Else _FreeVolume = SQLDataReader.Item("FreeVolume")
                        If SQLDataReader.Item("DraftAFT") Is DBNull.Value Then _DraftAFT = 0 Else _DraftAFT = SQLDataReader.Item("DraftAFT")
                        If SQLDataReader.Item("DraftFWD") Is DBNull.Value Then _DraftFWD = 0 Else _DraftFWD = SQLDataReader.Item("DraftFWD")

                        If SQLDataReader.Item("ExtraDataMA1") Is DBNull.Value Then _ExtraDataMA1 = "" Else _ExtraDataMA1 = SQLDataReader.Item("ExtraDataMA1").ToString
                        If SQLDataReader.Item("ExtraDataMA2") Is DBNull.Value Then _ExtraDataMA2 = "" Else _ExtraDataMA2 = SQLDataReader.Item("ExtraDataMA2").ToString
                        ' The CE extra data fields default to 0, while the MA and CO extra data
                        ' fields default to "" and are read as text.
                        If SQLDataReader.Item("ExtraDataCE1") Is DBNull.Value Then _ExtraDataCE1 = 0 Else _ExtraDataCE1 = SQLDataReader.Item("ExtraDataCE1")
                        If SQLDataReader.Item("ExtraDataCE2") Is DBNull.Value Then _ExtraDataCE2 = 0 Else _ExtraDataCE2 = SQLDataReader.Item("ExtraDataCE2")
                        If SQLDataReader.Item("ExtraDataCO1") Is DBNull.Value Then _ExtraDataCO1 = "" Else _ExtraDataCO1 = SQLDataReader.Item("ExtraDataCO1").ToString
                        If SQLDataReader.Item("ExtraDataCO2") Is DBNull.Value Then _ExtraDataCO2 = "" Else _ExtraDataCO2 = SQLDataReader.Item("ExtraDataCO2").ToString

                        ' The weather factor is only computed for items of type "Sea" and is
                        ' placed after every column copy, so the loaded fields are already set
                        ' when funFixWeatherFactor runs; any other type gets 0.
                        If _Type = "Sea" Then _WeatherFactor = funFixWeatherFactor() Else _WeatherFactor = 0

                        ' A null time type defaults to "LT", the same value the new-item paths
                        ' use.
                        If SQLDataReader.Item("DRI_TimeType") Is DBNull.Value Then _TimeType = "LT" Else _TimeType = SQLDataReader.Item("DRI_TimeType").ToString

                        ' The opener fields record the user opening the item now, separate from
                        ' the owner fields loaded from the row.
                        Try
                            _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                            _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Catch ex As Exception
                            ' If reading the current user fails, the opener falls back to prefix
                            ' "AD" and access level "9"; only this path has that fallback.
                            _OpenerPrefix = "AD"
                            _OpenerAccessLevel = "9"
                        End Try
                        ' LocationControl is set to "M" on all three paths.
                        _LocationControl = "M"

                        ' A loaded item starts neither new nor edited, so only later changes mark
                        ' it edited.
                        _IsNew = False
                        _IsEdited = False

                        ' The loaded path builds its operation, delivery, survey and stoppage
                        ' collections through the overloads that take the stamp, connection string
                        ' and True, unlike the new-item paths below.
                        If UploadData = True Then

                            ' The four matrix objects take only the connection string and do not
                            ' depend on this item's stamp.
                            EnginesMatrix = New clsEngineDevices(_ConnectionString)
                            FuelsMatrix = New clsFuels(_ConnectionString)
                            OilsMatrix = New clsOils(_ConnectionString)
                            CargoesMatrix = New clsCargoes(_ConnectionString)

                            DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)

                            FuelsOperations = New clsDRFuelsOperations(_ItemStamp, _ConnectionString, True)
                            FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, True)
                            FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, True)

                            OilsOperations = New clsDROilsOperations(_ItemStamp, _ConnectionString, True)
                            OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, True)
                            OilsSurveys = New clsDROilsSurveys(_ItemStamp, _ConnectionString, True)

                            ' One class serves both cargo directions; "D" builds the discharging
                            ' set and "L" the loading set for the same stamp.
                            CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, "D", _ConnectionString, True)
                            CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, "L", _ConnectionString, True)

                            ' Stoppages receives True here but False on both new-item paths.
                            Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, True)

                        End If

                    Else
                        ' No row matched: the item keeps the caller's stamp, is marked new, and
                        ' gets the placeholder owner number "ERRO00-0000" with owner prefix "MA"
                        ' and access level "5".
                        _OwnerNumber = "ERRO00-0000"
                        ' Count comes from funFixCount here, whereas the empty-stamp branch sets
                        ' it to 0.
                        _Count = funFixCount()
                        _Type = "Sea"
                        _OwnerPrefix = "MA"

                        _OwnerAccessLevel = "5"

                        ' This read of the current user has no fallback, so a failure jumps to the
                        ' Catch and leaves every field after it at its type default.
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel

                        _LocationControl = "M"

                        _IsNew = True
                        _IsEdited = False
                        _IsCompleted = False
                        _IsMACompleted = False
                        _IsCECompleted = False
                        _IsCOCompleted = False
                        _IsDeleted = False
                        _DateBegin = Date.Today
                        _DateEnd = Date.Today
                        _TimeZone = 0
                        _HourBegin = ""
                        _HourEnd = ""
                        _OwnerVoyageDayNo = 0
                        _ChartererVoyageDayNo = 0
                        ' New items get "-" for the weather texts and "-none-" for port and anchor
                        ' names, while a null loaded column gives "".
                        _WeatherGeneral = "-"
                        _WeatherWind = "-"
                        _WeatherWindForce = 0
                        _WeatherHullDirection = "-"
                        _WeatherSeaState = 0
                        _HourEOSP = ""
                        _HourCOSP = ""
                        _HourBerthed = ""
                        _HourUnberthed = ""
                        _HourNOR = ""
                        _Distance = 0
                        _PilotsNo = 0
                        _TugsNo = 0
                        _PortName = "-none-"
                        _PortCode = ""
                        _NextPortName = "-none-"
                        _NextPortETA = Date.Today
                        ' NextPortDistance is text, so its default is the string "0".
                        _NextPortDistance = "0"
                        _AnchorOperation = "-none-"
                        _HourAnchor = ""
                        _CommentsMA = ""
                        _CommentsCE = ""
                        _CommentsCO = ""
                        _DateDiscBegin = Date.Today
                        _DateDiscEnd = Date.Today
                        _DateLoadBegin = Date.Today
                        _DateLoadEnd = Date.Today
                        _HourDiscBegin = ""
                        _HourDiscEnd = ""
                        _HourLoadBegin = ""
                        _HourLoadEnd = ""
                        _GarbageDischarged = 0
                        _FWSupplied = 0
                        _FWOnBoard = 0

                        _TotalCargoOnBoard = 0
                        _DWTCarried = 0
                        _WaterDensity = 1

                        _FreeDWT = 0
                        _FreeVolume = 0
                        _DraftAFT = 0
                        _DraftFWD = 0

                        _ExtraDataMA1 = ""
                        _ExtraDataMA2 = ""
                        _ExtraDataCE1 = 0
                        _ExtraDataCE2 = 0
                        _ExtraDataCO1 = ""
                        _ExtraDataCO2 = ""

                        ' The weather factor stays 0 even though the type is "Sea", because
                        ' funFixWeatherFactor is not called on this path.
                        _WeatherFactor = 0
                        _TimeType = "LT"

                        ' The new-item overloads also receive the owner number and type, so they
                        ' must be called after those fields are set above.
                        If UploadData = True Then

                            ' EnginesMatrix has to be created before FuelsOperations, which
                            ' receives it as an argument.
                            EnginesMatrix = New clsEngineDevices(_ConnectionString)
                            FuelsMatrix = New clsFuels(_ConnectionString)
                            OilsMatrix = New clsOils(_ConnectionString)
                            CargoesMatrix = New clsCargoes(_ConnectionString)

                            DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)

                            ' FuelsOperations is the only collection that is given the engines
                            ' matrix.
                            FuelsOperations = New clsDRFuelsOperations(EnginesMatrix, _ItemStamp, _OwnerNumber, _Type, _ConnectionString)
                            FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, True)
                            FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, True)

                            OilsOperations = New clsDROilsOperations(_ItemStamp, _OwnerNumber, _Type, _ConnectionString)
                            OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, True)
                            OilsSurveys = New clsDROilsSurveys(_ItemStamp, _ConnectionString, True)

                            ' The cargo operations receive the placeholder owner number and "Sea"
                            ' type set above, together with the "D" or "L" direction.
                            CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "D", _Type, _ConnectionString)
                            CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "L", _Type, _ConnectionString)

                            ' Stoppages is built with False on this path, unlike the True used
                            ' when the row was found.
                            Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, False)

                        End If

                    End If

                Catch ex As Exception
                    ' Errors are shown in a DevExpress message box and not rethrown, so the caller
                    ' still gets an object that may be only partly filled.
                    Call XtraMessageBox.Show(ex.Message.ToString, "clsDRItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' The reader is closed before its connection; the Nothing check covers a
                    ' failure before ExecuteReader returned.
                    If SQLDataReader IsNot Nothing Then Call SQLDataReader.Close()
                    Call SQLConnection.Close()
                End Try
            End If
        Else
            ' With no stamp given, a new GUID string becomes the stamp, so the item cannot match
            ' an existing row.
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = DatabaseConnectionString
            _OwnerNumber = "ERRO00-0000"
            ' Count starts at 0 here rather than coming from funFixCount as on the missing-row
            ' path.
            _Count = 0
            _Type = "Sea"
            _OwnerPrefix = "MA"

            _OwnerAccessLevel = "5"

            ' This code is outside any Try, so a missing or too-short login throws straight out of
            ' the constructor to the caller.
            _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
            _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel

            _LocationControl = "M"

            ' Apart from the stamp and Count, the defaults below match the missing-row branch
            ' value for value.
            _IsNew = True
            _IsEdited = False
            _IsCompleted = False
            _IsMACompleted = False
            _IsCECompleted = False
            _IsCOCompleted = False
            _IsDeleted = False
            _DateBegin = Date.Today
            _DateEnd = Date.Today
            _TimeZone = 0
            _HourBegin = ""
            _HourEnd = ""
            _OwnerVoyageDayNo = 0
            _ChartererVoyageDayNo = 0
            _WeatherGeneral = "-"
            _WeatherWind = "-"
            _WeatherWindForce = 0
            _WeatherHullDirection = "-"
            _WeatherSeaState = 0
            _HourEOSP = ""
            _HourCOSP = ""
            _HourBerthed = ""
            _HourUnberthed = ""
            _HourNOR = ""
            _Distance = 0
            _PilotsNo = 0
            _TugsNo = 0
            _PortName = "-none-"
            _PortCode = ""
            _NextPortName = "-none-"
            _NextPortETA = Date.Today
            _NextPortDistance = "0"
            _AnchorOperation = "-none-"
            _HourAnchor = ""
            _CommentsMA = ""
            _CommentsCE = ""
            _CommentsCO = ""
            _DateDiscBegin = Date.Today
            _DateDiscEnd = Date.Today
            _DateLoadBegin = Date.Today
            _DateLoadEnd = Date.Today
            _HourDiscBegin = ""
            _HourDiscEnd = ""
            _HourLoadBegin = ""
            _HourLoadEnd = ""
            _GarbageDischarged = 0
            _FWSupplied = 0

            _FWOnBoard = 0
            _TotalCargoOnBoard = 0
            _DWTCarried = 0
            _WaterDensity = 1

            _FreeDWT = 0
            _FreeVolume = 0
            _DraftAFT = 0
            _DraftFWD = 0

            _ExtraDataMA1 = ""
            _ExtraDataMA2 = ""
            _ExtraDataCE1 = 0
            _ExtraDataCE2 = 0
            _ExtraDataCO1 = ""
            _ExtraDataCO2 = ""

            _WeatherFactor = 0
            _TimeType = "LT"
            ' Child collections are built the same way as in the missing-row branch, using the new
            ' GUID stamp.
            If UploadData = True Then

                EnginesMatrix = New clsEngineDevices(_ConnectionString)
                FuelsMatrix = New clsFuels(_ConnectionString)
                OilsMatrix = New clsOils(_ConnectionString)
                CargoesMatrix = New clsCargoes(_ConnectionString)

                DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)

                ' As in the missing-row branch, EnginesMatrix is created first because
                ' FuelsOperations takes it.
                FuelsOperations = New clsDRFuelsOperations(EnginesMatrix, _ItemStamp, _OwnerNumber, _Type, _ConnectionString)
                FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, True)
                FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, True)

                OilsOperations = New clsDROilsOperations(_ItemStamp, _OwnerNumber, _Type, _ConnectionString)
                OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, True)
                OilsSurveys = New clsDROilsSurveys(_ItemStamp, _ConnectionString, True)

                ' Both cargo directions are built from one class, told apart by "D" and "L".
                CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "D", _Type, _ConnectionString)
                CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "L", _Type, _ConnectionString)

                ' Stoppages again receives False for a new item.
                Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, False)


            End If


        End If

    End Sub

End Class
