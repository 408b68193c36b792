' Fills this clsDRItem from the DRItems row whose ItemStamp matches, or sets it up as a new item
' with default values when no stamp is given or no row is found. LoadByItemStamp takes one of
' three paths. With a found row, each column is copied into its backing field and database nulls
' are replaced with defaults. With a missing row, the requested stamp is kept but defaults are
' filled in and the item is marked new. With an empty stamp, a GUID stamp is generated and the
' same defaults are filled in. Each of these paths then builds the child collections from the
' stamp and connection string, so both must be set before that point. The opener prefix and access
' level come from the current user on frmZALVINIA.ZALVINIA in each path, whatever the stored owner
' values are.
Imports System.Data.SqlClient
Partial Public Class clsDRItem
    Implements IDisposable

#Region "PROPERTIES"

#End Region

    ''' <summary>
    ''' Loads or initialises this instance in place and returns nothing. Errors raised while
    ''' querying or reading are shown in a message box instead of being rethrown, so a caller cannot
    ''' tell from the call alone whether the load succeeded.
    ''' </summary>
    Public Sub LoadByItemStamp(DRItemItemStamp As String, DatabaseConnectionString As String)

        ' VB string comparison treats Nothing as equal to "", so a Nothing stamp and an empty
        ' stamp both skip the query and go to the new-item branch at the end.
        If DRItemItemStamp <> "" Then

            ' The stamp given here is the one the not-found branch keeps, unlike the empty-stamp
            ' branch, which generates its own.
            _ItemStamp = DRItemItemStamp
            _ConnectionString = DatabaseConnectionString

            ' Both fields are stored before this check. With an empty or Nothing connection
            ' string, the method therefore ends having changed only the stamp and the connection
            ' string, and every other field and child collection keeps its previous value.
            If ConnectionString <> "" Then

                ' The connection and command are created outside the Try so that the Finally can
                ' close the connection. Opening happens inside the Try so that a connection
                ' failure reaches the message box.
                Dim mySQLConnection = New SqlConnection(ConnectionString)
                Dim mySQLQuery = "SELECT * FROM DRItems " &
                                 "WHERE ItemStamp=@ItemStamp"
                Dim mySQLCommand = New SqlCommand(mySQLQuery, mySQLConnection)

                ' The stamp is sent as a parameter, not concatenated into the SQL text.
                ' AddWithValue infers the parameter type from the .NET String.
                mySQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try

                    mySQLConnection.Open()

                    ' Columns are looked up by name below, and the query selects *. A column
                    ' missing from DRItems makes the reader's indexer throw
                    ' IndexOutOfRangeException, which lands in the Catch.
                    Dim myReader = mySQLCommand.ExecuteReader
                    ' Only the first returned row is used, so if several rows share the stamp the
                    ' rest are ignored. Read returning False means no row matched, and the Else
                    ' branch applies the new-item defaults.
                    If myReader.Read() Then
                        ' Each column follows the same pattern: DBNull gives a default, otherwise
                        ' the value is copied. Text columns go through ToString. Numeric, Boolean
                        ' and date columns are assigned directly and rely on the stored type
                        ' converting to the field's type. A failed conversion stops reading at
                        ' that column, so later fields keep their previous values and the child
                        ' collections are not rebuilt.
                        If myReader("OwnerNumber") Is DBNull.Value Then
                            _OwnerNumber = ""
                        Else
                            _OwnerNumber = myReader("OwnerNumber").ToString
                        End If
                        ' A null Count is not set to zero but obtained from funFixCount, the same
                        ' source the not-found branch uses.
                        If myReader("Count") Is DBNull.Value Then
                            _Count = funFixCount()
                        Else
                            _Count = myReader("Count")
                        End If
                        If myReader("Type") Is DBNull.Value Then
                            _Type = ""
                        Else
                            _Type = myReader("Type").ToString
                        End If
                        ' A null owner prefix falls back to the first two characters of the
                        ' current user's login, and a null access level falls back to that user's
                        ' level, so a row without owner data takes on the owner data of whoever
                        ' loads it. Substring(0, 2) needs a login of at least two characters; a
                        ' shorter login throws here and is reported by the Catch.
                        If myReader("OwnerPrefix") Is DBNull.Value Then
                            _OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Else
                            _OwnerPrefix = myReader("OwnerPrefix").ToString
                        End If
                        If myReader("OwnerAccessLevel") Is DBNull.Value Then
                            _OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Else
                            _OwnerAccessLevel = myReader("OwnerAccessLevel").ToString
                        End If

                        ' The completion flags default to False when null, so a row with unset
                        ' flags loads as not completed at any stage.
                        If myReader("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = myReader("IsCompleted")
                        End If
                        If myReader("IsMACompleted") Is DBNull.Value Then
                            _IsMACompleted = False
                        Else
                            _IsMACompleted = myReader("IsMACompleted")
                        End If
                        If myReader("IsCECompleted") Is DBNull.Value Then
                            _IsCECompleted = False
                        Else
                            _IsCECompleted = myReader("IsCECompleted")
                        End If
                        If myReader("IsCOCompleted") Is DBNull.Value Then
                            _IsCOCompleted = False
                        Else
                            _IsCOCompleted = myReader("IsCOCompleted")
                        End If

                        ' A row is loaded whatever its IsDeleted value; nothing here skips a row
                        ' whose IsDeleted is True.
                        If myReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = myReader("IsDeleted")
                        End If

                        ' Null dates default to today, not to any of the row's other dates. For
                        ' example, a row with DateBegin set to a future day and DateEnd null ends
                        ' with DateEnd = Date.Today, which is earlier than DateBegin.
                        If myReader("DateBegin") Is DBNull.Value Then
                            _DateBegin = Date.Today
                        Else
                            _DateBegin = myReader("DateBegin")
                        End If

                        If myReader("DateEnd") Is DBNull.Value Then
                            _DateEnd = Date.Today
                        Else
                            _DateEnd = myReader("DateEnd")
                        End If

                        ' Numeric columns such as TimeZone default to 0 when null.
                        If myReader("TimeZone") Is DBNull.Value Then
                            _TimeZone = 0
                        Else
                            _TimeZone = myReader("TimeZone")
                        End If

                        ' Hour values are held as strings, so a null hour becomes an empty string
                        ' rather than a time value, and HourBegin may therefore be "".
                        If myReader("HourBegin") Is DBNull.Value Then
                            _HourBegin = ""
                        Else
                            _HourBegin = myReader("HourBegin").ToString
                        End If
                        If myReader("HourEnd") Is DBNull.Value Then
                            _HourEnd = ""
                        Else
                            _HourEnd = myReader("HourEnd").ToString
                        End If

                        ' Both voyage day numbers default to 0 when null, the same value the
                        ' new-item branches use.
                        If myReader("OwnerVoyageDayNo") Is DBNull.Value Then
                            _OwnerVoyageDayNo = 0
                        Else
                            _OwnerVoyageDayNo = myReader("OwnerVoyageDayNo")
                        End If
                        If myReader("ChartererVoyageDayNo") Is DBNull.Value Then
                            _ChartererVoyageDayNo = 0
                        Else
                            _ChartererVoyageDayNo = myReader("ChartererVoyageDayNo")
                        End If

                        If myReader("WeatherGeneral") Is DBNull.Value Then
                            _WeatherGeneral = ""
                        Else
                            _WeatherGeneral = myReader("WeatherGeneral").ToString
                        End If
                        If myReader("WeatherWind") Is DBNull.Value Then
                            _WeatherWind = ""
                        Else
                            _WeatherWind = myReader("WeatherWind").ToString
                        End If
                        If myReader("WeatherWindForce") Is DBNull.Value Then
                            _WeatherWindForce = 0
                        Else
                            _WeatherWindForce = myReader("WeatherWindForce")
                        End If
                        If myReader("WeatherHullDirection") Is DBNull.Value Then
                            _WeatherHullDirection = ""
                        Else
                            _WeatherHullDirection = myReader("WeatherHullDirection").ToString
                        End If
                        If myReader("WeatherSeaState") Is DBNull.Value Then
                            _WeatherSeaState = 0
                        Else
                            _WeatherSeaState = myReader("WeatherSeaState")
                        End If

                        If myReader("HourEOSP") Is DBNull.Value Then
                            _HourEOSP = ""
                        Else
                            _HourEOSP = myReader("HourEOSP").ToString
                        End If
                        If myReader("HourCOSP") Is DBNull.Value Then
                            _HourCOSP = ""
                        Else
                            _HourCOSP = myReader("HourCOSP").ToString
                        End If
                        If myReader("HourBerthed") Is DBNull.Value Then
                            _HourBerthed = ""
                        Else
                            _HourBerthed = myReader("HourBerthed").ToString
                        End If
                        If myReader("HourUnberthed") Is DBNull.Value Then
                            _HourUnberthed = ""
                        Else
                            _HourUnberthed = myReader("HourUnberthed").ToString
                        End If
                        If myReader("HourNOR") Is DBNull.Value Then
                            _HourNOR = ""
                        Else
                            _HourNOR = myReader("HourNOR").ToString
                        End If

                        If myReader("Distance") Is DBNull.Value Then
                            _Distance = 0
                        Else
                            _Distance = myReader("Distance")
                        End If
                        If myReader("PilotsNo") Is DBNull.Value Then
                            _PilotsNo = 0
                        Else
                            _PilotsNo = myReader("PilotsNo")
                        End If
                        If myReader("TugsNo") Is DBNull.Value Then
                            _TugsNo = 0
                        Else
                            _TugsNo = myReader("TugsNo")
                        End If

                        ' A null PortName becomes "" here, whereas the new-item branches use
                        ' "-none-". A comparison against "-none-" therefore does not match a
                        ' loaded row whose port is null.
                        If myReader("PortName") Is DBNull.Value Then
                            _PortName = ""
                        Else
                            _PortName = myReader("PortName").ToString
                        End If

                        ' The port code is read from the column DRI_PortPrefix, not from a column
                        ' named PortCode, so renaming either the column or the field means
                        ' changing this line.
                        If myReader("DRI_PortPrefix") Is DBNull.Value Then
                            _PortCode = ""
                        Else
                            _PortCode = myReader("DRI_PortPrefix").ToString
                        End If

                        If myReader("NextPortName") Is DBNull.Value Then
                            _NextPortName = ""
                        Else
                            _NextPortName = myReader("NextPortName").ToString
                        End If
                        If myReader("NextPortETA") Is DBNull.Value Then
                            _NextPortETA = Date.Today
                        Else
                            _NextPortETA = myReader("NextPortETA")
                        End If
                        ' NextPortDistance is held as text. A null gives "" here but "0" in the
                        ' new-item branches.
                        If myReader("NextPortDistance") Is DBNull.Value Then
                            _NextPortDistance = ""
                        Else
                            _NextPortDistance = myReader("NextPortDistance").ToString
                        End If

                        If myReader("AnchorOperation") Is DBNull.Value Then
                            _AnchorOperation = ""
                        Else
                            _AnchorOperation = myReader("AnchorOperation").ToString
                        End If
                        If myReader("HourAnchor") Is DBNull.Value Then
                            _HourAnchor = ""
                        Else
                            _HourAnchor = myReader("HourAnchor").ToString
                        End If

                        ' Each of the three comment groups defaults to "" when null, as in the
                        ' new-item branches.
                        If myReader("CommentsMA") Is DBNull.Value Then
                            _CommentsMA = ""
                        Else
                            _CommentsMA = myReader("CommentsMA").ToString
                        End If
                        If myReader("CommentsCE") Is DBNull.Value Then
                            _CommentsCE = ""
                        Else
                            _CommentsCE = myReader("CommentsCE").ToString
                        End If
                        If myReader("CommentsCO") Is DBNull.Value Then
                            _CommentsCO = ""
                        Else
                            _CommentsCO = myReader("CommentsCO").ToString
                        End If

                        ' The discharge and load dates follow the same rule as DateBegin: each
                        ' null date becomes today on its own, independent of its partner date.
                        If myReader("DateDiscBegin") Is DBNull.Value Then
                            _DateDiscBegin = Date.Today
                        Else
                            _DateDiscBegin = myReader("DateDiscBegin")
                        End If

                        If myReader("DateDiscEnd") Is DBNull.Value Then
                            _DateDiscEnd = Date.Today
                        Else
                            _DateDiscEnd = myReader("DateDiscEnd")
                        End If

                        If myReader("DateLoadBegin") Is DBNull.Value Then
                            _DateLoadBegin = Date.Today
                        Else
                            _DateLoadBegin = myReader("DateLoadBegin")
                        End If

                        If myReader("DateLoadEnd") Is DBNull.Value Then
                            _DateLoadEnd = Date.Today
                        Else
                            _DateLoadEnd = myReader("DateLoadEnd")
                        End If

                        If myReader("HourDiscBegin") Is DBNull.Value Then
                            _HourDiscBegin = ""
                        Else
                            _HourDiscBegin = myReader("HourDiscBegin").ToString
                        End If
                        If myReader("HourDiscEnd") Is DBNull.Value Then
                            _HourDiscEnd = ""
                        Else
                            _HourDiscEnd = myReader("HourDiscEnd").ToString
                        End If
                        If myReader("HourLoadBegin") Is DBNull.Value Then
                            _HourLoadBegin = ""
                        Else
                            _HourLoadBegin = myReader("HourLoadBegin").ToString
                        End If
                        If myReader("HourLoadEnd") Is DBNull.Value Then
                            _HourLoadEnd = ""
                        Else
                            _HourLoadEnd = myReader("HourLoadEnd").ToString
                        End If

                        If myReader("GarbageDischarged") Is DBNull.Value Then
                            _GarbageDischarged = 0
                        Else
                            _GarbageDischarged = myReader("GarbageDischarged")
                        End If

                        If myReader("FWSupplied") Is DBNull.Value Then
                            _FWSupplied = 0
                        Else
                            _FWSupplied = myReader("FWSupplied")
                        End If
                        If myReader("FWOnBoard") Is DBNull.Value Then
                            _FWOnBoard = 0
                        Else
                            _FWOnBoard = myReader("FWOnBoard")
                        End If

                        ' The DRI_-prefixed columns feed fields whose names drop the prefix, so
                        ' DRI_TotalCargoOnBoard fills _TotalCargoOnBoard and DRI_DWTCarried fills
                        ' _DWTCarried.
                        If myReader("DRI_TotalCargoOnBoard") Is DBNull.Value Then
                            _TotalCargoOnBoard = 0
                        Else
                            _TotalCargoOnBoard = myReader("DRI_TotalCargoOnBoard")
                        End If
                        If myReader("DRI_DWTCarried") Is DBNull.Value Then
                            _DWTCarried = 0
                        Else
                            _DWTCarried = myReader("DRI_DWTCarried")
                        End If
                        ' Water density defaults to 1.0 rather than 0, the same value the new-item
                        ' branches set.
                        If myReader("DRI_WaterDensity") Is DBNull.Value Then
                            _WaterDensity = 1.0
                        Else
                            _WaterDensity = myReader("DRI_WaterDensity")
                        End If
                        If myReader("FreeDWT") Is DBNull.Value Then
                            _FreeDWT = 0
                        Else
                            _FreeDWT = myReader("FreeDWT")
                        End If
                        If myReader("FreeVolume") Is DBNull.Value Then
                            _FreeVolume = 0
                        Else
                            _FreeVolume = myReader("FreeVolume")
                        End If
                        If myReader("DraftAFT") Is DBNull.Value Then
                            _DraftAFT = 0
                        Else
                            _DraftAFT = myReader("DraftAFT")
                        End If
                        If myReader("DraftFWD") Is DBNull.Value Then
                            _DraftFWD = 0
                        Else
                            _DraftFWD = myReader("DraftFWD")
                        End If

                        ' The extras differ by group. The MA and CO extras are read as text and
                        ' default to "", while ExtraDataCE1 and ExtraDataCE2 are assigned without
                        ' ToString and default to 0.
                        If myReader("ExtraDataMA1") Is DBNull.Value Then
                            _ExtraDataMA1 = ""
                        Else
                            _ExtraDataMA1 = myReader("ExtraDataMA1").ToString
                        End If
                        If myReader("ExtraDataMA2") Is DBNull.Value Then
                            _ExtraDataMA2 = ""
                        Else
                            _ExtraDataMA2 = myReader("ExtraDataMA2").ToString
                        End If
                        If myReader("ExtraDataCE1") Is DBNull.Value Then
                            _ExtraDataCE1 = 0
                        Else
                            _ExtraDataCE1 = myReader("ExtraDataCE1")
                        End If
                        If myReader("ExtraDataCE2") Is DBNull.Value Then
                            _ExtraDataCE2 = 0
                        Else
                            _ExtraDataCE2 = myReader("ExtraDataCE2")
                        End If
                        If myReader("ExtraDataCO1") Is DBNull.Value Then
                            _ExtraDataCO1 = ""
                        Else
                            _ExtraDataCO1 = myReader("ExtraDataCO1").ToString
                        End If
                        If myReader("ExtraDataCO2") Is DBNull.Value Then
                            _ExtraDataCO2 = ""
                        Else
                            _ExtraDataCO2 = myReader("ExtraDataCO2").ToString
                        End If

                        ' A null time type defaults to "LT", matching the new-item branches.
                        If myReader("DRI_TimeType") Is DBNull.Value Then
                            _TimeType = "LT"
                        Else
                            _TimeType = myReader("DRI_TimeType").ToString
                        End If


                        ' The opener prefix and access level are taken from the current user,
                        ' never from the row, so they reflect who is loading the item while the
                        ' owner fields reflect the row. The two-character login requirement
                        ' applies here as well.
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel

                        ' LocationControl is set to "M" in all three paths, independent of the
                        ' row.
                        _LocationControl = "M"

                        ' A row was found, so the item is marked as existing and unchanged.
                        _IsNew = False
                        _IsEdited = False


                        ' The child collections are built only after every column has been read,
                        ' so a failure while reading any column leaves them as they were before
                        ' the call. The four matrices take only the connection string.
                        EnginesMatrix = New clsEngineDevices(_ConnectionString)
                        FuelsMatrix = New clsFuels(_ConnectionString)
                        OilsMatrix = New clsOils(_ConnectionString)
                        CargoesMatrix = New clsCargoes(_ConnectionString)

                        DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)

                        ' For an existing item, the operations, deliveries and surveys are built
                        ' with the constructors taking the stamp, the connection string and False.
                        ' The new-item branches use different overloads for the three operations
                        ' lists.
                        FuelsOperations = New clsDRFuelsOperations(_ItemStamp, _ConnectionString, False)
                        FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, False)
                        FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, False)

                        OilsOperations = New clsDROilsOperations(_ItemStamp, _ConnectionString, False)
                        OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, False)
                        OilsSurveys = New clsDROilsSurveys(_ItemStamp, _ConnectionString, False)

                        ' Discharging and loading operations share one class and are told apart by
                        ' the "D" or "L" argument.
                        CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, "D", _ConnectionString, False)
                        CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, "L", _ConnectionString, False)

                        Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, False)

                    Else

                        ' No row matched the stamp, so the item is prepared as new under the
                        ' requested stamp, with owner number "ERRO00-0000", type "Sea", owner
                        ' prefix "MA" and owner access level "5". Count comes from funFixCount
                        ' here, whereas the empty-stamp branch sets it to 0.
                        _OwnerNumber = "ERRO00-0000"
                        _Count = funFixCount()
                        _Type = "Sea"

                        _OwnerPrefix = "MA"
                        _OwnerAccessLevel = "5"
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel

                        _LocationControl = "M"

                        ' IsNew is True even though the stamp came from the caller, because no
                        ' stored row matched it.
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

                        _WeatherGeneral = ""
                        _WeatherWind = ""
                        _WeatherWindForce = 0
                        _WeatherHullDirection = ""
                        _WeatherSeaState = 0

                        _HourEOSP = ""
                        _HourCOSP = ""
                        _HourBerthed = ""
                        _HourUnberthed = ""
                        _HourNOR = ""

                        _Distance = 0.0
                        _PilotsNo = 0
                        _TugsNo = 0

                        ' New items get "-none-" for both port names and "0" for the next-port
                        ' distance, values that a loaded row with null columns never receives.
                        _PortName = "-none-"
                        _PortCode = ""
                        _NextPortName = "-none-"
                        _NextPortETA = Date.Today
                        _NextPortDistance = "0"

                        _AnchorOperation = ""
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
                        _WaterDensity = 1.0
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

                        _TimeType = "LT"

                        EnginesMatrix = New clsEngineDevices(_ConnectionString)
                        FuelsMatrix = New clsFuels(_ConnectionString)
                        OilsMatrix = New clsOils(_ConnectionString)
                        CargoesMatrix = New clsCargoes(_ConnectionString)

                        DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)

                        ' The new-item overloads for fuel, oil and cargo operations take the owner
                        ' number and type, so _OwnerNumber and _Type must already be set above.
                        ' FuelsOperations also receives EnginesMatrix, which is why the matrices
                        ' are created first.
                        FuelsOperations = New clsDRFuelsOperations(EnginesMatrix, _ItemStamp, _OwnerNumber, _Type, _ConnectionString)
                        FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, False)
                        FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, False)

                        OilsOperations = New clsDROilsOperations(_ItemStamp, _OwnerNumber, _Type, _ConnectionString)
                        OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, False)
                        OilsSurveys = New clsDROilsSurveys(_ItemStamp, _ConnectionString, False)

                        CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "D", _Type, _ConnectionString)
                        CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "L", _Type, _ConnectionString)

                        Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, False)

                    End If

                    ' On success the reader and connection are closed here. If anything above
                    ' throws, these lines are skipped and only the Finally closes the connection.
                    myReader.Close()
                    mySQLConnection.Close()

                Catch ex As Exception

                    ' The error is shown to the user and swallowed. The instance may be partly
                    ' loaded, with fields up to the failing column updated and the rest unchanged.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString,
                                                               "clsDRItem_LoadByItemStamp",
                                                               MessageBoxButtons.OK,
                                                               MessageBoxIcon.Error)

                Finally

                    ' This runs on both success and failure. On the success path the connection is
                    ' already closed, and a second Close has no further effect.
                    mySQLConnection.Close()

                End Try

            End If

        Else

            ' No stamp was given, so a new GUID string becomes the stamp and each call on this
            ' path yields a distinct stamp. It is assigned before the child collections that
            ' receive it. This branch runs outside any Try, so an exception here, such as from
            ' Substring or a child constructor, propagates to the caller.
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = DatabaseConnectionString

            _OwnerNumber = "ERRO00-0000"
            ' Count is 0 on this path, not the funFixCount value used when a given stamp finds no
            ' row.
            _Count = 0
            _Type = "Sea"

            _OwnerPrefix = "MA"
            _OwnerAccessLevel = "5"
            ' The opener fields come from the current user, as in the other paths, and need a
            ' login of at least two characters.
            _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
            _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel

            _LocationControl = "M"

            ' The item is marked new and unedited, as in the not-found branch.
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

            _WeatherGeneral = ""
            _WeatherWind = ""
            _WeatherWindForce = 0
            _WeatherHullDirection = ""
            _WeatherSeaState = 0

            _HourEOSP = ""
            _HourCOSP = ""
            _HourBerthed = ""
            _HourUnberthed = ""
            _HourNOR = ""

            _Distance = 0.0
            _PilotsNo = 0
            _TugsNo = 0

            _PortName = "-none-"
            _PortCode = ""
            _NextPortName = "-none-"
            _NextPortETA = Date.Today
            _NextPortDistance = "0"

            _AnchorOperation = ""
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
            _WaterDensity = 1.0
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

            _TimeType = "LT"

            ' The construction order matches the not-found branch: the matrices first, then the
            ' collections that take the stamp, owner number and type set above.
            EnginesMatrix = New clsEngineDevices(_ConnectionString)
            FuelsMatrix = New clsFuels(_ConnectionString)
            OilsMatrix = New clsOils(_ConnectionString)
            CargoesMatrix = New clsCargoes(_ConnectionString)

            DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)

            FuelsOperations = New clsDRFuelsOperations(EnginesMatrix, _ItemStamp, _OwnerNumber, _Type, _ConnectionString)
            FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, False)
            FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, False)

            OilsOperations = New clsDROilsOperations(_ItemStamp, _OwnerNumber, _Type, _ConnectionString)
            OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, False)
            OilsSurveys = New clsDROilsSurveys(_ItemStamp, _ConnectionString, False)

            ' These are the same two cargo operation lists as in the other paths, distinguished by
            ' "D" and "L" and built here with the new-item overload.
            CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "D", _Type, _ConnectionString)
            CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "L", _Type, _ConnectionString)

            Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, False)

        End If


    End Sub
End Class
