' Builds one clsDRItem either from a single DRItems row or as a blank item with fixed defaults. A
' non-empty stamp runs a parameterised SELECT by ItemStamp. If a row comes back, each column is
' copied into its backing field, with a fallback value when the column is NULL. If no row comes
' back, the stamp is kept and the item is filled with defaults and flagged as new. An empty stamp
' gets a fresh GUID and the same defaults. The three populated branches then build the four lookup
' matrices from the connection string, and unless IsFromExport is set, the per-item child
' collections keyed on the stamp.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class clsDRItem
    Implements IDisposable

    ''' <summary>
    ''' The constructor has three outcomes: loaded from an existing row (IsNew False), stamp given
    ''' but no matching row (IsNew True, stamp kept), or no stamp (IsNew True, new GUID).
    ''' IsFromExport skips the per-item child collections. LoadDeleted is only forwarded to child
    ''' collections created through the overloads that accept it.
    ''' </summary>
    Public Sub New(ByVal DRItemItemStamp As String, ByVal DatabaseConnectionString As String, Optional IsFromExport As Boolean = False, Optional LoadDeleted As Boolean = False)
        MyBase.New()

        ' A Nothing stamp compares equal to "" under Visual Basic string comparison, so it also
        ' takes the blank-item branch below.
        If DRItemItemStamp <> "" Then
            ' The stamp and connection string are stored before any database work, so they keep
            ' their values even if the read later fails and the error is swallowed by the Catch.
            Me._ItemStamp = DRItemItemStamp
            Me._ConnectionString = DatabaseConnectionString

            ' The database read, and everything that follows it, runs only when ConnectionString
            ' is non-empty.
            If Me.ConnectionString <> "" Then
                Dim ConS As String = Me.ConnectionString
                ' The connection is created here but only opened inside the Try, so a bad
                ' connection string or an unreachable server is reported by the Catch below rather
                ' than escaping to the caller.
                Dim MyCon As New SqlConnection(ConS)
                Dim mySQLString As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
                Dim myCom As New SqlCommand(mySQLString, MyCon)
                Dim myReader As SqlDataReader = Nothing

                ' The stamp is sent as a parameter rather than concatenated into the SQL text.
                ' AddWithValue infers the parameter type from the .NET String value.
                myCom.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    MyCon.Open()
                    ' SELECT * is used and every column is read by name, so the column order in
                    ' the table does not matter. A column name missing from the result raises
                    ' IndexOutOfRangeException at that read, which lands in the Catch.
                    myReader = myCom.ExecuteReader()

                    ' Only the first returned row is used. If several rows share the stamp, the
                    ' others are never read.
                    If myReader.Read Then

                        ' Every column below follows the same pattern: DBNull maps to a fixed
                        ' fallback, otherwise the value is converted to the field's type. A failed
                        ' conversion throws into the outer Catch, so fields after the failing
                        ' column keep their type defaults (Nothing, 0, False).
                        If myReader("OwnerNumber") Is DBNull.Value Then
                            Me._OwnerNumber = ""
                        Else
                            ' ToString turns whatever SQL type the column holds into text, so a
                            ' numeric owner number would also load without error.
                            Me._OwnerNumber = myReader("OwnerNumber").ToString()

                        End If
                        If myReader("Count") Is DBNull.Value Then
                            ' A NULL Count is not defaulted to zero. It is computed by
                            ' funFixCount, which runs while the reader is still open and before
                            ' the later fields are loaded.
                            Me._Count = Me.funFixCount()
                        Else
                            ' CInt throws InvalidCastException for text that is not numeric, and
                            ' the outer Catch then ends the load at this column.
                            Me._Count = CInt(myReader("Count"))
                        End If
                        If myReader("Type") Is DBNull.Value Then
                            Me._Type = ""
                        Else
                            Me._Type = myReader("Type").ToString()
                        End If
                        If myReader("OwnerPrefix") Is DBNull.Value Then
                            ' With no stored prefix, the first two characters of the current
                            ' user's login are used. For example, login "abcde" gives "ab".
                            ' Substring(0, 2) throws when the login is shorter than two
                            ' characters, and here that is caught only by the outer Catch.
                            Me._OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Else
                            Me._OwnerPrefix = myReader("OwnerPrefix").ToString()
                        End If
                        If myReader("OwnerAccessLevel") Is DBNull.Value Then
                            ' A missing access level likewise falls back to the current user's
                            ' level instead of a constant.
                            Me._OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Else
                            Me._OwnerAccessLevel = myReader("OwnerAccessLevel").ToString()
                        End If
                        ' The four completion flags default to False when NULL, so an item with no
                        ' stored flags is treated as not completed.
                        If myReader("IsCompleted") Is DBNull.Value Then
                            Me._IsCompleted = False
                        Else
                            Me._IsCompleted = CBool(myReader("IsCompleted"))
                        End If
                        If myReader("IsMACompleted") Is DBNull.Value Then
                            Me._IsMACompleted = False
                        Else
                            Me._IsMACompleted = CBool(myReader("IsMACompleted"))
                        End If
                        If myReader("IsCECompleted") Is DBNull.Value Then
                            Me._IsCECompleted = False
                        Else
                            Me._IsCECompleted = CBool(myReader("IsCECompleted"))
                        End If
                        If myReader("IsCOCompleted") Is DBNull.Value Then
                            Me._IsCOCompleted = False
                        Else
                            Me._IsCOCompleted = CBool(myReader("IsCOCompleted"))
                        End If
                        If myReader("IsDeleted") Is DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            Me._IsDeleted = CBool(myReader("IsDeleted"))
                        End If
                        If myReader("DateBegin") Is DBNull.Value Then
                            ' NULL dates become Date.Today, the day the item is opened at
                            ' midnight, so a date shown for an old item with missing data is the
                            ' opening day and not a stored value.
                            Me._DateBegin = Date.Today
                        Else
                            Me._DateBegin = CDate(myReader("DateBegin"))
                        End If
                        If myReader("DateEnd") Is DBNull.Value Then
                            Me._DateEnd = Date.Today
                        Else
                            Me._DateEnd = CDate(myReader("DateEnd"))
                        End If
                        If myReader("TimeZone") Is DBNull.Value Then
                            ' TimeZone falls back to 0 when NULL, the same value given to new
                            ' items.
                            Me._TimeZone = 0
                        Else
                            Me._TimeZone = CInt(myReader("TimeZone"))
                        End If
                        If myReader("HourBegin") Is DBNull.Value Then
                            Me._HourBegin = ""
                        Else
                            Me._HourBegin = myReader("HourBegin").ToString()
                        End If
                        If myReader("HourEnd") Is DBNull.Value Then
                            Me._HourEnd = ""
                        Else
                            Me._HourEnd = myReader("HourEnd").ToString()
                        End If
                        If myReader("OwnerVoyageDayNo") Is DBNull.Value Then
                            Me._OwnerVoyageDayNo = 0
                        Else
                            Me._OwnerVoyageDayNo = CInt(myReader("OwnerVoyageDayNo"))
                        End If
                        If myReader("ChartererVoyageDayNo") Is DBNull.Value Then
                            Me._ChartererVoyageDayNo = 0
                        Else
                            Me._ChartererVoyageDayNo = CInt(myReader("ChartererVoyageDayNo"))
                        End If
                        If myReader("WeatherGeneral") Is DBNull.Value Then
                            Me._WeatherGeneral = ""
                        Else
                            Me._WeatherGeneral = myReader("WeatherGeneral").ToString()
                        End If
                        If myReader("WeatherWind") Is DBNull.Value Then
                            Me._WeatherWind = ""
                        Else
                            Me._WeatherWind = myReader("WeatherWind").ToString()
                        End If
                        If myReader("WeatherWindForce") Is DBNull.Value Then
                            Me._WeatherWindForce = 0
                        Else
                            Me._WeatherWindForce = CInt(myReader("WeatherWindForce"))
                        End If
                        If myReader("WeatherHullDirection") Is DBNull.Value Then
                            Me._WeatherHullDirection = ""
                        Else
                            Me._WeatherHullDirection = myReader("WeatherHullDirection").ToString()
                        End If
                        If myReader("WeatherSeaState") Is DBNull.Value Then
                            Me._WeatherSeaState = 0
                        Else
                            Me._WeatherSeaState = CInt(myReader("WeatherSeaState"))
                        End If
                        If myReader("HourEOSP") Is DBNull.Value Then
                            Me._HourEOSP = ""
                        Else
                            Me._HourEOSP = myReader("HourEOSP").ToString()
                        End If
                        If myReader("HourCOSP") Is DBNull.Value Then
                            Me._HourCOSP = ""
                        Else
                            Me._HourCOSP = myReader("HourCOSP").ToString()
                        End If
                        If myReader("HourBerthed") Is DBNull.Value Then
                            Me._HourBerthed = ""
                        Else
                            Me._HourBerthed = myReader("HourBerthed").ToString()
                        End If
                        If myReader("HourUnberthed") Is DBNull.Value Then
                            Me._HourUnberthed = ""
                        Else
                            Me._HourUnberthed = myReader("HourUnberthed").ToString()
                        End If
                        If myReader("HourNOR") Is DBNull.Value Then
                            Me._HourNOR = ""
                        Else
                            Me._HourNOR = myReader("HourNOR").ToString()
                        End If
                        If myReader("Distance") Is DBNull.Value Then
                            ' Distance is read as Single through CSng, while NextPortDistance
                            ' further down is kept as text.
                            Me._Distance = 0
                        Else
                            Me._Distance = CSng(myReader("Distance"))
                        End If
                        If myReader("PilotsNo") Is DBNull.Value Then
                            Me._PilotsNo = 0
                        Else
                            Me._PilotsNo = CInt(myReader("PilotsNo"))
                        End If
                        If myReader("TugsNo") Is DBNull.Value Then
                            Me._TugsNo = 0
                        Else
                            Me._TugsNo = CInt(myReader("TugsNo"))
                        End If
                        If myReader("PortName") Is DBNull.Value Then
                            Me._PortName = ""
                        Else
                            Me._PortName = myReader("PortName").ToString()
                        End If
                        ' The DRI_PortPrefix column is stored in _PortCode. Several columns below
                        ' carry the DRI_ prefix while their fields do not.
                        If myReader("DRI_PortPrefix") Is DBNull.Value Then
                            Me._PortCode = ""
                        Else
                            Me._PortCode = myReader("DRI_PortPrefix").ToString()
                        End If
                        If myReader("NextPortName") Is DBNull.Value Then
                            Me._NextPortName = ""
                        Else
                            Me._NextPortName = myReader("NextPortName").ToString()
                        End If
                        If myReader("NextPortETA") Is DBNull.Value Then
                            Me._NextPortETA = Date.Today
                        Else
                            Me._NextPortETA = CDate(myReader("NextPortETA"))
                        End If
                        If myReader("NextPortDistance") Is DBNull.Value Then
                            ' NextPortDistance is text, so a NULL gives "" here, whereas a new
                            ' item gets the string "0".
                            Me._NextPortDistance = ""
                        Else
                            Me._NextPortDistance = myReader("NextPortDistance").ToString()
                        End If
                        If myReader("AnchorOperation") Is DBNull.Value Then
                            Me._AnchorOperation = ""
                        Else
                            Me._AnchorOperation = myReader("AnchorOperation").ToString()
                        End If
                        If myReader("HourAnchor") Is DBNull.Value Then
                            Me._HourAnchor = ""
                        Else
                            Me._HourAnchor = myReader("HourAnchor").ToString()
                        End If
                        If myReader("CommentsMA") Is DBNull.Value Then
                            Me._CommentsMA = ""
                        Else
                            Me._CommentsMA = myReader("CommentsMA").ToString()
                        End If
                        If myReader("CommentsCE") Is DBNull.Value Then
                            Me._CommentsCE = ""
                        Else
                            Me._CommentsCE = myReader("CommentsCE").ToString()
                        End If
                        If myReader("CommentsCO") Is DBNull.Value Then
                            Me._CommentsCO = ""
                        Else
                            Me._CommentsCO = myReader("CommentsCO").ToString()
                        End If
                        If myReader("DateDiscBegin") Is DBNull.Value Then
                            Me._DateDiscBegin = Date.Today
                        Else
                            Me._DateDiscBegin = CDate(myReader("DateDiscBegin"))
                        End If
                        If myReader("DateDiscEnd") Is DBNull.Value Then
                            Me._DateDiscEnd = Date.Today
                        Else
                            Me._DateDiscEnd = CDate(myReader("DateDiscEnd"))
                        End If
                        If myReader("DateLoadBegin") Is DBNull.Value Then
                            Me._DateLoadBegin = Date.Today
                        Else
                            Me._DateLoadBegin = CDate(myReader("DateLoadBegin"))
                        End If
                        If myReader("DateLoadEnd") Is DBNull.Value Then
                            Me._DateLoadEnd = Date.Today
                        Else
                            Me._DateLoadEnd = CDate(myReader("DateLoadEnd"))
                        End If
                        If myReader("HourDiscBegin") Is DBNull.Value Then
                            Me._HourDiscBegin = ""
                        Else
                            Me._HourDiscBegin = myReader("HourDiscBegin").ToString()
                        End If
                        If myReader("HourDiscEnd") Is DBNull.Value Then
                            Me._HourDiscEnd = ""
                        Else
                            Me._HourDiscEnd = myReader("HourDiscEnd").ToString()
                        End If
                        If myReader("HourLoadBegin") Is DBNull.Value Then
                            Me._HourLoadBegin = ""
                        Else
                            Me._HourLoadBegin = myReader("HourLoadBegin").ToString()
                        End If
                        If myReader("HourLoadEnd") Is DBNull.Value Then
                            Me._HourLoadEnd = ""
                        Else
                            Me._HourLoadEnd = myReader("HourLoadEnd").ToString()
                        End If
                        If myReader("GarbageDischarged") Is DBNull.Value Then
                            ' The quantity columns from here to DraftFWD are converted with CSng.
                            ' A NULL gives 0, except water density.
                            Me._GarbageDischarged = 0
                        Else
                            Me._GarbageDischarged = CSng(myReader("GarbageDischarged"))
                        End If
                        If myReader("FWSupplied") Is DBNull.Value Then
                            Me._FWSupplied = 0
                        Else
                            Me._FWSupplied = CSng(myReader("FWSupplied"))
                        End If
                        If myReader("FWOnBoard") Is DBNull.Value Then
                            Me._FWOnBoard = 0
                        Else
                            Me._FWOnBoard = CSng(myReader("FWOnBoard"))
                        End If
                        If myReader("DRI_TotalCargoOnBoard") Is DBNull.Value Then
                            Me._TotalCargoOnBoard = 0
                        Else
                            Me._TotalCargoOnBoard = CSng(myReader("DRI_TotalCargoOnBoard"))
                        End If
                        If myReader("DRI_DWTCarried") Is DBNull.Value Then
                            Me._DWTCarried = 0
                        Else
                            Me._DWTCarried = CSng(myReader("DRI_DWTCarried"))
                        End If
                        If myReader("DRI_WaterDensity") Is DBNull.Value Then
                            ' Water density is the one numeric field whose fallback is 1 rather
                            ' than 0, matching the default used for new items.
                            Me._WaterDensity = 1
                        Else
                            Me._WaterDensity = CSng(myReader("DRI_WaterDensity"))
                        End If
                        If myReader("FreeDWT") Is DBNull.Value Then
                            Me._FreeDWT = 0
                        Else
                            Me._FreeDWT = CSng(myReader("FreeDWT"))
                        End If
                        If myReader("FreeVolume") Is DBNull.Value Then
                            Me._FreeVolume = 0
                        Else
                            Me._FreeVolume = CSng(myReader("FreeVolume"))
                        End If
                        If myReader("DraftAFT") Is DBNull.Value Then
                            Me._DraftAFT = 0
                        Else
                            Me._DraftAFT = CSng(myReader("DraftAFT"))
                        End If
                        If myReader("DraftFWD") Is DBNull.Value Then
                            Me._DraftFWD = 0
                        Else
                            Me._DraftFWD = CSng(myReader("DraftFWD"))
                        End If
                        If myReader("ExtraDataMA1") Is DBNull.Value Then
                            Me._ExtraDataMA1 = ""
                        Else
                            Me._ExtraDataMA1 = myReader("ExtraDataMA1").ToString()
                        End If
                        If myReader("ExtraDataMA2") Is DBNull.Value Then
                            Me._ExtraDataMA2 = ""
                        Else
                            Me._ExtraDataMA2 = myReader("ExtraDataMA2").ToString()
                        End If
                        If myReader("ExtraDataCE1") Is DBNull.Value Then
                            ' ExtraDataCE1 and ExtraDataCE2 are numeric (Single), while the MA and
                            ' CO extra-data fields are strings.
                            Me._ExtraDataCE1 = 0
                        Else
                            Me._ExtraDataCE1 = CSng(myReader("ExtraDataCE1"))
                        End If
                        If myReader("ExtraDataCE2") Is DBNull.Value Then
                            Me._ExtraDataCE2 = 0
                        Else
                            Me._ExtraDataCE2 = CSng(myReader("ExtraDataCE2"))
                        End If
                        If myReader("ExtraDataCO1") Is DBNull.Value Then
                            Me._ExtraDataCO1 = ""
                        Else
                            Me._ExtraDataCO1 = myReader("ExtraDataCO1").ToString()
                        End If
                        If myReader("ExtraDataCO2") Is DBNull.Value Then
                            Me._ExtraDataCO2 = ""
                        Else
                            Me._ExtraDataCO2 = myReader("ExtraDataCO2").ToString()
                        End If


                        ' The weather factor is not read from the table. It is computed only for
                        ' items whose Type is exactly "Sea", and every other type gets 0. The call
                        ' comes after all the columns above have been copied into fields.
                        If Me._Type = "Sea" Then
                            Me._WeatherFactor = Me.funFixWeatherFactor()
                        Else
                            Me._WeatherFactor = 0
                        End If

                        If myReader("DRI_TimeType") Is DBNull.Value Then
                            ' A NULL time type falls back to "LT", the same default given to new
                            ' items.
                            Me._TimeType = "LT"
                        Else
                            Me._TimeType = myReader("DRI_TimeType").ToString()
                        End If

                        ' Opener prefix and access level describe the user opening the item, not
                        ' anything stored. The inner Try makes a failed lookup, such as a login
                        ' shorter than two characters, fall back to fixed values instead of
                        ' aborting the load.
                        Try
                            Me._OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                            Me._OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Catch ex As Exception
                            Me._OpenerPrefix = "AD"
                            Me._OpenerAccessLevel = "9"
                        End Try
                        ' An item read from the table is marked as existing and unedited. These
                        ' flags are set last, after every field has been loaded.
                        Me._LocationControl = "M"
                        Me._IsNew = False
                        Me._IsEdited = False

                        ' The four matrices depend only on the connection string, not on the
                        ' stamp. They are created the same way in all three populated branches,
                        ' including export loads.
                        Me.EnginesMatrix = New clsEngineDevices(Me._ConnectionString)
                        Me.FuelsMatrix = New clsFuels(Me._ConnectionString)
                        Me.OilsMatrix = New clsOils(Me._ConnectionString)
                        Me.CargoesMatrix = New clsCargoes(Me._ConnectionString)

                        ' With IsFromExport set, only the matrices exist and every per-item
                        ' collection below stays Nothing, so code using this object must check for
                        ' that.
                        If IsFromExport = False Then
                            ' DocumentsEnclosed is created without LoadDeleted in every branch.
                            Me.DocumentsEnclosed = New clsDRDocuments(Me._ItemStamp, Me._ConnectionString)
                            ' For a loaded item, the operation, delivery, survey and stoppage
                            ' collections receive LoadDeleted, which lets the caller decide
                            ' whether deleted child rows are included.
                            Me.FuelsOperations = New clsDRFuelsOperations(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.FuelsDeliveries = New clsDRFuelsDeliveries(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.FuelsSurveys = New clsDRFuelsSurveys(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.OilsOperations = New clsDROilsOperations(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.OilsDeliveries = New clsDROilsDeliveries(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.OilsSurveys = New clsDROilsSurveys(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            ' Discharging and loading use the same class and differ only in the
                            ' "D" or "L" argument. This loaded-item overload takes the stamp, the
                            ' letter, the connection string and LoadDeleted.
                            Me.CargoDischargingOperation = New clsDRCargoesOperations(Me._ItemStamp, "D", Me._ConnectionString, LoadDeleted)
                            Me.CargoLoadingOperation = New clsDRCargoesOperations(Me._ItemStamp, "L", Me._ConnectionString, LoadDeleted)
                            Me.Stoppages = New clsDRStoppages(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                        End If

                    Else

                        ' No row matched the stamp. The item is built as new but keeps the
                        ' caller's stamp instead of generating a GUID, so a later save would use
                        ' that stamp.
                        Me._OwnerNumber = "ERRO00-0000"
                        ' Unlike the empty-stamp branch, where Count is set to 0, this branch asks
                        ' funFixCount for the count.
                        Me._Count = Me.funFixCount()
                        Me._Type = "Sea"
                        Me._OwnerPrefix = "MA"
                        Me._OwnerAccessLevel = "5"
                        ' There is no inner Try here, so a login shorter than two characters
                        ' throws into the outer Catch. A message box is shown and the fields after
                        ' this point keep their type defaults.
                        Me._OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Me._OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Me._LocationControl = "M"
                        Me._IsNew = True
                        Me._IsEdited = False
                        Me._IsCompleted = False
                        Me._IsMACompleted = False
                        Me._IsCECompleted = False
                        Me._IsCOCompleted = False
                        Me._IsDeleted = False
                        Me._DateBegin = Date.Today
                        Me._DateEnd = Date.Today
                        Me._TimeZone = 0
                        Me._HourBegin = ""
                        Me._HourEnd = ""
                        Me._OwnerVoyageDayNo = 0
                        Me._ChartererVoyageDayNo = 0
                        ' New items show "-" for the text weather fields and "-none-" for port
                        ' names and anchor operation. Loaded items with NULL columns get ""
                        ' instead.
                        Me._WeatherGeneral = "-"
                        Me._WeatherWind = "-"
                        Me._WeatherWindForce = 0
                        Me._WeatherHullDirection = "-"
                        Me._WeatherSeaState = 0
                        Me._HourEOSP = ""
                        Me._HourCOSP = ""
                        Me._HourBerthed = ""
                        Me._HourUnberthed = ""
                        Me._HourNOR = ""
                        Me._Distance = 0
                        Me._PilotsNo = 0
                        Me._TugsNo = 0
                        Me._PortName = "-none-"
                        Me._PortCode = ""
                        Me._NextPortName = "-none-"
                        Me._NextPortETA = Date.Today
                        Me._NextPortDistance = "0"
                        Me._AnchorOperation = "-none-"
                        Me._HourAnchor = ""
                        Me._CommentsMA = ""
                        Me._CommentsCE = ""
                        Me._CommentsCO = ""
                        Me._DateDiscBegin = Date.Today
                        Me._DateDiscEnd = Date.Today
                        Me._DateLoadBegin = Date.Today
                        Me._DateLoadEnd = Date.Today
                        Me._HourDiscBegin = ""
                        Me._HourDiscEnd = ""
                        Me._HourLoadBegin = ""
                        Me._HourLoadEnd = ""
                        Me._GarbageDischarged = 0
                        Me._FWSupplied = 0
                        Me._FWOnBoard = 0
                        Me._TotalCargoOnBoard = 0
                        Me._DWTCarried = 0
                        ' Water density starts at 1 for new items, the same value used for a NULL
                        ' column.
                        Me._WaterDensity = 1
                        Me._FreeDWT = 0
                        Me._FreeVolume = 0
                        Me._DraftAFT = 0
                        Me._DraftFWD = 0
                        Me._ExtraDataMA1 = ""
                        Me._ExtraDataMA2 = ""
                        Me._ExtraDataCE1 = 0
                        Me._ExtraDataCE2 = 0
                        Me._ExtraDataCO1 = ""
                        Me._ExtraDataCO2 = ""
                        ' A new item's weather factor is always 0 even though its Type is "Sea",
                        ' because funFixWeatherFactor is not called in this branch.
                        Me._WeatherFactor = 0
                        Me._TimeType = "LT"

                        ' EnginesMatrix must be created before FuelsOperations below, because the
                        ' new-item overload of clsDRFuelsOperations receives it as an argument.
                        Me.EnginesMatrix = New clsEngineDevices(Me._ConnectionString)
                        Me.FuelsMatrix = New clsFuels(Me._ConnectionString)
                        Me.OilsMatrix = New clsOils(Me._ConnectionString)
                        Me.CargoesMatrix = New clsCargoes(Me._ConnectionString)

                        If IsFromExport = False Then
                            Me.DocumentsEnclosed = New clsDRDocuments(Me._ItemStamp, Me._ConnectionString)
                            ' New-item child collections use different overloads. Fuel and oil
                            ' operations and both cargo operations receive owner number and Type,
                            ' here "ERRO00-0000" and "Sea", instead of LoadDeleted, so those
                            ' fields must be set first.
                            Me.FuelsOperations = New clsDRFuelsOperations(Me.EnginesMatrix, Me._ItemStamp, Me._OwnerNumber, Me._Type, Me._ConnectionString)
                            Me.FuelsDeliveries = New clsDRFuelsDeliveries(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.FuelsSurveys = New clsDRFuelsSurveys(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.OilsOperations = New clsDROilsOperations(Me._ItemStamp, Me._OwnerNumber, Me._Type, Me._ConnectionString)
                            Me.OilsDeliveries = New clsDROilsDeliveries(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            Me.OilsSurveys = New clsDROilsSurveys(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                            ' In this overload the owner number comes before the "D" or "L" letter
                            ' and Type follows it. The argument order differs from the loaded-item
                            ' overload.
                            Me.CargoDischargingOperation = New clsDRCargoesOperations(Me._ItemStamp, Me._OwnerNumber, "D", Me._Type, Me._ConnectionString)
                            Me.CargoLoadingOperation = New clsDRCargoesOperations(Me._ItemStamp, Me._OwnerNumber, "L", Me._Type, Me._ConnectionString)
                            ' Stoppages for a new item are always created with False, whatever
                            ' LoadDeleted was passed.
                            Me.Stoppages = New clsDRStoppages(Me._ItemStamp, Me._ConnectionString, False)
                        End If


                    End If
                    'Close the reader and the connection.
                    myReader.Close()
                    ' On success the reader and connection are closed here, and the Finally closes
                    ' them again. A second Close on an already closed reader or connection has no
                    ' effect.
                    MyCon.Close()

                Catch ex As Exception
                    ' The exception is shown to the user and not rethrown, so the constructor
                    ' still returns an object. Its fields and collections may be only partly set,
                    ' depending on where the failure occurred.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' The reader is Nothing when Open or ExecuteReader failed, hence the guard.
                    ' The connection is closed unconditionally so it is released on both the
                    ' success and error paths.
                    If myReader IsNot Nothing Then myReader.Close()
                    MyCon.Close()
                End Try
            End If
        Else
            ' An empty stamp creates a brand-new item identified by a GUID in its default
            ' 36-character hyphenated text form. No database query is made in this branch.
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._ConnectionString = DatabaseConnectionString

            Me._OwnerNumber = "ERRO00-0000"
            ' Count is fixed at 0 here, whereas a stamp with no matching row gets funFixCount.
            Me._Count = 0
            Me._Type = "Sea"
            Me._OwnerPrefix = "MA"
            Me._OwnerAccessLevel = "5"
            ' This branch is outside any Try, so a missing current user or a login shorter than
            ' two characters throws straight to the caller of New.
            Me._OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
            Me._OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
            Me._LocationControl = "M"
            Me._IsNew = True
            Me._IsEdited = False
            Me._IsCompleted = False
            Me._IsMACompleted = False
            Me._IsCECompleted = False
            Me._IsCOCompleted = False
            Me._IsDeleted = False
            Me._DateBegin = Date.Today
            Me._DateEnd = Date.Today
            Me._TimeZone = 0
            Me._HourBegin = ""
            Me._HourEnd = ""
            Me._OwnerVoyageDayNo = 0
            Me._ChartererVoyageDayNo = 0
            Me._WeatherGeneral = "-"
            Me._WeatherWind = "-"
            Me._WeatherWindForce = 0
            Me._WeatherHullDirection = "-"
            Me._WeatherSeaState = 0
            Me._HourEOSP = ""
            Me._HourCOSP = ""
            Me._HourBerthed = ""
            Me._HourUnberthed = ""
            Me._HourNOR = ""
            Me._Distance = 0
            Me._PilotsNo = 0
            Me._TugsNo = 0
            Me._PortName = "-none-"
            Me._PortCode = ""
            Me._NextPortName = "-none-"
            Me._NextPortETA = Date.Today
            Me._NextPortDistance = "0"
            Me._AnchorOperation = "-none-"
            Me._HourAnchor = ""
            Me._CommentsMA = ""
            Me._CommentsCE = ""
            Me._CommentsCO = ""
            Me._DateDiscBegin = Date.Today
            Me._DateDiscEnd = Date.Today
            Me._DateLoadBegin = Date.Today
            Me._DateLoadEnd = Date.Today
            Me._HourDiscBegin = ""
            Me._HourDiscEnd = ""
            Me._HourLoadBegin = ""
            Me._HourLoadEnd = ""
            Me._GarbageDischarged = 0
            Me._FWSupplied = 0
            Me._FWOnBoard = 0
            Me._TotalCargoOnBoard = 0
            Me._DWTCarried = 0
            Me._WaterDensity = 1
            Me._FreeDWT = 0
            Me._FreeVolume = 0
            Me._DraftAFT = 0
            Me._DraftFWD = 0
            Me._ExtraDataMA1 = ""
            Me._ExtraDataMA2 = ""
            Me._ExtraDataCE1 = 0
            Me._ExtraDataCE2 = 0
            Me._ExtraDataCO1 = ""
            Me._ExtraDataCO2 = ""
            Me._WeatherFactor = 0
            Me._TimeType = "LT"

            ' As in the other branches, the matrices come first because FuelsOperations below
            ' takes EnginesMatrix.
            Me.EnginesMatrix = New clsEngineDevices(Me._ConnectionString)
            Me.FuelsMatrix = New clsFuels(Me._ConnectionString)
            Me.OilsMatrix = New clsOils(Me._ConnectionString)
            Me.CargoesMatrix = New clsCargoes(Me._ConnectionString)

            ' The same IsFromExport rule applies: an export build of a blank item has matrices but
            ' no child collections.
            If IsFromExport = False Then
                Me.DocumentsEnclosed = New clsDRDocuments(Me._ItemStamp, Me._ConnectionString)
                Me.FuelsOperations = New clsDRFuelsOperations(Me.EnginesMatrix, Me._ItemStamp, Me._OwnerNumber, Me._Type, Me._ConnectionString)
                Me.FuelsDeliveries = New clsDRFuelsDeliveries(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                Me.FuelsSurveys = New clsDRFuelsSurveys(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                Me.OilsOperations = New clsDROilsOperations(Me._ItemStamp, Me._OwnerNumber, Me._Type, Me._ConnectionString)
                Me.OilsDeliveries = New clsDROilsDeliveries(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                Me.OilsSurveys = New clsDROilsSurveys(Me._ItemStamp, Me._ConnectionString, LoadDeleted)
                Me.CargoDischargingOperation = New clsDRCargoesOperations(Me._ItemStamp, Me._OwnerNumber, "D", Me._Type, Me._ConnectionString)
                Me.CargoLoadingOperation = New clsDRCargoesOperations(Me._ItemStamp, Me._OwnerNumber, "L", Me._Type, Me._ConnectionString)
                ' Stoppages for a blank item use False regardless of LoadDeleted, as in the
                ' no-matching-row branch.
                Me.Stoppages = New clsDRStoppages(Me._ItemStamp, Me._ConnectionString, False)
            End If
        End If

    End Sub

End Class
