''' <summary>
''' One row of the DRItems table, identified by ItemStamp, a GUID string. Each Update method opens
''' its own connection, checks whether the row exists, writes, and records the outcome in
''' ExportLogger. Success is logged as Synchronized "Y"; failure as "Err" with a negative SyncError
''' code.
''' </summary>
Public Class _clsExDRItem
    Implements IDisposable

    ''' <summary>
    ''' Both constructors create this logger first, on the same connection string they receive, so
    ''' it exists even when loading fails later. Each update records its outcome here. It sets the
    ''' logger's Synchronized, SyncError and SyncFileName members and then calls
    ''' UpdateEditEntry(False).
    ''' </summary>
    Public ExportLogger As clsExportLogger  ' for accessing item's metadata
    ''' <summary>
    ''' ExportLoggerItemStamp identifies the export log entry this item reports to; ItemStamp
    ''' identifies the DRItems row.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Holds a fresh Guid.NewGuid string (36 characters with hyphens) for a new entry, or the
    ''' caller's stamp when loading. UpdateEdit, UpdateDelete and UpdateUnDelete find their row by
    ''' this value alone. Changing it after loading points those methods at a different row.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Starts as "" from the first constructor, as a fixed placeholder when the loading constructor
    ''' builds defaults, and as the stored text when a row is read. No format is checked anywhere in
    ''' this class.
    ''' </summary>
    Public Property OwnerNumber As String
    ''' <summary>
    ''' Together with OwnerNumber, this is the pair UpdateNew checks for duplicates.
    ''' </summary>
    Public Property Count As Integer
    ''' <summary>
    ''' Starts as "" from the first constructor but as "Sea" when the loading constructor builds
    ''' defaults. The two ways of making a blank entry therefore differ here.
    ''' </summary>
    Public Property Type As String
    ''' <summary>
    ''' UpdateNew and UpdateEdit write this pair to DRItems. A new entry always starts with "MA" and
    ''' "5". A loaded row keeps its stored values unless the columns are NULL, in which case the
    ''' current user's values are taken.
    ''' </summary>
    Public Property OwnerPrefix As String
    Public Property OwnerAccessLevel As String
    Public Property OpenerPrefix As String
    Public Property OpenerAccessLevel As String
    ''' <summary>
    ''' Every path that assigns it sets "M", and no SQL statement in this class includes it. After
    ''' the loading constructor takes the empty-connection path, it stays Nothing.
    ''' </summary>
    Public Property LocationControl As String
    ''' <summary>
    ''' True for entries built from defaults; False only when a row was actually read. It is not
    ''' stored in DRItems, and nothing in this class reads it. The caller must choose between
    ''' UpdateNew and UpdateEdit itself.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' Kept only in memory. No SQL statement in this class reads or writes it.
    ''' </summary>
    Public Property IsEdited As Boolean
    ''' <summary>
    ''' UpdateNew writes whatever value this holds, so an entry can be inserted already marked
    ''' deleted.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' The overall completion flag and the three role flags below are separate columns. Nothing in
    ''' this class derives one from the others, so each must be set on its own before saving.
    ''' </summary>
    Public Property IsCompleted As Boolean
    Public Property IsMACompleted As Boolean
    Public Property IsCECompleted As Boolean
    Public Property IsCOCompleted As Boolean
    ''' <summary>
    ''' Neither constructor assigns the two voyage numbers, and no SQL statement here includes them.
    ''' They stay Nothing unless a caller sets them, and any value set is lost with the object.
    ''' </summary>
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    ''' <summary>
    ''' Both constructors copy the vessel connection string here. The Update methods read it at call
    ''' time, so changing it later redirects their SQL. ExportLogger was built with the
    ''' constructor's string and is never passed a new one.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Date.Today gives the local date at midnight. New entries and NULL date columns therefore get
    ''' today with no time part, while a stored value keeps whatever time it had.
    ''' </summary>
    Public Property DateBegin As Date
    Public Property DateEnd As Date
    ''' <summary>
    ''' A whole number, 0 by default and for a NULL column. It is loaded by implicit conversion from
    ''' the reader, so a stored value outside the Integer range throws and ends loading.
    ''' </summary>
    Public Property TimeZone As Integer
    ''' <summary>
    ''' The hour properties are free text. This class neither parses nor checks them, and every
    ''' default path starts them as "".
    ''' </summary>
    Public Property HourBegin As String
    Public Property HourEnd As String
    ''' <summary>
    ''' Both voyage day numbers default to 0, for new entries and for NULL columns alike. After
    ''' loading, 0 cannot tell an unset value from a stored zero.
    ''' </summary>
    Public Property OwnerVoyageDayNo As Integer
    Public Property ChartererVoyageDayNo As Integer
    ''' <summary>
    ''' New entries use the "-" placeholder for general weather, wind and hull direction. A loaded
    ''' NULL becomes "", so a display may meet either form for an empty value.
    ''' </summary>
    Public Property WeatherGeneral As String
    Public Property WeatherWind As String
    ''' <summary>
    ''' Wind force and sea state are integers that default to 0. No range is enforced on them here.
    ''' </summary>
    Public Property WeatherWindForce As Integer
    Public Property WeatherHullDirection As String
    Public Property WeatherSeaState As Integer
    ''' <summary>
    ''' The event hours (EOSP, COSP, berthing, unberthing, NOR) are stored as text of their own.
    ''' This class never combines them with a date.
    ''' </summary>
    Public Property HourEOSP As String
    Public Property HourCOSP As String
    Public Property HourBerthed As String
    Public Property HourUnberthed As String
    Public Property HourNOR As String
    ''' <summary>
    ''' A Single. AddWithValue sends it as a SQL real parameter, so the database receives the
    ''' narrowed value whatever the column's own type.
    ''' </summary>
    Public Property Distance As Single
    ''' <summary>
    ''' Counts of pilots and tugs. 0 is both the default and the fallback for a NULL column.
    ''' </summary>
    Public Property PilotsNo As Integer
    Public Property TugsNo As Integer
    ''' <summary>
    ''' "-none-" for a new entry but "" for a loaded NULL.
    ''' </summary>
    Public Property PortName As String
    Public Property PortCode As String
    Public Property NextPortName As String
    ''' <summary>
    ''' The ETA defaults to today at midnight, like the other dates, rather than to an empty value.
    ''' </summary>
    Public Property NextPortETA As Date
    ''' <summary>
    ''' Kept as text even though it names a distance. It is "0" for a new entry and "" for a loaded
    ''' NULL, and both the insert and the edit write it back as text.
    ''' </summary>
    Public Property NextPortDistance As String
    ''' <summary>
    ''' "-none-" for a new entry; a NULL column loads as "".
    ''' </summary>
    Public Property AnchorOperation As String
    Public Property HourAnchor As String
    ''' <summary>
    ''' One free-text comment per role prefix. Each starts as "", and UpdateNew and UpdateEdit write
    ''' it in full.
    ''' </summary>
    Public Property CommentsMA As String
    Public Property CommentsCE As String
    Public Property CommentsCO As String
    ''' <summary>
    ''' Begin and end dates for discharge and loading, each paired with an hour string below. All
    ''' four dates default to today.
    ''' </summary>
    Public Property DateDiscBegin As Date ' CHANGED AS OF V9.15
    Public Property DateDiscEnd As Date
    Public Property DateLoadBegin As Date
    Public Property DateLoadEnd As Date
    Public Property HourDiscBegin As String
    Public Property HourDiscEnd As String
    Public Property HourLoadBegin As String
    Public Property HourLoadEnd As String
    ''' <summary>
    ''' These quantities are Singles read through CSng. About seven significant digits survive a
    ''' load and save, as with Distance.
    ''' </summary>
    Public Property GarbageDischarged As Single
    Public Property FWSupplied As Single
    Public Property FWOnBoard As Single
    Public Property TotalCargoOnBoard As Single
    Public Property DWTCarried As Single
    Public Property WaterDensity As Single
    Public Property FreeDWT As Single
    Public Property FreeVolume As Single
    ''' <summary>
    ''' Aft and forward drafts, 0 by default. No relation between the two is checked.
    ''' </summary>
    Public Property DraftAFT As Single
    Public Property DraftFWD As Single
    ''' <summary>
    ''' The MA extras are text, the CE extras are Singles and the CO extras are text again. The same
    ''' slot number holds a different type for each role.
    ''' </summary>
    Public Property ExtraDataMA1 As String
    Public Property ExtraDataMA2 As String
    Public Property ExtraDataCE1 As Single
    Public Property ExtraDataCE2 As Single
    Public Property ExtraDataCO1 As String
    Public Property ExtraDataCO2 As String
    ''' <summary>
    ''' Saved as DRI_TimeType. It is "CET" on every default path and for a NULL column.
    ''' </summary>
    Public Property TimeType As String

    ' NEW 
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ' Starts a blank entry under a fresh GUID, marked IsNew; nothing is stored until UpdateNew
        ' is called. The export logger is created first, on the same connection string, so every
        ' later update can record its outcome.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' VB gives each auto-implemented property a hidden field named with a leading underscore,
        ' so _ExportLoggerItemStamp is the storage of ExportLoggerItemStamp. Both constructors
        ' assign these fields directly throughout.
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A new GUID on each call, so two entries made this way never share a stamp, even before
        ' either is saved.
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        ' If OwnerNumber "" and Count 0 are left unchanged, two such entries collide. The first
        ' UpdateNew inserts the pair ("", 0) and returns 1; the second finds that pair and returns
        ' -1.
        _OwnerNumber = ""
        _Count = 0
        _Type = ""
        ' New entries get owner prefix "MA" and access level "5" whatever the current user. The
        ' opener fields stay "" here, unlike in the loading constructor, which fills them from the
        ' current user.
        _OwnerPrefix = "MA"
        _OwnerAccessLevel = "5"
        _OpenerPrefix = ""
        _OpenerAccessLevel = ""
        ' The same "M" the loading constructor sets.
        _LocationControl = "M"
        ' Marks the entry for insertion. UpdateEdit on it would return -2, because no row carries
        ' the fresh stamp yet.
        _IsNew = True
        _IsEdited = False
        _IsCompleted = False
        _IsMACompleted = False
        _IsCECompleted = False
        _IsCOCompleted = False
        _IsDeleted = False
        ' Both range dates start at today, so a fresh entry begins and ends on the same date until
        ' changed.
        _DateBegin = Date.Today()
        _DateEnd = Date.Today()
        ' 0 here, as for a NULL column when loading.
        _TimeZone = 0
        _HourBegin = ""
        _HourEnd = ""
        _OwnerVoyageDayNo = 0
        _ChartererVoyageDayNo = 0
        ' Placeholder text rather than "", unlike a weather column loaded as NULL.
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
        ' Numeric fields start at 0 here and on every other default path.
        _Distance = 0
        ' The "-none-" placeholder is used for both port names and for the anchor operation.
        _NextPortName = "-none-"
        _NextPortETA = Date.Today()
        ' The text "0", not a number, since the property is a String.
        _NextPortDistance = "0"
        _AnchorOperation = "-none-"
        _HourAnchor = ""
        _PilotsNo = 0
        _TugsNo = 0
        _PortName = "-none-"
        _PortCode = ""
        _CommentsMA = ""
        _CommentsCE = ""
        _CommentsCO = ""
        ' The discharge and loading dates all start at today.
        _DateDiscBegin = Date.Today()
        _DateDiscEnd = Date.Today()
        _DateLoadBegin = Date.Today()
        _DateLoadEnd = Date.Today()
        _HourDiscBegin = ""
        _HourDiscEnd = ""
        _HourLoadBegin = ""
        _HourLoadEnd = ""
        ' Quantities start at 0; the water density below is the one exception.
        _GarbageDischarged = 0
        _FWSupplied = 0
        _FWOnBoard = 0
        _TotalCargoOnBoard = 0
        _DWTCarried = 0
        ' Density starts at 1 rather than 0, the same fallback used when a loaded row has no
        ' density.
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
        ' Default time type, the same as a NULL DRI_TimeType gives when loading.
        _TimeType = "CET"
    End Sub

    ' LOAD EXISTENT
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ' Loads the row with this ItemStamp. With an empty ItemStamp a fresh entry is built under
        ' a new GUID instead. With a non-empty ItemStamp but an empty connection string, only the
        ' two stamps and the connection string are set. Every other property then keeps its type
        ' default: Nothing, 0, False or Date.MinValue.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' VB string comparison treats Nothing as "", so a Nothing ItemStamp also takes the Else
        ' branch and gets a fresh GUID.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' Reads the property just set from VesselConnectionString. Nothing counts as "" here
            ' too, so a Nothing connection string skips the query.
            If ConnectionString <> "" Then
                ' Select this record from the Database
                Dim mySQLConnection As New SqlClient.SqlConnection(ConnectionString)
                ' SELECT * is used, but the columns are read by name below. Extra table columns
                ' are ignored, and column order does not matter for loading, unlike the INSERT in
                ' UpdateNew.
                Dim mySQLStr As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
                Dim mySQLCmd As New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
                ' The stamp is sent as a parameter and never pasted into the SQL text.
                mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    ' Open and ExecuteReader can both throw. In that case the Catch below reports
                    ' the error, and the object keeps only the stamps, the connection string and
                    ' the logger set above.
                    mySQLConnection.Open()
                    Dim mySQLRdr As SqlClient.SqlDataReader = mySQLCmd.ExecuteReader
                    ' At most one row is read. If several rows share the ItemStamp, only the first
                    ' one returned is used.
                    If mySQLRdr.Read Then
                        ' Each column is tested for DBNull before it is converted, because
                        ' assigning DBNull.Value to a String, Integer, Boolean, Date or Single
                        ' fails. NULL text columns become "", not the "-" and "-none-"
                        ' placeholders a new entry starts with.
                        If mySQLRdr("OwnerNumber") Is DBNull.Value Then
                            ' A missing owner number loads as "", and UpdateEdit would later write
                            ' back "" rather than NULL.
                            _OwnerNumber = ""
                        Else
                            ' ToString turns the column value into text, whatever its SQL type.
                            _OwnerNumber = mySQLRdr("OwnerNumber").ToString
                        End If
                        If mySQLRdr("Count") Is DBNull.Value Then
                            ' 0 as the NULL fallback, the same value a new entry starts with.
                            _Count = 0
                        Else
                            ' Implicit conversion from Object to Integer. A stored value outside
                            ' the Integer range throws, and loading stops at this column.
                            _Count = mySQLRdr("Count")
                        End If
                        If mySQLRdr("Type") Is DBNull.Value Then
                            _Type = ""
                        Else
                            ' Type text, or "" when NULL; the default paths use "" or "Sea"
                            ' instead.
                            _Type = mySQLRdr("Type").ToString
                        End If
                        If mySQLRdr("OwnerPrefix") Is DBNull.Value Then
                            ' A row without an owner prefix takes the current user's: the first
                            ' two characters of the login, so a login "ab123" gives "ab". A login
                            ' shorter than two characters makes Substring throw, which ends
                            ' loading at this column.
                            _OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Else
                            ' The stored prefix is kept as it is, with no length check.
                            _OwnerPrefix = mySQLRdr("OwnerPrefix").ToString
                        End If
                        If mySQLRdr("OwnerAccessLevel") Is DBNull.Value Then
                            ' A row without an owner access level takes the current user's access
                            ' level, as with the prefix above.
                            _OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Else
                            ' The stored level is read as text through ToString, to match the
                            ' String property.
                            _OwnerAccessLevel = mySQLRdr("OwnerAccessLevel").ToString
                        End If
                        If mySQLRdr("IsCompleted") Is DBNull.Value Then
                            ' A NULL completion flag loads as False.
                            _IsCompleted = False
                        Else
                            ' Implicit conversion to Boolean. A bit column arrives as Boolean; a
                            ' numeric column would convert with 0 as False and any other value as
                            ' True.
                            _IsCompleted = mySQLRdr("IsCompleted")
                        End If
                        If mySQLRdr("IsMACompleted") Is DBNull.Value Then
                            _IsMACompleted = False
                        Else
                            _IsMACompleted = mySQLRdr("IsMACompleted")
                        End If
                        If mySQLRdr("IsCECompleted") Is DBNull.Value Then
                            _IsCECompleted = False
                        Else
                            _IsCECompleted = mySQLRdr("IsCECompleted")
                        End If
                        If mySQLRdr("IsCOCompleted") Is DBNull.Value Then
                            _IsCOCompleted = False
                        Else
                            _IsCOCompleted = mySQLRdr("IsCOCompleted")
                        End If
                        If mySQLRdr("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' A row marked deleted still loads normally; the constructor does not
                            ' filter on this flag.
                            _IsDeleted = mySQLRdr("IsDeleted")
                        End If
                        If mySQLRdr("DateBegin") Is DBNull.Value Then
                            ' A NULL date becomes today, not Date.MinValue, so after loading an
                            ' unset stored date looks like a real one.
                            _DateBegin = Date.Today()
                        Else
                            ' Implicit conversion to Date. A datetime column arrives with its time
                            ' part intact.
                            _DateBegin = mySQLRdr("DateBegin")
                        End If
                        If mySQLRdr("DateEnd") Is DBNull.Value Then
                            _DateEnd = Date.Today()
                        Else
                            _DateEnd = mySQLRdr("DateEnd")
                        End If
                        If mySQLRdr("TimeZone") Is DBNull.Value Then
                            _TimeZone = 0
                        Else
                            ' The same implicit Integer conversion as for Count.
                            _TimeZone = mySQLRdr("TimeZone")
                        End If
                        If mySQLRdr("HourBegin") Is DBNull.Value Then
                            ' A NULL hour becomes "", the same as the default paths.
                            _HourBegin = ""
                        Else
                            _HourBegin = mySQLRdr("HourBegin").ToString
                        End If
                        If mySQLRdr("HourEnd") Is DBNull.Value Then
                            _HourEnd = ""
                        Else
                            _HourEnd = mySQLRdr("HourEnd").ToString
                        End If
                        If mySQLRdr("OwnerVoyageDayNo") Is DBNull.Value Then
                            ' Voyage day numbers become 0 when NULL.
                            _OwnerVoyageDayNo = 0
                        Else
                            _OwnerVoyageDayNo = mySQLRdr("OwnerVoyageDayNo")
                        End If
                        If mySQLRdr("ChartererVoyageDayNo") Is DBNull.Value Then
                            _ChartererVoyageDayNo = 0
                        Else
                            _ChartererVoyageDayNo = mySQLRdr("ChartererVoyageDayNo")
                        End If

                        If mySQLRdr("WeatherGeneral") Is DBNull.Value Then
                            ' NULL weather text becomes "", not the "-" a new entry gets.
                            _WeatherGeneral = ""
                        Else
                            _WeatherGeneral = mySQLRdr("WeatherGeneral").ToString
                        End If
                        If mySQLRdr("WeatherWind") Is DBNull.Value Then
                            _WeatherWind = ""
                        Else
                            _WeatherWind = mySQLRdr("WeatherWind").ToString
                        End If
                        If mySQLRdr("WeatherWindForce") Is DBNull.Value Then
                            _WeatherWindForce = 0
                        Else
                            ' Implicit Integer conversion, as for the other whole-number columns.
                            _WeatherWindForce = mySQLRdr("WeatherWindForce")
                        End If
                        If mySQLRdr("WeatherHullDirection") Is DBNull.Value Then
                            _WeatherHullDirection = ""
                        Else
                            _WeatherHullDirection = mySQLRdr("WeatherHullDirection").ToString
                        End If
                        If mySQLRdr("WeatherSeaState") Is DBNull.Value Then
                            _WeatherSeaState = 0
                        Else
                            _WeatherSeaState = mySQLRdr("WeatherSeaState")
                        End If

                        If mySQLRdr("HourEOSP") Is DBNull.Value Then
                            ' NULL event hours become "".
                            _HourEOSP = ""
                        Else
                            _HourEOSP = mySQLRdr("HourEOSP").ToString
                        End If
                        If mySQLRdr("HourCOSP") Is DBNull.Value Then
                            _HourCOSP = ""
                        Else
                            _HourCOSP = mySQLRdr("HourCOSP").ToString
                        End If
                        If mySQLRdr("HourBerthed") Is DBNull.Value Then
                            _HourBerthed = ""
                        Else
                            _HourBerthed = mySQLRdr("HourBerthed").ToString
                        End If
                        If mySQLRdr("HourUnberthed") Is DBNull.Value Then
                            _HourUnberthed = ""
                        Else
                            _HourUnberthed = mySQLRdr("HourUnberthed").ToString
                        End If
                        If mySQLRdr("HourNOR") Is DBNull.Value Then
                            _HourNOR = ""
                        Else
                            _HourNOR = mySQLRdr("HourNOR").ToString
                        End If
                        If mySQLRdr("Distance") Is DBNull.Value Then
                            ' 0 when NULL.
                            _Distance = 0
                        Else
                            ' CSng narrows the stored value to Single, which holds about seven
                            ' significant digits. For example, 123456.78 comes back as roughly
                            ' 123456.8, and saving writes that narrowed value back.
                            _Distance = CSng(mySQLRdr("Distance"))
                        End If

                        If mySQLRdr("PilotsNo") Is DBNull.Value Then
                            ' Pilot and tug counts become 0 when NULL.
                            _PilotsNo = 0
                        Else
                            _PilotsNo = mySQLRdr("PilotsNo")
                        End If
                        If mySQLRdr("TugsNo") Is DBNull.Value Then
                            _TugsNo = 0
                        Else
                            _TugsNo = mySQLRdr("TugsNo")
                        End If
                        If mySQLRdr("PortName") Is DBNull.Value Then
                            _PortName = ""
                        Else
                            ' A NULL port name becomes "", not "-none-".
                            _PortName = mySQLRdr("PortName").ToString
                        End If
                        ' PortCode is kept in column DRI_PortPrefix. TotalCargoOnBoard,
                        ' DWTCarried, WaterDensity and TimeType map the same way to columns with
                        ' the DRI_ prefix.
                        If mySQLRdr("DRI_PortPrefix") Is DBNull.Value Then
                            ' "" when NULL, the same as every default path.
                            _PortCode = ""
                        Else
                            _PortCode = mySQLRdr("DRI_PortPrefix").ToString
                        End If
                        If mySQLRdr("NextPortName") Is DBNull.Value Then
                            ' A NULL next port becomes "", not "-none-".
                            _NextPortName = ""
                        Else
                            _NextPortName = mySQLRdr("NextPortName").ToString
                        End If
                        If mySQLRdr("NextPortETA") Is DBNull.Value Then
                            ' A NULL ETA becomes today at midnight.
                            _NextPortETA = Date.Today()
                        Else
                            _NextPortETA = mySQLRdr("NextPortETA")
                        End If
                        If mySQLRdr("NextPortDistance") Is DBNull.Value Then
                            ' A NULL next-port distance becomes "", while a new entry gets "0".
                            _NextPortDistance = ""
                        Else
                            _NextPortDistance = mySQLRdr("NextPortDistance").ToString
                        End If
                        If mySQLRdr("AnchorOperation") Is DBNull.Value Then
                            ' A NULL anchor operation becomes "", not "-none-".
                            _AnchorOperation = ""
                        Else
                            _AnchorOperation = mySQLRdr("AnchorOperation").ToString
                        End If
                        If mySQLRdr("HourAnchor") Is DBNull.Value Then
                            _HourAnchor = ""
                        Else
                            _HourAnchor = mySQLRdr("HourAnchor").ToString
                        End If
                        If mySQLRdr("CommentsMA") Is DBNull.Value Then
                            ' NULL comments become "".
                            _CommentsMA = ""
                        Else
                            _CommentsMA = mySQLRdr("CommentsMA").ToString
                        End If
                        If mySQLRdr("CommentsCE") Is DBNull.Value Then
                            _CommentsCE = ""
                        Else
                            _CommentsCE = mySQLRdr("CommentsCE").ToString
                        End If
                        If mySQLRdr("CommentsCO") Is DBNull.Value Then
                            _CommentsCO = ""
                        Else
                            _CommentsCO = mySQLRdr("CommentsCO").ToString
                        End If
                        If mySQLRdr("DateDiscBegin") Is DBNull.Value Then
                            ' NULL discharge and loading dates become today.
                            _DateDiscBegin = Date.Today()
                        Else
                            _DateDiscBegin = mySQLRdr("DateDiscBegin")
                        End If
                        If mySQLRdr("DateDiscEnd") Is DBNull.Value Then
                            _DateDiscEnd = Date.Today()
                        Else
                            _DateDiscEnd = mySQLRdr("DateDiscEnd")
                        End If
                        If mySQLRdr("DateLoadBegin") Is DBNull.Value Then
                            _DateLoadBegin = Date.Today()
                        Else
                            _DateLoadBegin = mySQLRdr("DateLoadBegin")
                        End If
                        If mySQLRdr("DateLoadEnd") Is DBNull.Value Then
                            _DateLoadEnd = Date.Today()
                        Else
                            _DateLoadEnd = mySQLRdr("DateLoadEnd")
                        End If
                        If mySQLRdr("HourDiscBegin") Is DBNull.Value Then
                            ' NULL discharge and loading hours become "".
                            _HourDiscBegin = ""
                        Else
                            _HourDiscBegin = mySQLRdr("HourDiscBegin").ToString
                        End If
                        If mySQLRdr("HourDiscEnd") Is DBNull.Value Then
                            _HourDiscEnd = ""
                        Else
                            _HourDiscEnd = mySQLRdr("HourDiscEnd").ToString
                        End If
                        If mySQLRdr("HourLoadBegin") Is DBNull.Value Then
                            _HourLoadBegin = ""
                        Else
                            _HourLoadBegin = mySQLRdr("HourLoadBegin").ToString
                        End If
                        If mySQLRdr("HourLoadEnd") Is DBNull.Value Then
                            _HourLoadEnd = ""
                        Else
                            _HourLoadEnd = mySQLRdr("HourLoadEnd").ToString
                        End If

                        If mySQLRdr("GarbageDischarged") Is DBNull.Value Then
                            ' Quantities become 0 when NULL.
                            _GarbageDischarged = 0
                        Else
                            ' CSng accepts any numeric column type and converts it to Single.
                            _GarbageDischarged = CSng(mySQLRdr("GarbageDischarged"))
                        End If
                        If mySQLRdr("FWSupplied") Is DBNull.Value Then
                            _FWSupplied = 0
                        Else
                            _FWSupplied = CSng(mySQLRdr("FWSupplied"))
                        End If
                        If mySQLRdr("FWOnBoard") Is DBNull.Value Then
                            _FWOnBoard = 0
                        Else
                            _FWOnBoard = CSng(mySQLRdr("FWOnBoard"))
                        End If
                        If mySQLRdr("DRI_TotalCargoOnBoard") Is DBNull.Value Then
                            _TotalCargoOnBoard = 0
                        Else
                            _TotalCargoOnBoard = CSng(mySQLRdr("DRI_TotalCargoOnBoard"))
                        End If
                        If mySQLRdr("DRI_DWTCarried") Is DBNull.Value Then
                            _DWTCarried = 0
                        Else
                            _DWTCarried = CSng(mySQLRdr("DRI_DWTCarried"))
                        End If
                        If mySQLRdr("DRI_WaterDensity") Is DBNull.Value Then
                            ' A missing density falls back to 1, matching the new-entry default,
                            ' never 0.
                            _WaterDensity = 1
                        Else
                            ' Goes through the property rather than the field; with an
                            ' auto-implemented property both reach the same storage.
                            WaterDensity = CSng(mySQLRdr("DRI_WaterDensity"))
                        End If
                        If mySQLRdr("FreeDWT") Is DBNull.Value Then
                            _FreeDWT = 0
                        Else
                            _FreeDWT = CSng(mySQLRdr("FreeDWT"))
                        End If
                        If mySQLRdr("FreeVolume") Is DBNull.Value Then
                            _FreeVolume = 0
                        Else
                            _FreeVolume = CSng(mySQLRdr("FreeVolume"))
                        End If
                        If mySQLRdr("DraftAFT") Is DBNull.Value Then
                            _DraftAFT = 0
                        Else
                            _DraftAFT = CSng(mySQLRdr("DraftAFT"))
                        End If
                        If mySQLRdr("DraftFWD") Is DBNull.Value Then
                            _DraftFWD = 0
                        Else
                            _DraftFWD = CSng(mySQLRdr("DraftFWD"))
                        End If
                        If mySQLRdr("ExtraDataMA1") Is DBNull.Value Then
                            ' NULL MA extras become "".
                            _ExtraDataMA1 = ""
                        Else
                            _ExtraDataMA1 = mySQLRdr("ExtraDataMA1").ToString
                        End If
                        If mySQLRdr("ExtraDataMA2") Is DBNull.Value Then
                            _ExtraDataMA2 = ""
                        Else
                            _ExtraDataMA2 = mySQLRdr("ExtraDataMA2").ToString
                        End If
                        If mySQLRdr("ExtraDataCE1") Is DBNull.Value Then
                            ' The CE extras are numeric, so a NULL becomes 0 rather than "".
                            _ExtraDataCE1 = 0
                        Else
                            _ExtraDataCE1 = CSng(mySQLRdr("ExtraDataCE1"))
                        End If
                        If mySQLRdr("ExtraDataCE2") Is DBNull.Value Then
                            _ExtraDataCE2 = 0
                        Else
                            _ExtraDataCE2 = CSng(mySQLRdr("ExtraDataCE2"))
                        End If
                        If mySQLRdr("ExtraDataCO1") Is DBNull.Value Then
                            ' NULL CO extras become "".
                            _ExtraDataCO1 = ""
                        Else
                            _ExtraDataCO1 = mySQLRdr("ExtraDataCO1").ToString
                        End If
                        If mySQLRdr("ExtraDataCO2") Is DBNull.Value Then
                            _ExtraDataCO2 = ""
                        Else
                            _ExtraDataCO2 = mySQLRdr("ExtraDataCO2").ToString
                        End If
                        ' A NULL time type falls back to "CET", matching the new-entry default.
                        If mySQLRdr("DRI_TimeType") Is DBNull.Value Then
                            _TimeType = "CET"
                        Else
                            _TimeType = mySQLRdr("DRI_TimeType").ToString
                        End If
                        ' The opener fields describe the user who loaded the entry now. They are
                        ' not read from the row, and no update writes them back.
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        _LocationControl = "M" ' Always fixed when selected
                        ' IsEdited starts False on every path; nothing in this class sets it True.
                        _IsNew = False
                        _IsEdited = False
                    Else
                        ' Not Found
                        _OwnerNumber = "ERRO00-0000"
                        ' When the requested stamp has no row, the object keeps that stamp.
                        ' UpdateEdit would then return -2 and UpdateDelete or UpdateUnDelete -3.
                        ' UpdateNew would insert a row under the requested stamp, unless the
                        ' placeholder owner number with Count 0 already exists.
                        _Count = 0
                        ' "Sea" and the placeholder owner number are shared with the empty-stamp
                        ' branch below. The first constructor leaves both "".
                        _Type = "Sea"
                        _OwnerPrefix = "MA"
                        _OwnerAccessLevel = "5"
                        ' Here a login shorter than two characters makes Substring throw inside
                        ' the Try. The Catch then shows the message, and the remaining fields keep
                        ' their type defaults.
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        _LocationControl = "M"
                        ' Marked new, so the caller can tell that no stored row stands behind this
                        ' object.
                        _IsNew = True
                        _IsEdited = False
                        _IsCompleted = False
                        _IsMACompleted = False
                        _IsCECompleted = False
                        _IsCOCompleted = False
                        _IsDeleted = False
                        _DateBegin = Date.Today()
                        _DateEnd = Date.Today()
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
                        _NextPortName = "-none-"
                        _NextPortETA = Date.Today()
                        _NextPortDistance = "0"
                        _AnchorOperation = "-none-"
                        _HourAnchor = ""
                        _PilotsNo = 0
                        _TugsNo = 0
                        _PortName = "-none-"
                        _PortCode = ""
                        _CommentsMA = ""
                        _CommentsCE = ""
                        _CommentsCO = ""
                        _DateDiscBegin = Date.Today()
                        _DateDiscEnd = Date.Today()
                        _DateLoadBegin = Date.Today()
                        _DateLoadEnd = Date.Today()
                        _HourDiscBegin = ""
                        _HourDiscEnd = ""
                        _HourLoadBegin = ""
                        _HourLoadEnd = ""
                        _GarbageDischarged = 0
                        _FWSupplied = 0
                        _FWOnBoard = 0
                        _TotalCargoOnBoard = 0
                        _DWTCarried = 0
                        ' Density 1, as on every other default path.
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
                        _TimeType = "CET"
                    End If
                    ' The reader is closed before the connection. The Finally closes the
                    ' connection again, and Close on an already closed SqlConnection does nothing.
                    mySQLRdr.Close()
                    mySQLConnection.Close()

                Catch ex As Exception
                    ' A failure while opening or reading is shown in a message box and not
                    ' rethrown, and the object is still created. Columns read before the failure
                    ' keep their loaded values; the rest keep their type defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs after both the normal path and the Catch, so the connection is closed
                    ' before the constructor returns.
                    mySQLConnection.Close()
                End Try
            End If
        Else
            ' An empty ItemStamp gets the same defaults as the not-found branch, but with a fresh
            ' GUID as ItemStamp, so it cannot collide with a requested stamp.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            ' A fresh GUID, exactly as in the first constructor.
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            ' The same placeholder owner number as the not-found branch.
            _OwnerNumber = "ERRO00-0000"
            _Count = 0
            _Type = "Sea"
            _OwnerPrefix = "MA"
            _OwnerAccessLevel = "5"
            ' This branch is outside any Try. A login shorter than two characters makes Substring
            ' throw out of the constructor itself, and the caller gets no object.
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
            _DateBegin = Date.Today()
            _DateEnd = Date.Today()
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
            _NextPortName = "-none-"
            _NextPortETA = Date.Today()
            _NextPortDistance = "0"
            _AnchorOperation = "-none-"
            _HourAnchor = ""
            _PilotsNo = 0
            _TugsNo = 0
            _PortName = "-none-"
            _PortCode = ""
            _CommentsMA = ""
            _CommentsCE = ""
            _CommentsCO = ""
            _DateDiscBegin = Date.Today()
            _DateDiscEnd = Date.Today()
            _DateLoadBegin = Date.Today()
            _DateLoadEnd = Date.Today()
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
            _TimeType = "CET"
        End If
    End Sub

    ''' <summary>
    ''' Inserts this entry as a new row. Returns the rows inserted (1) on success, -1 when the
    ''' OwnerNumber and Count pair already exists, -4 without a connection string, and 0 after an
    ''' exception. Every outcome except the exception is written to the export log together with
    ''' SyncFileName.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        ' With an empty ConnectionString no database is reached, but the attempt is still logged,
        ' with code -4.
        If ConnectionString <> "" Then
            ' Check if record exists
            Dim mySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            ' A new entry counts as a duplicate when a row already has the same OwnerNumber and
            ' Count, whatever its ItemStamp. A row with the same ItemStamp but a different pair is
            ' not caught by this check.
            Dim mySQLStr As String = "SELECT * FROM DRItems WHERE OwnerNumber=@OwnerNumber AND Count=@Count"
            ' The command is built before the Try; the connection is only opened inside it.
            Dim mySQLCmd As New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
            ' The pair is sent as typed parameters: NVarChar for the owner number and Int for the
            ' count.
            mySQLCmd.Parameters.AddWithValue("@OwnerNumber", _OwnerNumber)
            mySQLCmd.Parameters.AddWithValue("@Count", _Count)
            Try
                ' Opening inside the Try means a failed open is handled like any other exception
                ' in this method.
                mySQLConnection.Open()
                Dim mySQLRdr As SqlClient.SqlDataReader = mySQLCmd.ExecuteReader
                ' Read returns False when no row holds the pair, and only then does the insert
                ' run. For example, an owner number "X1" with Count 2 and no such stored row takes
                ' this path.
                If mySQLRdr.Read = False Then
                    ' Insert
                    mySQLRdr.Close()
                    ' The VALUES list names no columns, so its order must match the column order
                    ' of DRItems exactly. Adding, removing or moving a column in the table means
                    ' changing this list to match. The order of the AddWithValue calls below does
                    ' not matter, because parameters are matched by name.
                    mySQLStr = "INSERT INTO DRItems VALUES (@ItemStamp, @OwnerNumber, @Count, @Type, @OwnerPrefix, @OwnerAccessLevel, @IsCompleted, @IsMACompleted, @IsCECompleted, @IsCOCompleted, @IsDeleted, @DateBegin, @DateEnd, @TimeZone, @HourBegin, @HourEnd, @OwnerVoyageDayNo, @ChartererVoyageDayNo, @WeatherGeneral, @WeatherWind, @WeatherWindForce, @WeatherHullDirection, @WeatherSeaState, @HourEOSP, @HourCOSP, @HourBerthed, @HourUnberthed, @HourNOR, @Distance, @PilotsNo, @TugsNo, @PortName, @NextPortName, @NextPortETA, @NextPortDistance, @AnchorOperation, @HourAnchor, @CommentsMA, @CommentsCE, @CommentsCO, @DateDiscBegin, @DateDiscEnd, @DateLoadBegin, @DateLoadEnd, @HourDiscBegin, @HourDiscEnd, @HourLoadBegin, @HourLoadEnd, @GarbageDischarged, @FWSupplied, @FWOnBoard, @FreeDWT, @FreeVolume, @DraftAFT, @DraftFWD, @ExtraDataMA1, @ExtraDataMA2, @ExtraDataCE1, @ExtraDataCE2, @ExtraDataCO1, @ExtraDataCO2, @DRI_TimeType, @DRI_TotalCargoOnBoard, @DRI_PortPrefix, @DRI_DWTCarried, @DRI_WaterDensity)"
                    ' A new command replaces the SELECT on the same, still open connection; the
                    ' reader was closed just before.
                    mySQLCmd = New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
                    ' Each parameter takes its type from the property: strings go as NVarChar,
                    ' Integers as Int, Booleans as Bit, Dates as DateTime and Singles as Real.
                    mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    mySQLCmd.Parameters.AddWithValue("@OwnerNumber", _OwnerNumber)
                    mySQLCmd.Parameters.AddWithValue("@Count", _Count)
                    mySQLCmd.Parameters.AddWithValue("@Type", _Type)
                    mySQLCmd.Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                    mySQLCmd.Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                    mySQLCmd.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsMACompleted", _IsMACompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsCECompleted", _IsCECompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsCOCompleted", _IsCOCompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    mySQLCmd.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    mySQLCmd.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    mySQLCmd.Parameters.AddWithValue("@TimeZone", _TimeZone)
                    mySQLCmd.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    mySQLCmd.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    mySQLCmd.Parameters.AddWithValue("@OwnerVoyageDayNo", _OwnerVoyageDayNo)
                    mySQLCmd.Parameters.AddWithValue("@ChartererVoyageDayNo", _ChartererVoyageDayNo)
                    mySQLCmd.Parameters.AddWithValue("@WeatherGeneral", _WeatherGeneral)
                    mySQLCmd.Parameters.AddWithValue("@WeatherWind", _WeatherWind)
                    mySQLCmd.Parameters.AddWithValue("@WeatherWindForce", _WeatherWindForce)
                    mySQLCmd.Parameters.AddWithValue("@WeatherHullDirection", _WeatherHullDirection)
                    mySQLCmd.Parameters.AddWithValue("@WeatherSeaState", _WeatherSeaState)
                    mySQLCmd.Parameters.AddWithValue("@HourEOSP", _HourEOSP)
                    mySQLCmd.Parameters.AddWithValue("@HourCOSP", _HourCOSP)
                    mySQLCmd.Parameters.AddWithValue("@HourBerthed", _HourBerthed)
                    mySQLCmd.Parameters.AddWithValue("@HourUnberthed", _HourUnberthed)
                    mySQLCmd.Parameters.AddWithValue("@HourNOR", _HourNOR)
                    mySQLCmd.Parameters.AddWithValue("@Distance", _Distance)
                    mySQLCmd.Parameters.AddWithValue("@PilotsNo", _PilotsNo)
                    mySQLCmd.Parameters.AddWithValue("@TugsNo", _TugsNo)
                    mySQLCmd.Parameters.AddWithValue("@PortName", _PortName)
                    ' PortCode fills the @DRI_PortPrefix slot, which the VALUES list places among
                    ' the DRI_ columns at its end.
                    mySQLCmd.Parameters.AddWithValue("@DRI_PortPrefix", _PortCode)
                    mySQLCmd.Parameters.AddWithValue("@NextPortName", _NextPortName)
                    mySQLCmd.Parameters.AddWithValue("@NextPortETA", _NextPortETA)
                    mySQLCmd.Parameters.AddWithValue("@NextPortDistance", _NextPortDistance)
                    mySQLCmd.Parameters.AddWithValue("@AnchorOperation", _AnchorOperation)
                    mySQLCmd.Parameters.AddWithValue("@HourAnchor", _HourAnchor)
                    mySQLCmd.Parameters.AddWithValue("@CommentsMA", _CommentsMA)
                    mySQLCmd.Parameters.AddWithValue("@CommentsCE", _CommentsCE)
                    mySQLCmd.Parameters.AddWithValue("@CommentsCO", _CommentsCO)
                    mySQLCmd.Parameters.AddWithValue("@DateDiscBegin", _DateDiscBegin)
                    mySQLCmd.Parameters.AddWithValue("@DateDiscEnd", _DateDiscEnd)
                    mySQLCmd.Parameters.AddWithValue("@DateLoadBegin", _DateLoadBegin)
                    mySQLCmd.Parameters.AddWithValue("@DateLoadEnd", _DateLoadEnd)
                    mySQLCmd.Parameters.AddWithValue("@HourDiscBegin", _HourDiscBegin)
                    mySQLCmd.Parameters.AddWithValue("@HourDiscEnd", _HourDiscEnd)
                    mySQLCmd.Parameters.AddWithValue("@HourLoadBegin", _HourLoadBegin)
                    mySQLCmd.Parameters.AddWithValue("@HourLoadEnd", _HourLoadEnd)
                    mySQLCmd.Parameters.AddWithValue("@GarbageDischarged", _GarbageDischarged)
                    mySQLCmd.Parameters.AddWithValue("@FWSupplied", _FWSupplied)
                    mySQLCmd.Parameters.AddWithValue("@FWOnBoard", _FWOnBoard)
                    mySQLCmd.Parameters.AddWithValue("@DRI_TotalCargoOnBoard", _TotalCargoOnBoard)
                    mySQLCmd.Parameters.AddWithValue("@DRI_DWTCarried", _DWTCarried)
                    mySQLCmd.Parameters.AddWithValue("@DRI_WaterDensity", _WaterDensity)
                    mySQLCmd.Parameters.AddWithValue("@FreeDWT", _FreeDWT)
                    mySQLCmd.Parameters.AddWithValue("@FreeVolume", _FreeVolume)
                    mySQLCmd.Parameters.AddWithValue("@DraftAFT", _DraftAFT)
                    mySQLCmd.Parameters.AddWithValue("@DraftFWD", _DraftFWD)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataMA1", _ExtraDataMA1)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataMA2", _ExtraDataMA2)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCE1", _ExtraDataCE1)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCE2", _ExtraDataCE2)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCO1", _ExtraDataCO1)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCO2", _ExtraDataCO2)
                    mySQLCmd.Parameters.AddWithValue("@DRI_TimeType", _TimeType)
                    ' For a single inserted row this is 1. Otherwise the INSERT throws into the
                    ' Catch.
                    Dim i As Integer = mySQLCmd.ExecuteNonQuery()
                    ' Closed before logging, so the logger's work runs with this connection
                    ' already shut.
                    mySQLConnection.Close()
                    ' The log is marked "Y" only after ExecuteNonQuery has returned. SyncError is
                    ' left untouched on success, since only the error paths set it.
                    ExportLogger.Synchronized = "Y"
                    ' The file name passed by the caller is stored with every logged outcome,
                    ' success or failure.
                    ExportLogger.SyncFileName = SyncFileName
                    ' Writes the log entry. Every call in this class passes False.
                    ExportLogger.UpdateEditEntry(False)
                    ' The Finally still runs before the value reaches the caller.
                    Return i
                Else
                    ' Error: Record already exists
                    mySQLRdr.Close()
                    ' Closed before the duplicate is logged, as on the success path.
                    mySQLConnection.Close()
                    ' -1 is the duplicate code. The other updates use -2, -3 and -4, so the log
                    ' shows which check rejected the entry.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' -1 reaches the caller as well as the log.
                    Return -1
                End If
            Catch ex As Exception
                ' A failure is shown in a message box and not rethrown. The function then ends
                ' without a Return, so it gives 0, and no export log entry is written for that
                ' attempt.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on every path out of the Try, including the Returns above.
                mySQLConnection.Close()
            End Try
        Else
            ' No connection string --> Vessel is N/A or Connection is N/A
            ExportLogger.Synchronized = "Err"
            ' -4 is the same code in all four update methods.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' Returned without any database contact.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row that has this ItemStamp. Returns rows updated, -2 when no row has
    ''' this ItemStamp, -4 without a connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        ' The same empty-connection test as UpdateNew, with the same -4 result.
        If ConnectionString <> "" Then
            ' Check if record exists
            Dim mySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            ' Looks the row up by ItemStamp only.
            Dim mySQLStr As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim mySQLCmd As New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
            ' The stamp goes in as an NVarChar parameter.
            mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                ' A failed open falls to the Catch below.
                mySQLConnection.Open()
                Dim mySQLRdr As SqlClient.SqlDataReader = mySQLCmd.ExecuteReader
                ' Existence is checked by ItemStamp only, so an edit may change OwnerNumber and
                ' Count. No duplicate check on that pair is made here.
                If mySQLRdr.Read() = True Then
                    ' The reader must be closed before the UPDATE runs on the same connection,
                    ' because by default a SqlClient connection allows one open reader at a time.
                    mySQLRdr.Close()
                    ' Every column except IsDeleted is rewritten here. An edit therefore never
                    ' changes whether the entry is marked deleted; only UpdateDelete and
                    ' UpdateUnDelete touch that flag. ItemStamp is set to the same value it is
                    ' matched on, so it stays as it was.
                    mySQLStr = "UPDATE DRItems SET " & _
                               "ItemStamp=@ItemStamp, " & _
                               "OwnerNumber=@OwnerNumber, " & _
                               "Count=@Count, " & _
                               "Type=@Type, " & _
                               "OwnerPrefix=@OwnerPrefix, " & _
                               "OwnerAccessLevel=@OwnerAccessLevel, " & _
                               "IsCompleted=@IsCompleted, " & _
                               "IsMACompleted=@IsMACompleted, " & _
                               "IsCECompleted=@IsCECompleted, " & _
                               "IsCOCompleted=@IsCOCompleted, " & _
                               "DateBegin=@DateBegin, " & _
                               "DateEnd=@DateEnd, " & _
                               "TimeZone=@TimeZone, " & _
                               "HourBegin=@HourBegin, " & _
                               "HourEnd=@HourEnd, " & _
                               "OwnerVoyageDayNo=@OwnerVoyageDayNo, " & _
                               "ChartererVoyageDayNo=@ChartererVoyageDayNo, " & _
                               "WeatherGeneral=@WeatherGeneral, " & _
                               "WeatherWind=@WeatherWind, " & _
                               "WeatherWindForce=@WeatherWindForce, " & _
                               "WeatherHullDirection=@WeatherHullDirection, " & _
                               "WeatherSeaState=@WeatherSeaState, " & _
                               "HourEOSP=@HourEOSP, " & _
                               "HourCOSP=@HourCOSP, " & _
                               "HourBerthed=@HourBerthed, " & _
                               "HourUnberthed=@HourUnberthed, " & _
                               "HourNOR=@HourNOR, " & _
                               "Distance=@Distance, " & _
                               "PilotsNo=@PilotsNo, " & _
                               "TugsNo=@TugsNo, " & _
                               "PortName=@PortName, " & _
                               "DRI_PortPrefix=@DRI_PortPrefix, " & _
                               "NextPortName=@NextPortName, " & _
                               "NextPortETA=@NextPortETA, " & _
                               "NextPortDistance=@NextPortDistance, " & _
                               "AnchorOperation=@AnchorOperation, " & _
                               "HourAnchor=@HourAnchor, " & _
                               "CommentsMA=@CommentsMA, " & _
                               "CommentsCE=@CommentsCE, " & _
                               "CommentsCO=@CommentsCO, " & _
                               "DateDiscBegin=@DateDiscBegin, " & _
                               "DateDiscEnd=@DateDiscEnd, " & _
                               "DateLoadBegin=@DateLoadBegin, " & _
                               "DateLoadEnd=@DateLoadEnd, " & _
                               "HourDiscBegin=@HourDiscBegin, " & _
                               "HourDiscEnd=@HourDiscEnd, " & _
                               "HourLoadBegin=@HourLoadBegin, " & _
                               "HourLoadEnd=@HourLoadEnd, " & _
                               "GarbageDischarged=@GarbageDischarged, " & _
                               "FWSupplied=@FWSupplied, " & _
                               "FWOnBoard=@FWOnBoard, " & _
                               "FreeDWT=@FreeDWT, " & _
                               "FreeVolume=@FreeVolume, " & _
                               "DraftAFT=@DraftAFT, " & _
                               "DraftFWD=@DraftFWD, " & _
                               "ExtraDataMA1=@ExtraDataMA1, " & _
                               "ExtraDataMA2=@ExtraDataMA2, " & _
                               "ExtraDataCE1=@ExtraDataCE1, " & _
                               "ExtraDataCE2=@ExtraDataCE2, " & _
                               "ExtraDataCO1=@ExtraDataCO1, " & _
                               "ExtraDataCO2=@ExtraDataCO2, " & _
                               "DRI_TimeType=@DRI_TimeType, " & _
                               "DRI_TotalCargoOnBoard=@DRI_TotalCargoOnBoard, " & _
                               "DRI_DWTCarried=@DRI_DWTCarried, " & _
                               "DRI_WaterDensity=@DRI_WaterDensity " & _
                               "WHERE ItemStamp=@ItemStamp"
                    ' A new command on the same open connection, built after the reader was
                    ' closed.
                    mySQLCmd = New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
                    ' @ItemStamp appears twice in the SQL, in SET and in WHERE, but one parameter
                    ' serves both, because SqlClient binds parameters by name.
                    mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    mySQLCmd.Parameters.AddWithValue("@OwnerNumber", _OwnerNumber)
                    mySQLCmd.Parameters.AddWithValue("@Count", _Count)
                    mySQLCmd.Parameters.AddWithValue("@Type", _Type)
                    mySQLCmd.Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                    mySQLCmd.Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                    mySQLCmd.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsMACompleted", _IsMACompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsCECompleted", _IsCECompleted)
                    mySQLCmd.Parameters.AddWithValue("@IsCOCompleted", _IsCOCompleted)
                    mySQLCmd.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    mySQLCmd.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    mySQLCmd.Parameters.AddWithValue("@TimeZone", _TimeZone)
                    mySQLCmd.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    mySQLCmd.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    mySQLCmd.Parameters.AddWithValue("@OwnerVoyageDayNo", _OwnerVoyageDayNo)
                    mySQLCmd.Parameters.AddWithValue("@ChartererVoyageDayNo", _ChartererVoyageDayNo)
                    mySQLCmd.Parameters.AddWithValue("@WeatherGeneral", _WeatherGeneral)
                    mySQLCmd.Parameters.AddWithValue("@WeatherWind", _WeatherWind)
                    mySQLCmd.Parameters.AddWithValue("@WeatherWindForce", _WeatherWindForce)
                    mySQLCmd.Parameters.AddWithValue("@WeatherHullDirection", _WeatherHullDirection)
                    mySQLCmd.Parameters.AddWithValue("@WeatherSeaState", _WeatherSeaState)
                    mySQLCmd.Parameters.AddWithValue("@HourEOSP", _HourEOSP)
                    mySQLCmd.Parameters.AddWithValue("@HourCOSP", _HourCOSP)
                    mySQLCmd.Parameters.AddWithValue("@HourBerthed", _HourBerthed)
                    mySQLCmd.Parameters.AddWithValue("@HourUnberthed", _HourUnberthed)
                    mySQLCmd.Parameters.AddWithValue("@HourNOR", _HourNOR)
                    mySQLCmd.Parameters.AddWithValue("@Distance", _Distance)
                    mySQLCmd.Parameters.AddWithValue("@PilotsNo", _PilotsNo)
                    mySQLCmd.Parameters.AddWithValue("@TugsNo", _TugsNo)
                    mySQLCmd.Parameters.AddWithValue("@PortName", _PortName)
                    ' PortCode goes to DRI_PortPrefix, the same mapping as in the insert.
                    mySQLCmd.Parameters.AddWithValue("@DRI_PortPrefix", _PortCode)
                    mySQLCmd.Parameters.AddWithValue("@NextPortName", _NextPortName)
                    mySQLCmd.Parameters.AddWithValue("@NextPortETA", _NextPortETA)
                    mySQLCmd.Parameters.AddWithValue("@NextPortDistance", _NextPortDistance)
                    mySQLCmd.Parameters.AddWithValue("@AnchorOperation", _AnchorOperation)
                    mySQLCmd.Parameters.AddWithValue("@HourAnchor", _HourAnchor)
                    mySQLCmd.Parameters.AddWithValue("@CommentsMA", _CommentsMA)
                    mySQLCmd.Parameters.AddWithValue("@CommentsCE", _CommentsCE)
                    mySQLCmd.Parameters.AddWithValue("@CommentsCO", _CommentsCO)
                    mySQLCmd.Parameters.AddWithValue("@DateDiscBegin", _DateDiscBegin)
                    mySQLCmd.Parameters.AddWithValue("@DateDiscEnd", _DateDiscEnd)
                    mySQLCmd.Parameters.AddWithValue("@DateLoadBegin", _DateLoadBegin)
                    mySQLCmd.Parameters.AddWithValue("@DateLoadEnd", _DateLoadEnd)
                    mySQLCmd.Parameters.AddWithValue("@HourDiscBegin", _HourDiscBegin)
                    mySQLCmd.Parameters.AddWithValue("@HourDiscEnd", _HourDiscEnd)
                    mySQLCmd.Parameters.AddWithValue("@HourLoadBegin", _HourLoadBegin)
                    mySQLCmd.Parameters.AddWithValue("@HourLoadEnd", _HourLoadEnd)
                    mySQLCmd.Parameters.AddWithValue("@GarbageDischarged", _GarbageDischarged)
                    mySQLCmd.Parameters.AddWithValue("@FWSupplied", _FWSupplied)
                    mySQLCmd.Parameters.AddWithValue("@FWOnBoard", _FWOnBoard)
                    mySQLCmd.Parameters.AddWithValue("@DRI_TotalCargoOnBoard", _TotalCargoOnBoard)
                    mySQLCmd.Parameters.AddWithValue("@DRI_DWTCarried", _DWTCarried)
                    mySQLCmd.Parameters.AddWithValue("@DRI_WaterDensity", _WaterDensity)
                    mySQLCmd.Parameters.AddWithValue("@FreeDWT", _FreeDWT)
                    mySQLCmd.Parameters.AddWithValue("@FreeVolume", _FreeVolume)
                    mySQLCmd.Parameters.AddWithValue("@DraftAFT", _DraftAFT)
                    mySQLCmd.Parameters.AddWithValue("@DraftFWD", _DraftFWD)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataMA1", _ExtraDataMA1)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataMA2", _ExtraDataMA2)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCE1", _ExtraDataCE1)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCE2", _ExtraDataCE2)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCO1", _ExtraDataCO1)
                    mySQLCmd.Parameters.AddWithValue("@ExtraDataCO2", _ExtraDataCO2)
                    mySQLCmd.Parameters.AddWithValue("@DRI_TimeType", _TimeType)
                    ' Counts every row with this ItemStamp, so several stored copies give a result
                    ' above 1.
                    Dim i As Integer = mySQLCmd.ExecuteNonQuery()
                    mySQLConnection.Close()
                    ' Logged the same way as a successful insert.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' The Finally still runs before the count reaches the caller.
                    Return i
                Else
                    ' Have not found any record --> Reject
                    mySQLRdr.Close()
                    ' Closed before the rejection is logged.
                    mySQLConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' -2 is the edit-not-found code, used only by this method.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                ' A failure here returns 0 and writes no log entry, as in UpdateNew.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closes the connection on every path out of the Try.
                mySQLConnection.Close()
            End Try
        Else
            ' No connection string --> Vessel is N/A or Connection is N/A
            ExportLogger.Synchronized = "Err"
            ' The no-connection code shared by all four updates.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Marks the entry deleted by setting IsDeleted. The row stays in DRItems and can be restored
    ''' by UpdateUnDelete. Returns rows updated, -3 when no row has this ItemStamp, -4 without a
    ''' connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        ' The same empty-connection test as the other updates.
        If ConnectionString <> "" Then
            ' Check if record exists
            Dim mySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            ' Existence is checked by ItemStamp, the same as in UpdateEdit.
            Dim mySQLStr As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim mySQLCmd As New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
            mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                mySQLConnection.Open()
                Dim mySQLRdr As SqlClient.SqlDataReader = mySQLCmd.ExecuteReader
                If mySQLRdr.Read() = True Then
                    ' Closed before the UPDATE runs on the same connection.
                    mySQLRdr.Close()
                    ' Only IsDeleted changes. Every other column keeps its stored value, even if
                    ' properties were changed in memory.
                    mySQLStr = "UPDATE DRItems SET " & _
                               "IsDeleted=@IsDeleted " & _
                               "WHERE ItemStamp=@ItemStamp"
                    ' A new command on the still open connection.
                    mySQLCmd = New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
                    ' The in-memory flag is set before the update runs, so the object and the
                    ' parameter below agree. It is not reset if ExecuteNonQuery throws.
                    _IsDeleted = True
                    mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' The flag is sent as a Bit parameter.
                    mySQLCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ' Every row with this stamp is marked, so the count can exceed 1.
                    Dim i As Integer = mySQLCmd.ExecuteNonQuery()
                    mySQLConnection.Close()
                    ' Logged as a success with the caller's file name.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return i
                Else
                    ' Not found --> Error
                    mySQLRdr.Close()
                    mySQLConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' UpdateDelete and UpdateUnDelete share -3, so SyncError alone does not tell
                    ' which of the two failed.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' Message box, no rethrow; the function returns 0 and writes no log entry.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRItem_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closes the connection on every path out of the Try.
                mySQLConnection.Close()
            End Try
        Else
            ' No connection string --> Vessel is N/A or Connection is N/A
            ExportLogger.Synchronized = "Err"
            ' The shared no-connection code.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            ' Returned without any database contact.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Clears IsDeleted on the row with this ItemStamp, reversing UpdateDelete. Return codes are
    ''' the same, including -3 when the row is not found.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        ' The same empty-connection test as the other updates.
        If ConnectionString <> "" Then
            ' Check if record exists
            Dim mySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            ' Existence is checked by ItemStamp, as in UpdateDelete.
            Dim mySQLStr As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim mySQLCmd As New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
            mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                mySQLConnection.Open()
                Dim mySQLRdr As SqlClient.SqlDataReader = mySQLCmd.ExecuteReader
                If mySQLRdr.Read() = True Then
                    ' Closed before the UPDATE runs on the same connection.
                    mySQLRdr.Close()
                    mySQLStr = "UPDATE DRItems SET " & _
                               "IsDeleted=@IsDeleted " & _
                               "WHERE ItemStamp=@ItemStamp"
                    ' Only IsDeleted is written; all other stored columns keep their values.
                    mySQLCmd = New SqlClient.SqlCommand(mySQLStr, mySQLConnection)
                    ' Cleared before the update runs, mirroring UpdateDelete. It is not set back
                    ' if ExecuteNonQuery throws.
                    _IsDeleted = False
                    mySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    mySQLCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ' Every row with this stamp is cleared.
                    Dim i As Integer = mySQLCmd.ExecuteNonQuery()
                    mySQLConnection.Close()
                    ' Logged as a success with the caller's file name.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return i
                Else
                    ' Not found --> Error
                    mySQLRdr.Close()
                    mySQLConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' The same -3 code as UpdateDelete's not-found case.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' The same handling as the other updates: message box, no rethrow, result 0, no
                ' log entry.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRItem_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closes the connection on every path out of the Try.
                mySQLConnection.Close()
            End Try
        Else
            ' No connection string --> Vessel is N/A or Connection is N/A
            ExportLogger.Synchronized = "Err"
            ' The shared no-connection code.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            ' Returned without any database contact.
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' The first Dispose call sets this to True.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose releases nothing; it only sets disposedValue, since every method opens and
        ' closes its own connection.
        If Not Me.disposedValue Then
            ' The class holds no resources, so this branch is empty.
            If disposing Then
            End If
        End If
        ' Set on every call, so any later call finds it already True.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to finalize this object. The class declares no Finalize, so
        ' nothing else changes.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
