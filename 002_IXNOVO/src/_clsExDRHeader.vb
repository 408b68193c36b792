' Holds one DRHeaders row from a vessel database and writes it back to that database during an
' export sync, reporting each outcome through a clsExportLogger. A constructor either builds a
' blank record with a fresh GUID as its ItemStamp or loads the row whose ItemStamp matches,
' replacing DBNull columns with defaults. UpdateNew, UpdateEdit, UpdateDelete and UpdateUnDelete
' each look the row up first, then insert it, overwrite it or flip its IsDeleted column. Each then
' sets Synchronized, SyncFileName and sometimes SyncError on the logger and calls
' UpdateEditEntry(False). Their Integer result is the affected row count on success or a negative
' code for a known failure.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

''' <summary>
''' Each instance maps one-to-one onto a DRHeaders row keyed by ItemStamp. The properties are
''' auto-implemented, so the methods read and write their backing fields (_Number, _Count and so on)
''' directly.
''' </summary>
Public Class _clsExDRHeader
    Implements IDisposable
    ''' <summary>
    ''' Passed to the clsExportLogger built in each constructor, so the logger entry and this header
    ''' are tied to the same export item.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key used in every SELECT and UPDATE here. A blank record receives a new GUID string. A
    ''' loaded record keeps the caller's value, even when no matching row exists.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property Number As String
    Public Property Count As Integer
    Public Property Status As String
    Public Property DateDRBegin As Date
    Public Property DateDREnd As Date
    Public Property HourFrom As String
    Public Property HourTo As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    Public Property MasterName As String
    Public Property CEName As String
    Public Property COName As String
    Public Property InitialLat As String
    Public Property InitialLon As String
    Public Property FinalLat As String
    Public Property FinalLon As String
    Public Property Distance As Single
    Public Property Comments As String
    Public Property OwnerPrefix As String
    Public Property OwnerAccessLevel As String
    Public Property OpenerPrefix As String
    Public Property OpenerAccessLevel As String
    ''' <summary>
    ''' Set to "T" for blank records only. It is never read from or written to DRHeaders by the SQL
    ''' here, so a loaded record leaves it at Nothing.
    ''' </summary>
    Public Property LocationControl As String
    ''' <summary>
    ''' IsNew and IsEdited are set by the constructors but are not consulted by any Update method.
    ''' Callers decide which Update method to invoke.
    ''' </summary>
    Public Property IsNew As Boolean
    Public Property IsEdited As Boolean
    Public Property IsCompleted As Boolean
    Public Property IsDeleted As Boolean
    Public Property TimeType As String
    ''' <summary>
    ''' An empty value makes every Update method skip the database and return -4. It also makes the
    ''' loading constructor leave the fields unset.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Public so callers can read the sync status after an Update call. Every Update path writes to
    ''' it before returning.
    ''' </summary>
    Public ExportLogger As clsExportLogger
    ''' <summary>
    ''' Builds a blank, unsaved header for the current user without touching the database. It is
    ''' meant to be followed by UpdateNew.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID string makes the new ItemStamp unique, so the later UpdateNew lookup
        ' normally finds no row and inserts.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _Count = 0
        _Number = ""
        _Status = ""
        _DateDRBegin = Date.Today
        _DateDREnd = Date.Today
        _HourFrom = ""
        _HourTo = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _MasterName = ""
        _CEName = ""
        _COName = ""
        _InitialLat = ""
        _InitialLon = ""
        _FinalLat = ""
        _FinalLon = ""
        _Distance = 0
        _Comments = ""
        ' Owner fields get fixed literal defaults, while the opener fields below come from the
        ' logged-in user.
        _OwnerPrefix = "MA"
        _OwnerAccessLevel = "5"
        ' Takes the first two characters of the current login, for example "ABsmith" gives "AB". A
        ' login shorter than two characters makes Substring throw here.
        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
        _LocationControl = "T"
        _IsNew = True
        _IsEdited = False
        _IsCompleted = False
        _IsDeleted = False
        ' "CET" is the default stored in DRH_TimeType when nothing else is known.
        _TimeType = "CET"
    End Sub
    ''' <summary>
    ''' Loads an existing header by ItemStamp. An empty ItemStamp falls through to a blank record
    ''' with a new GUID, the same as the first constructor.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ' The logger is created before any branching, so ExportLogger exists on every path,
        ' including a failed load.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string the data fields are never assigned. They keep their
            ' type defaults: Nothing for strings, 0 for numbers, False for flags and Date.MinValue
            ' for dates.
            If ConnectionString <> "" Then
                Dim SQLcnVessel As SqlConnection
                Dim SQLcmVessel As SqlCommand
                Dim SQLdrVessel As SqlDataReader
                Dim SQLstVessel As String
                SQLcnVessel = New SqlConnection(ConnectionString)
                ' Reads all columns, and each column is then fetched by name. Column order in the
                ' table therefore does not matter for loading.
                SQLstVessel = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
                SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
                With SQLcmVessel
                    .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                End With
                Try
                    SQLcnVessel.Open()
                    SQLdrVessel = SQLcmVessel.ExecuteReader
                    ' Only the first matching row is used. Each column is checked for DBNull and
                    ' replaced by the same default a blank record would get.
                    If SQLdrVessel.Read = True Then
                        If SQLdrVessel("Number") Is DBNull.Value Then
                            _Number = ""
                        Else
                            _Number = SQLdrVessel("Number").ToString
                        End If
                        If SQLdrVessel("Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            ' The Object value is converted to Integer implicitly. The same
                            ' conversion applies to the dates, Distance and the two Boolean flags
                            ' below.
                            _Count = SQLdrVessel("Count")
                        End If
                        If SQLdrVessel("Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = SQLdrVessel("Status").ToString
                        End If
                        If SQLdrVessel("DateDRBegin") Is DBNull.Value Then
                            _DateDRBegin = Date.Today
                        Else
                            _DateDRBegin = SQLdrVessel("DateDRBegin")
                        End If
                        If SQLdrVessel("DateDREnd") Is DBNull.Value Then
                            _DateDREnd = Date.Today
                        Else
                            _DateDREnd = SQLdrVessel("DateDREnd")
                        End If
                        If SQLdrVessel("HourFrom") Is DBNull.Value Then
                            _HourFrom = ""
                        Else
                            _HourFrom = SQLdrVessel("HourFrom").ToString
                        End If
                        If SQLdrVessel("HourTo") Is DBNull.Value Then
                            _HourTo = ""
                        Else
                            _HourTo = SQLdrVessel("HourTo").ToString
                        End If
                        If SQLdrVessel("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = SQLdrVessel("OwnerVoyageNumber").ToString
                        End If
                        If SQLdrVessel("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = SQLdrVessel("ChartererVoyageNumber").ToString
                        End If
                        If SQLdrVessel("MasterName") Is DBNull.Value Then
                            _MasterName = ""
                        Else
                            _MasterName = SQLdrVessel("MasterName").ToString
                        End If
                        If SQLdrVessel("CEName") Is DBNull.Value Then
                            _CEName = ""
                        Else
                            _CEName = SQLdrVessel("CEName").ToString
                        End If
                        If SQLdrVessel("COName") Is DBNull.Value Then
                            _COName = ""
                        Else
                            _COName = SQLdrVessel("COName").ToString
                        End If
                        If SQLdrVessel("InitialLat") Is DBNull.Value Then
                            _InitialLat = ""
                        Else
                            _InitialLat = SQLdrVessel("InitialLat").ToString
                        End If
                        If SQLdrVessel("InitialLon") Is DBNull.Value Then
                            _InitialLon = ""
                        Else
                            _InitialLon = SQLdrVessel("InitialLon").ToString
                        End If
                        If SQLdrVessel("FinalLat") Is DBNull.Value Then
                            _FinalLat = ""
                        Else
                            _FinalLat = SQLdrVessel("FinalLat").ToString
                        End If
                        If SQLdrVessel("FinalLon") Is DBNull.Value Then
                            _FinalLon = ""
                        Else
                            _FinalLon = SQLdrVessel("FinalLon").ToString
                        End If
                        If SQLdrVessel("Distance") Is DBNull.Value Then
                            _Distance = 0
                        Else
                            _Distance = SQLdrVessel("Distance")
                        End If
                        If SQLdrVessel("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = SQLdrVessel("Comments").ToString
                        End If
                        ' A null OwnerPrefix or OwnerAccessLevel falls back to the current user's
                        ' login prefix and access level, not to the "MA" and "5" used for blank
                        ' records.
                        If SQLdrVessel("OwnerPrefix") Is DBNull.Value Then
                            _OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Else
                            _OwnerPrefix = SQLdrVessel("OwnerPrefix").ToString
                        End If
                        If SQLdrVessel("OwnerAccessLevel") Is DBNull.Value Then
                            _OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Else
                            _OwnerAccessLevel = SQLdrVessel("OwnerAccessLevel").ToString
                        End If
                        If SQLdrVessel("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = SQLdrVessel("IsCompleted")
                        End If
                        If SQLdrVessel("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = SQLdrVessel("IsDeleted")
                        End If
                        If SQLdrVessel("DRH_TimeType") Is DBNull.Value Then
                            _TimeType = "CET"
                        Else
                            _TimeType = SQLdrVessel("DRH_TimeType").ToString
                        End If
                        ' Opener fields always reflect whoever is logged in now, regardless of who
                        ' owns the stored row.
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        ' Marks the record as loaded and unmodified. LocationControl is not
                        ' assigned on this branch.
                        _IsNew = False
                        _IsEdited = False
                    Else
                        _Number = ""
                        _Count = 0
                        _Status = ""
                        _DateDRBegin = Date.Today
                        _DateDREnd = Date.Today
                        _HourFrom = ""
                        _HourTo = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _MasterName = ""
                        _CEName = ""
                        _COName = ""
                        _InitialLat = ""
                        _InitialLon = ""
                        _FinalLat = ""
                        _FinalLon = ""
                        _Distance = 0
                        _Comments = ""
                        _OwnerPrefix = "MA"
                        _OwnerAccessLevel = "5"
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        _LocationControl = "T"
                        _IsNew = True
                        _IsEdited = False
                        _IsCompleted = False
                        _IsDeleted = False
                        _TimeType = "CET"
                        _ConnectionString = VesselConnectionString
                    End If
                    ' The reader is closed before the connection so the connection can be released
                    ' cleanly.
                    SQLdrVessel.Close()
                    SQLcnVessel.Close()
                Catch ex As Exception
                    SQLcnVessel.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExDRHeader_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty ItemStamp: a new GUID and blank defaults are used, and the database is not
            ' queried.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _Number = ""
            _Count = 0
            _Status = ""
            _DateDRBegin = Date.Today
            _DateDREnd = Date.Today
            _HourFrom = ""
            _HourTo = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _MasterName = ""
            _CEName = ""
            _COName = ""
            _InitialLat = ""
            _InitialLon = ""
            _FinalLat = ""
            _FinalLon = ""
            _Distance = 0
            _Comments = ""
            _OwnerPrefix = "MA"
            _OwnerAccessLevel = "5"
            _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
            _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
            _LocationControl = "T"
            _IsNew = True
            _IsEdited = False
            _IsCompleted = False
            _IsDeleted = False
            _TimeType = "CET"
            _ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Inserts this header only if no row already has both the same ItemStamp and the same Number.
    ''' Returns the ExecuteNonQuery row count, -1 when such a row exists, -4 when there is no
    ''' connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim SQLcnVessel As SqlConnection
            Dim SQLcmVessel As SqlCommand
            Dim SQLdrVessel As SqlDataReader
            Dim SQLstVessel As String
            SQLcnVessel = New SqlConnection(ConnectionString)
            ' The duplicate check matches ItemStamp and Number together. A row with the same
            ' ItemStamp but a different Number does not count as an existing row.
            SQLstVessel = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp AND Number=@Number"
            SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
            With SQLcmVessel
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                .Parameters.AddWithValue("@Number", _Number)
            End With
            Try
                SQLcnVessel.Open()
                SQLdrVessel = SQLcmVessel.ExecuteReader
                If SQLdrVessel.Read <> True Then
                    ' The reader must be closed before another command runs on the same
                    ' SqlConnection, because an open reader keeps the connection busy.
                    SQLdrVessel.Close()
                    ' The VALUES list is positional with 24 parameters. The DRHeaders columns must
                    ' appear in exactly this order, ending with IsCompleted, IsDeleted and
                    ' DRH_TimeType.
                    SQLstVessel = "INSERT INTO DRHeaders VALUES (@ItemStamp, @Number, @Count, @Status, @DateDRBegin, @DateDREnd, @HourFrom, @HourTo, @OwnerVoyageNumber, @ChartererVoyageNumber, @MasterName, @CEName, @COName, @InitialLat, @InitialLon, @FinalLat, @FinalLon, @Distance, @Comments, @OwnerPrefix, @OwnerAccessLevel, @IsCompleted, @IsDeleted, @DRH_TimeType)"
                    SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
                    With SQLcmVessel
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@Number", _Number)
                        .Parameters.AddWithValue("@Count", _Count)
                        .Parameters.AddWithValue("@Status", _Status)
                        .Parameters.AddWithValue("@DateDRBegin", _DateDRBegin)
                        .Parameters.AddWithValue("@DateDREnd", _DateDREnd)
                        .Parameters.AddWithValue("@HourFrom", _HourFrom)
                        .Parameters.AddWithValue("@HourTo", _HourTo)
                        .Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        .Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        .Parameters.AddWithValue("@MasterName", _MasterName)
                        .Parameters.AddWithValue("@CEName", _CEName)
                        .Parameters.AddWithValue("@COName", _COName)
                        .Parameters.AddWithValue("@InitialLat", _InitialLat)
                        .Parameters.AddWithValue("@InitialLon", _InitialLon)
                        .Parameters.AddWithValue("@FinalLat", _FinalLat)
                        .Parameters.AddWithValue("@FinalLon", _FinalLon)
                        .Parameters.AddWithValue("@Distance", _Distance)
                        .Parameters.AddWithValue("@Comments", _Comments)
                        .Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                        .Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                        .Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                        .Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        .Parameters.AddWithValue("@DRH_TimeType", _TimeType)
                    End With
                    ' Normally 1 for a single inserted row. This count is passed straight back to
                    ' the caller as the success result.
                    Dim Result As Integer = SQLcmVessel.ExecuteNonQuery
                    SQLcnVessel.Close()
                    ' "Y" marks the export item as synchronized. SyncError is not touched on
                    ' success, so a value set earlier on the logger remains.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    SQLdrVessel.Close()
                    SQLcnVessel.Close()
                    ' The row already exists, so it is logged as an error with code -1 and nothing
                    ' is inserted.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                SQLcnVessel.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDRHeader_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' Code -4 is shared by all four Update methods and means no connection string was
            ' available.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites every stored column of the existing row, except IsDeleted, with the in-memory
    ''' values. Returns the row count, -2 when no row has this ItemStamp, -4 without a connection
    ''' string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim SQLcnVessel As SqlConnection
            Dim SQLcmVessel As SqlCommand
            Dim SQLdrVessel As SqlDataReader
            Dim SQLstVessel As String
            SQLcnVessel = New SqlConnection(ConnectionString)
            SQLstVessel = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
            With SQLcmVessel
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            End With
            Try
                SQLcnVessel.Open()
                SQLdrVessel = SQLcmVessel.ExecuteReader
                If SQLdrVessel.Read = True Then
                    SQLdrVessel.Close()
                    ' IsDeleted is deliberately absent from this SET list, so an edit never
                    ' changes the deletion state. Only UpdateDelete and UpdateUnDelete change it.
                    ' ItemStamp is set to the same value it is matched on, so the key stays
                    ' unchanged.
                    SQLstVessel = "UPDATE DRHeaders SET ItemStamp=@ItemStamp, Number=@Number, Count=@Count, Status=@Status, DateDRBegin=@DateDRBegin, DateDREnd=@DateDREnd, HourFrom=@HourFrom, HourTo=@HourTo, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, MasterName=@MasterName, CEName=@CEName, COName=@COName, InitialLat=@InitialLat, InitialLon=@InitialLon, FinalLat=@FinalLat, FinalLon=@FinalLon, Distance=@Distance, Comments=@Comments, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCompleted=@IsCompleted, DRH_TimeType=@DRH_TimeType WHERE ItemStamp=@ItemStamp"
                    SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
                    With SQLcmVessel
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@Number", _Number)
                        .Parameters.AddWithValue("@Count", _Count)
                        .Parameters.AddWithValue("@Status", _Status)
                        .Parameters.AddWithValue("@DateDRBegin", _DateDRBegin)
                        .Parameters.AddWithValue("@DateDREnd", _DateDREnd)
                        .Parameters.AddWithValue("@HourFrom", _HourFrom)
                        .Parameters.AddWithValue("@HourTo", _HourTo)
                        .Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        .Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        .Parameters.AddWithValue("@MasterName", _MasterName)
                        .Parameters.AddWithValue("@CEName", _CEName)
                        .Parameters.AddWithValue("@COName", _COName)
                        .Parameters.AddWithValue("@InitialLat", _InitialLat)
                        .Parameters.AddWithValue("@InitialLon", _InitialLon)
                        .Parameters.AddWithValue("@FinalLat", _FinalLat)
                        .Parameters.AddWithValue("@FinalLon", _FinalLon)
                        .Parameters.AddWithValue("@Distance", _Distance)
                        .Parameters.AddWithValue("@Comments", _Comments)
                        .Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                        .Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                        .Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                        .Parameters.AddWithValue("@DRH_TimeType", _TimeType)
                    End With
                    Dim Result As Integer = SQLcmVessel.ExecuteNonQuery
                    SQLcnVessel.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    SQLdrVessel.Close()
                    SQLcnVessel.Close()
                    ExportLogger.Synchronized = "Err"
                    ' Code -2 means the row to edit was not found. No update was attempted.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                SQLcnVessel.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDRHeader_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to True rather than removing it. Returns the row
    ''' count, -3 when no row has this ItemStamp, -4 without a connection string, and 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim SQLcnVessel As SqlConnection
            Dim SQLcmVessel As SqlCommand
            Dim SQLdrVessel As SqlDataReader
            Dim SQLstVessel As String
            SQLcnVessel = New SqlConnection(ConnectionString)
            SQLstVessel = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
            With SQLcmVessel
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            End With
            Try
                SQLcnVessel.Open()
                SQLdrVessel = SQLcmVessel.ExecuteReader
                If SQLdrVessel.Read = True Then
                    SQLdrVessel.Close()
                    ' Only the IsDeleted column changes. Every other stored value is left as it is
                    ' in the database.
                    SQLstVessel = "UPDATE DRHeaders SET ItemStamp=@ItemStamp, IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
                    With SQLcmVessel
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        ' The literal True is sent instead of _IsDeleted, so the row is flagged
                        ' even if the in-memory flag is still False.
                        .Parameters.AddWithValue("@IsDeleted", True)
                    End With
                    Dim Result As Integer = SQLcmVessel.ExecuteNonQuery
                    ' The in-memory flag is set once the statement has run.
                    _IsDeleted = True
                    SQLcnVessel.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    SQLdrVessel.Close()
                    SQLcnVessel.Close()
                    ExportLogger.Synchronized = "Err"
                    ' Code -3 means the row was not found. UpdateUnDelete uses the same code for
                    ' the same case.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                SQLcnVessel.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDRHeader_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Reverses UpdateDelete by writing IsDeleted = False to the existing row. It has the same
    ''' return codes: the row count, -3, -4, or 0 after an exception.
    ''' </summary>
    Public Function UpdateUnDelete(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim SQLcnVessel As SqlConnection
            Dim SQLcmVessel As SqlCommand
            Dim SQLdrVessel As SqlDataReader
            Dim SQLstVessel As String
            SQLcnVessel = New SqlConnection(ConnectionString)
            SQLstVessel = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
            With SQLcmVessel
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            End With
            Try
                SQLcnVessel.Open()
                SQLdrVessel = SQLcmVessel.ExecuteReader
                If SQLdrVessel.Read = True Then
                    SQLdrVessel.Close()
                    SQLstVessel = "UPDATE DRHeaders SET ItemStamp=@ItemStamp, IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    SQLcmVessel = New SqlCommand(SQLstVessel, SQLcnVessel)
                    With SQLcmVessel
                        ' The in-memory flag is cleared before the statement runs. If
                        ' ExecuteNonQuery then throws, _IsDeleted is already False while the
                        ' stored row may still be flagged.
                        _IsDeleted = False
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    End With
                    Dim Result As Integer = SQLcmVessel.ExecuteNonQuery
                    SQLcnVessel.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                Else
                    SQLdrVessel.Close()
                    SQLcnVessel.Close()
                    ExportLogger.Synchronized = "Err"
                    ' The row to undelete was not found. This is logged as -3 with no update
                    ' attempted.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                SQLcnVessel.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExDRHeader_UpdateUndelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Prevents Dispose(Boolean) from running its body twice. No resources are released here, and
    ''' ExportLogger is not disposed by this class.
    ''' </summary>
    Private disposedValue As Boolean ' Pour détecter les appels redondants

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Both branches are empty, so disposal only sets the flag. Connections are opened and
        ' closed inside each method and are not held between calls.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code a été ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Supprimable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne changez pas ce code. Placez le code de nettoyage dans Dispose(disposing As Boolean) plus haut.
        Dispose(True)
        ' The class declares no finalizer, so suppressing finalization only follows the standard
        ' dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
