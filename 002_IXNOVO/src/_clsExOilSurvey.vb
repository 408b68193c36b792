' Represents one oil operation row of the DROilOperation table, keyed by a GUID string in
' ItemStamp, and writes it into the database named by a connection string. A constructor either
' starts a fresh record with defaults or, given an ItemStamp, loads the matching row. UpdateNew,
' UpdateEdit, UpdateDelete and UpdateUnDelete then insert, overwrite, flag or unflag that row.
' When a connection string and an OperationKind are present, each write method first selects the
' row by ItemStamp to decide whether it may proceed, opens and disposes its own connection, and
' reports the outcome to the shared ExportLogger with the caller's SyncFileName. Negative return
' values are status codes; otherwise the result is the affected row count, or 0 when an exception
' was caught or OperationKind is empty.
Imports System.Data.SqlClient

''' <summary>
''' Implements IDisposable only formally: the Dispose pair below releases nothing, because each
''' method creates and disposes its own SqlConnection.
''' </summary>
Public Class _clsExOilSurvey
    Implements IDisposable

    ''' <summary>
    ''' Handed to clsExportLogger in both constructors and stored here, but none of the write
    ''' methods read it.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key used by every SELECT, UPDATE and the INSERT; a new record gets a Guid.NewGuid string, so
    ''' each new object carries its own stamp.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property DRItemItemStamp As String
    Public Property DRNumber As String
    Public Property DRItemType As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    ''' <summary>
    ''' Defaults to noon of the current day when the record is new or the stored value is NULL.
    ''' </summary>
    Public Property OperationDate As Date
    Public Property OperationKind As String
    Public Property UserSignature As String
    Public Property OilName As String
    Public Property OilGroup As String
    Public Property OilDescription As String
    ''' <summary>
    ''' Single; the loading constructor assigns the database value to it by implicit conversion.
    ''' </summary>
    Public Property Quantity As Single
    Public Property DeliveryPlace As String
    Public Property DelivererName As String
    Public Property Comments As String

    ''' <summary>
    ''' Soft-delete flag: only the INSERT, UpdateDelete and UpdateUnDelete write it, and UpdateEdit
    ''' leaves the stored value alone.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' True when the object was not filled from an existing row; no write method reads it, so
    ''' callers must choose UpdateNew or UpdateEdit themselves.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' An empty value makes every write method log and return -4 without touching a database.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Public field used by all write methods; each outcome sets Synchronized, SyncFileName and, on
    ''' failure, SyncError before UpdateEditEntry(False) is called.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a record that is not in the database yet: a fresh GUID, empty strings, zero quantity,
    ''' OperationKind "S" and IsNew True. No database access happens here.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' Assignments go straight to the auto-property backing fields (_Name), which VB generates
        ' for each Property declared above.
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Midnight today plus 12 hours. At 17:45 on any day, subtracting TimeOfDay gives 00:00 of
        ' that day, and AddHours(12) gives 12:00 of the same day.
        _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
        _OperationKind = "S" 'new Activity
        ' The signature is read from frmZALVINIA.ZALVINIA.User at construction time, so that
        ' object must be available whenever a record is created.
        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        _OilName = ""
        _OilGroup = ""
        _OilDescription = ""
        _Quantity = 0
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString

    End Sub
    ''' <summary>
    ''' Loads an existing row when ItemStamp is non-empty; an empty ItemStamp behaves like the first
    ''' constructor. If ItemStamp is given but VesselConnectionString is empty, only the two stamps
    ''' and the connection string are set, and every other field keeps its type default, for example
    ''' Nothing strings and IsNew False.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' ItemStamp decides between loading and creating; the logger above is built on both paths.
        If ItemStamp <> "" Then

            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' Reads the property, which returns the _ConnectionString assigned just above.
            If ConnectionString <> "" Then

                Dim connectionString As String = _ConnectionString
                Dim connection As New SqlConnection(connectionString)
                ' ItemStamp is passed as a parameter, not concatenated into the SQL text.
                Dim query As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim command As New SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    ' Only the first row is read. Each column is checked against DBNull and
                    ' replaced by the same default the first constructor uses.
                    If reader.Read() Then
                        If reader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = reader("DRItemItemStamp").ToString
                        End If
                        If reader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = reader("DRNumber").ToString
                        End If
                        If reader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = reader("DRItemType").ToString
                        End If
                        If reader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = reader("OwnerVoyageNumber").ToString
                        End If
                        If reader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = reader("ChartererVoyageNumber").ToString
                        End If
                        If reader("OperationDate") Is DBNull.Value Then
                            ' A NULL date falls back to noon today, the same as a new record.
                            _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        Else
                            ' Assigned through implicit conversion from the reader's object value.
                            _OperationDate = reader("OperationDate")
                        End If
                        If reader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "S"
                        Else
                            _OperationKind = reader("OperationKind").ToString
                        End If
                        If reader("UserSignature") Is DBNull.Value Then
                            ' A NULL signature is replaced by the current user's, so a later
                            ' UpdateEdit writes that user into the column.
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = reader("UserSignature").ToString
                        End If
                        If reader("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = reader("OilName").ToString
                        End If
                        If reader("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = reader("OilGroup").ToString
                        End If
                        If reader("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = reader("OilDescription").ToString
                        End If
                        If reader("Quantity") Is DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = reader("Quantity")
                        End If
                        If reader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = reader("DeliveryPlace").ToString
                        End If
                        If reader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = reader("DelivererName").ToString
                        End If
                        If reader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("Comments").ToString
                        End If
                        If reader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("IsDeleted")
                        End If
                        ' Marks the object as loaded, so callers can tell an existing row from a
                        ' new one.
                        _IsNew = False
                    Else
                        ' No row has this stamp. Defaults are applied but the caller's ItemStamp
                        ' is kept, so a later UpdateNew inserts the row under that stamp.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        _OperationKind = "S"
                        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _OilName = ""
                        _OilGroup = ""
                        _OilDescription = ""
                        _Quantity = 0
                        _DeliveryPlace = ""
                        _DelivererName = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    ' The Finally block below disposes the connection on every path, including
                    ' after an exception.
                    reader.Close()
                    connection.Close()
                Catch ex As Exception
                    ' Errors are only shown in a message box, not rethrown, so the object keeps
                    ' whatever fields were set before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilSurvey_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    connection.Dispose()
                End Try

            End If

        Else

            ' Empty ItemStamp: the same defaults as the first constructor, including a new GUID.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
            _OperationKind = "S" 'new Activity
            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            _OilName = ""
            _OilGroup = ""
            _OilDescription = ""
            _Quantity = 0
            _DeliveryPlace = ""
            _DelivererName = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString

        End If
    End Sub

    ''' <summary>
    ''' Inserts this object as a new row. It returns ExecuteNonQuery's count (normally 1 for this
    ''' single-row INSERT) on success, -1 when a row with this ItemStamp already exists and -4
    ''' without a connection string. It returns 0 when OperationKind is empty or an exception was
    ''' caught, because the function then reaches its end without a Return.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            ' An empty or Nothing OperationKind skips all database work and logging, because VB
            ' compares Nothing as equal to "".
            If _OperationKind <> "" Then
                Dim connectionString As String = _ConnectionString
                Dim connection As New SqlConnection(connectionString)
                Dim query As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim command As New SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connection.Open()

                    Dim reader As SqlDataReader = command.ExecuteReader()
                    ' The existence check keeps keys unique: the INSERT runs only when the SELECT
                    ' finds no row.
                    If Not reader.Read() Then

                        ' The reader must be closed before another command runs on the same
                        ' connection. SqlConnection allows one open reader at a time unless
                        ' multiple active result sets are enabled.
                        reader.Close()
                        ' No column list is given, so the 17 values must match the table's column
                        ' order, from ItemStamp first to IsDeleted last. Adding or reordering a
                        ' table column breaks this INSERT.
                        query = "INSERT INTO DROilOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @OilName, @OilGroup, @OilDescription, @Quantity, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted)"
                        Dim cmd As SqlCommand = New SqlCommand(query, connection)
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmd.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmd.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        cmd.Parameters.AddWithValue("@OilName", _OilName)
                        cmd.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        cmd.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        cmd.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmd.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        cmd.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        cmd.Parameters.AddWithValue("@Comments", _Comments)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        ' Holds the number of affected rows, which is returned after logging.
                        Dim result = cmd.ExecuteNonQuery
                        connection.Close()

                        ' Success is logged as Synchronized "Y". SyncError is not reset here, so
                        ' it keeps any value set earlier on this logger.
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return result

                    Else
                        connection.Close()

                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = "-1" 'Already Exists
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return -1

                    End If

                Catch ex As Exception
                    ' After an exception, the error text goes to both the message box and
                    ' SyncError, and execution falls through to the end of the function, which
                    ' returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilSurvey_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    connection.Dispose()
                End Try

            End If

        Else

            ' Without a connection string, the result is logged and returned as -4 without opening
            ' anything.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = "-4" 'No Vessel Connection String
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4

        End If

    End Function

    ''' <summary>
    ''' Overwrites every column of the existing row except IsDeleted with this object's values. It
    ''' returns the affected row count on success, -2 when no row has this ItemStamp and -4 without
    ''' a connection string. It returns 0 for an empty OperationKind or a caught exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            If _OperationKind <> "" Then
                Dim connectionString As String = _ConnectionString
                Dim connection As New SqlConnection(connectionString)
                Dim query As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim command As New SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read() Then

                        ' Closed before the UPDATE runs on the same connection, for the same
                        ' reason as in UpdateNew.
                        reader.Close()
                        ' ItemStamp appears in both SET and WHERE with the same value, so the key
                        ' does not change. IsDeleted is absent, so an edit neither deletes nor
                        ' restores a row.
                        query = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, OilName=@OilName, OilGroup=@OilGroup, OilDescription=@OilDescription, Quantity=@Quantity, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments WHERE ItemStamp=@ItemStamp"
                        Dim cmd As SqlCommand = New SqlCommand(query, connection)
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmd.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmd.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        cmd.Parameters.AddWithValue("@OilName", _OilName)
                        cmd.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        cmd.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        cmd.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmd.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        cmd.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        cmd.Parameters.AddWithValue("@Comments", _Comments)
                        Dim result = cmd.ExecuteNonQuery
                        connection.Close()

                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return result

                    Else
                        ' With no matching row, nothing is written, and -2 is logged and returned.
                        connection.Close()

                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = "-2" 'Not Found to Update
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return -2

                    End If

                Catch ex As Exception
                    ' Same error handling as UpdateNew: a message box, Err logged with the
                    ' exception text, then a return of 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilSurvey_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    connection.Dispose()
                End Try

            End If

        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = "-4" 'No Vessel Connection String
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If

    End Function
    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to True and leaves the other columns untouched. It
    ''' returns the affected row count, -3 when the row is missing and -4 without a connection
    ''' string. It returns 0 for an empty OperationKind or a caught exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            If _OperationKind <> "" Then
                Dim connectionString As String = _ConnectionString
                Dim connection As New SqlConnection(connectionString)
                Dim query As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim command As New SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read() Then

                        reader.Close()
                        query = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim cmd As SqlCommand = New SqlCommand(query, connection)
                        ' The object's own flag is set before the UPDATE runs, so it reads True
                        ' even if ExecuteNonQuery then throws.
                        _IsDeleted = True
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim result = cmd.ExecuteNonQuery
                        connection.Close()

                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return result

                    Else
                        ' A missing row reports -3, the same code UpdateUnDelete uses.
                        connection.Close()
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = "-3" 'Not Found to Update
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return -3

                    End If

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilSurvey_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    connection.Dispose()
                End Try

            End If

        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = "-4" 'No Vessel Connection String
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4

        End If

    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by writing IsDeleted False for this ItemStamp. It uses the same checks
    ''' and return codes: affected rows, -3 for a missing row, -4 without a connection string, 0
    ''' otherwise.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            If _OperationKind <> "" Then
                Dim connectionString As String = _ConnectionString
                Dim connection As New SqlConnection(connectionString)
                Dim query As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim command As New SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    If reader.Read() Then

                        reader.Close()
                        query = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim cmd As SqlCommand = New SqlCommand(query, connection)
                        ' Cleared before execution, mirroring UpdateDelete.
                        _IsDeleted = False
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim result = cmd.ExecuteNonQuery
                        connection.Close()

                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return result

                    Else
                        connection.Close()
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = "-3" 'Not Found to Update
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)

                        Return -3

                    End If

                Catch ex As Exception
                    ' The error path is identical to the other write methods, and the function
                    ' returns 0 afterwards.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilSurvey_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    connection.Dispose()
                End Try

            End If

        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = "-4" 'No Vessel Connection String
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4

        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by Dispose(Boolean), so a second call changes nothing; there is nothing to release
    ''' either way.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Both branches are empty because the class holds no open connection between calls, so
        ' disposal only records that it happened.
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        Me.disposedValue = True
    End Sub


#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(disposing As Boolean).

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the shared disposal logic with disposing True.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object, as the standard
        ' Dispose pattern does.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
