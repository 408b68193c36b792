' Maps one row of the DRCargoOperation SQL Server table, keyed by the GUID string ItemStamp, to an
' object and writes it back during export synchronization. A constructor either starts a blank
' record with a fresh GUID or loads the row for a given stamp. Callers then set properties and
' call one Update method, passing the SyncFileName to record. Each Update method opens its own
' connection, checks whether the stamp exists, runs an INSERT or UPDATE, and records the outcome
' through the clsExportLogger built in the constructor. Database errors are caught, shown in a
' message box and logged as "Err" rather than rethrown.
Imports System.Data.SqlClient
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors

Public Class _clsExCargoOperation
    Implements IDisposable

    ''' <summary>
    ''' Key handed to clsExportLogger when it is constructed; the properties below only hold this
    ''' copy, so changing it later does not affect the logger already created.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' GUID string that identifies the row. Every SELECT, UPDATE and INSERT in this class matches
    ''' on it, so it must stay fixed between loading and saving.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Link to a parent item record, stored as a string stamp; it is empty when there is no link or
    ''' the column is NULL.
    ''' </summary>
    Private _DRItemItemStamp As String
    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
        End Set
    End Property

    Private _DRNumber As String
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(value As String)
            _DRNumber = value
        End Set
    End Property

    Private _OwnerVoyageNumber As String
    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property

    Private _ChartererVoyageNumber As String
    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property

    Private _OperationDate As DateTime
    Public Property OperationDate() As DateTime
        Get
            Return _OperationDate
        End Get
        Set(value As DateTime)
            _OperationDate = value
        End Set
    End Property

    Private _OperationKind As String
    Public Property OperationKind() As String
        Get
            Return _OperationKind
        End Get
        Set(value As String)
            _OperationKind = value
        End Set
    End Property

    Private _CargoName As String
    Public Property CargoName() As String
        Get
            Return _CargoName
        End Get
        Set(value As String)
            _CargoName = value
        End Set
    End Property

    Private _CargoUnit As String
    Public Property CargoUnit() As String
        Get
            Return _CargoUnit
        End Get
        Set(value As String)
            _CargoUnit = value
        End Set
    End Property

    ''' <summary>
    ''' Held as Single, so a loaded database value is narrowed by CSng and written back as a
    ''' single-precision parameter.
    ''' </summary>
    Private _Quantity As Single
    Public Property Quantity() As Single
        Get
            Return _Quantity
        End Get
        Set(value As Single)
            _Quantity = value
        End Set
    End Property

    Private _OperationPlace As String
    Public Property OperationPlace() As String
        Get
            Return _OperationPlace
        End Get
        Set(value As String)
            _OperationPlace = value
        End Set
    End Property

    Private _Comments As String
    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(value As String)
            _Comments = value
        End Set
    End Property

    ''' <summary>
    ''' Soft-delete flag. UpdateNew inserts it, and UpdateDelete and UpdateUnDelete change it.
    ''' UpdateEdit never sends it, so setting this property and calling UpdateEdit leaves the stored
    ''' column unchanged.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' True for a blank or not-found record and False only after a row was read. No Update method
    ''' reads or changes it, so callers use it to choose between UpdateNew and UpdateEdit.
    ''' </summary>
    Private _IsNew As Boolean
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value makes every Update method skip the database and return -4. The loading
    ''' constructor also skips its SELECT when this is empty.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Created in each constructor from ExportLoggerItemStamp. Every Update method writes exactly
    ''' one entry through it, except when OperationKind is empty.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    '
    ' * Constructor
    ' *
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)

        ' The logger is created first, before any validation, so every Update method can record
        ' errors even when the connection string is empty.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID means a new object never collides with an existing row, so UpdateNew's
        ' existence check normally passes.
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Default date is today at noon. For example, at 09:30, subtracting TimeOfDay gives
        ' midnight and adding 12 hours gives 12:00 on the same day.
        _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
        _OperationKind = ""
        _CargoName = ""
        _CargoUnit = ""
        _Quantity = 0
        _OperationPlace = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString

    End Sub

    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' A non-empty stamp means "load this row". An empty stamp falls through to the same blank
        ' initialization as the first constructor.
        If ItemStamp <> "" Then
            '
            ' * Load DRCargoOperation object from database
            ' *
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' If the connection string is empty, only the two stamps and the connection string are
            ' set. The other fields keep their .NET defaults: Nothing strings, zero Quantity,
            ' DateTime.MinValue and IsNew False.
            If ConnectionString <> "" Then
                Dim connString As String = _ConnectionString
                Dim conn As New SqlConnection(connString)
                ' Parameterized query; the stamp is bound as @ItemStamp, never concatenated into
                ' the SQL.
                Dim selectSQL As String = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"
                Dim comm As New SqlCommand(selectSQL, conn)
                comm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim DRCargoOperationReader As SqlDataReader = comm.ExecuteReader()
                    ' Only the first row returned is read. A found row fills every field, with
                    ' each NULL column mapped to the same default a blank object would have.
                    If DRCargoOperationReader.Read() Then
                        If DRCargoOperationReader("DRItemItemStamp") Is System.DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = DRCargoOperationReader("DRItemItemStamp").ToString
                        End If
                        If DRCargoOperationReader("DRNumber") Is System.DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = DRCargoOperationReader("DRNumber").ToString
                        End If
                        If DRCargoOperationReader("OwnerVoyageNumber") Is System.DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = DRCargoOperationReader("OwnerVoyageNumber").ToString
                        End If
                        If DRCargoOperationReader("ChartererVoyageNumber") Is System.DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = DRCargoOperationReader("ChartererVoyageNumber").ToString
                        End If
                        If DRCargoOperationReader("OperationDate") Is System.DBNull.Value Then
                            _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
                        Else
                            ' CDate and the CSng and CBool calls below throw if the column holds
                            ' an incompatible value. The catch block then shows the message,
                            ' leaving fields after the failing one unassigned.
                            _OperationDate = CDate(DRCargoOperationReader("OperationDate"))
                        End If
                        If DRCargoOperationReader("OperationKind") Is System.DBNull.Value Then
                            _OperationKind = ""
                        Else
                            _OperationKind = DRCargoOperationReader("OperationKind").ToString
                        End If
                        If DRCargoOperationReader("CargoName") Is System.DBNull.Value Then
                            _CargoName = ""
                        Else
                            _CargoName = DRCargoOperationReader("CargoName").ToString
                        End If
                        If DRCargoOperationReader("CargoUnit") Is System.DBNull.Value Then
                            _CargoUnit = ""
                        Else
                            _CargoUnit = DRCargoOperationReader("CargoUnit").ToString
                        End If
                        If DRCargoOperationReader("Quantity") Is System.DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = CSng(DRCargoOperationReader("Quantity"))
                        End If
                        If DRCargoOperationReader("OperationPlace") Is System.DBNull.Value Then
                            _OperationPlace = ""
                        Else
                            _OperationPlace = DRCargoOperationReader("OperationPlace").ToString
                        End If
                        If DRCargoOperationReader("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = DRCargoOperationReader("Comments").ToString
                        End If
                        If DRCargoOperationReader("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(DRCargoOperationReader("IsDeleted"))
                        End If

                        ' Marking the object as existing tells callers to save it with UpdateEdit,
                        ' because UpdateNew would find the row and return -1.
                        _IsNew = False
                    Else
                        ' No row with this stamp: the object becomes a blank record but keeps the
                        ' caller's ItemStamp, so a later UpdateNew inserts the row under that
                        ' exact key.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
                        _OperationKind = ""
                        _CargoName = ""
                        _CargoUnit = ""
                        _Quantity = 0
                        _OperationPlace = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    DRCargoOperationReader.Close()
                    conn.Close()
                Catch ex As Exception
                    ' The error is only displayed, not rethrown, so the caller receives an object
                    ' whose state depends on how far loading got.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExCargoOperation_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both paths; closing an already closed SqlConnection is harmless, so
                    ' the earlier Close in the Try block does not conflict.
                    conn.Close()
                End Try

            End If
        Else
            '
            ' * Create a new clsDRCargoOperation object
            ' *
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
            _OperationKind = ""
            _CargoName = ""
            _CargoUnit = ""
            _Quantity = 0
            _OperationPlace = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString

        End If

    End Sub

    ''' <summary>
    ''' Inserts this object as a new row. It returns rows affected on success, -1 if the stamp
    ''' already exists and -4 if there is no connection string. An empty OperationKind or a caught
    ''' exception reaches the end with no Return, so the VB default of 0 comes back.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        '
        ' * Update a DRCargoOperation object to the database
        ' *
        If ConnectionString <> "" Then
            ' Records without an OperationKind are silently skipped: no database access, no logger
            ' entry, and a return of 0.
            If _OperationKind <> "" Then
                Dim connString As String = ConnectionString
                Dim conn As New SqlConnection(connString)
                Dim selectSQL As String = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"
                Dim comm As New SqlCommand(selectSQL, conn)
                comm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim DRCargoOperationReader As SqlDataReader = comm.ExecuteReader()
                    ' The existence check and the insert share one connection. The reader must be
                    ' closed before the second command runs, because a SqlConnection allows only
                    ' one open reader unless MARS is enabled.
                    If DRCargoOperationReader.Read() = False Then
                        DRCargoOperationReader.Close()
                        ' VALUES has no column list, so the 13 parameters must follow the table's
                        ' column order exactly. Adding or reordering a column in DRCargoOperation
                        ' breaks this insert.
                        selectSQL = "INSERT INTO DRCargoOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @CargoName, @CargoUnit, @Quantity, @OperationPlace, @Comments, @IsDeleted)"
                        Dim UpdateComm = New SqlCommand(selectSQL, conn)
                        UpdateComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        UpdateComm.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        UpdateComm.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        UpdateComm.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        UpdateComm.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        UpdateComm.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        UpdateComm.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        UpdateComm.Parameters.AddWithValue("@CargoName", _CargoName)
                        UpdateComm.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                        UpdateComm.Parameters.AddWithValue("@Quantity", _Quantity)
                        UpdateComm.Parameters.AddWithValue("@OperationPlace", _OperationPlace)
                        UpdateComm.Parameters.AddWithValue("@Comments", _Comments)
                        UpdateComm.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                        ' ExecuteNonQuery returns the affected row count, 1 for a single-row
                        ' insert; this value is returned to the caller as the success code.
                        Dim success As Integer = UpdateComm.ExecuteNonQuery()
                        conn.Close()
                        ' The connection is closed before logging, so the logger's own database
                        ' work does not overlap this connection.
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return success
                    Else
                        DRCargoOperationReader.Close()
                        conn.Close()
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = CStr(-1)
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -1
                    End If
                Catch ex As Exception
                    ' Any failure, including one raised inside the logger call above, lands here
                    ' and writes the "Err" entry. The function then returns 0 because no Return
                    ' follows.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExCargoOperation_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            ' Without a connection string nothing can be written. Code -4 is logged and returned;
            ' all four Update methods share this code.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites an existing row with the object's current values. It returns rows affected, -2 if
    ''' the stamp is not found, -4 without a connection string, and 0 for an empty OperationKind or
    ''' a caught exception.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        '
        ' * Update a DRCargoOperation object to the database
        ' *
        If ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim connString As String = ConnectionString
                Dim conn As New SqlConnection(connString)
                Dim selectSQL As String = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"
                Dim comm As New SqlCommand(selectSQL, conn)
                comm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim DRCargoOperationReader As SqlDataReader = comm.ExecuteReader()
                    If DRCargoOperationReader.Read() = True Then
                        DRCargoOperationReader.Close()
                        ' Every descriptive column is rewritten from memory, but IsDeleted is not
                        ' in the SET list, so deletion state changes only through UpdateDelete and
                        ' UpdateUnDelete. Setting ItemStamp to its own value leaves the key
                        ' unchanged.
                        selectSQL = "UPDATE DRCargoOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, CargoName=@CargoName, CargoUnit=@CargoUnit, Quantity=@Quantity, OperationPlace=@OperationPlace, Comments=@Comments WHERE ItemStamp=@ItemStamp"
                        Dim UpdateComm = New SqlCommand(selectSQL, conn)
                        UpdateComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        UpdateComm.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        UpdateComm.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        UpdateComm.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        UpdateComm.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        UpdateComm.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        UpdateComm.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        UpdateComm.Parameters.AddWithValue("@CargoName", _CargoName)
                        UpdateComm.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                        UpdateComm.Parameters.AddWithValue("@Quantity", _Quantity)
                        UpdateComm.Parameters.AddWithValue("@OperationPlace", _OperationPlace)
                        UpdateComm.Parameters.AddWithValue("@Comments", _Comments)

                        ' A count of 1 means the row matched. The count is returned unchanged even
                        ' though the row existed moments earlier.
                        Dim success As Integer = UpdateComm.ExecuteNonQuery()
                        conn.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return success
                    Else
                        DRCargoOperationReader.Close()
                        conn.Close()
                        ExportLogger.Synchronized = "Err"
                        ' Code -2 marks an edit of a row that does not exist, for example an
                        ' object created blank and never inserted.
                        ExportLogger.SyncError = CStr(-2)
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -2
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExCargoOperation_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to True instead of removing it, so UpdateUnDelete
    ''' can restore it. Return codes are rows affected, -3 if the row is missing, -4 without a
    ''' connection string, and 0 otherwise.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        '
        ' * Update a DRCargoOperation object to the database
        ' *
        If ConnectionString <> "" Then
            ' Even a delete requires a non-empty OperationKind. An object loaded from a row whose
            ' OperationKind is NULL therefore cannot be deleted through this method and returns 0.
            If _OperationKind <> "" Then
                Dim connString As String = ConnectionString
                Dim conn As New SqlConnection(connString)
                Dim selectSQL As String = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"
                Dim comm As New SqlCommand(selectSQL, conn)
                comm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim DRCargoOperationReader As SqlDataReader = comm.ExecuteReader()
                    If DRCargoOperationReader.Read() = True Then
                        DRCargoOperationReader.Close()
                        selectSQL = "UPDATE DRCargoOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim UpdateComm = New SqlCommand(selectSQL, conn)
                        ' The in-memory flag is set only after the write succeeds, so the value
                        ' written and the object's state agree.
                        UpdateComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        ' The literal True is sent rather than the _IsDeleted field, so the stored
                        ' flag is set regardless of the in-memory value.
                        UpdateComm.Parameters.AddWithValue("@IsDeleted", True)

                        Dim success As Integer = UpdateComm.ExecuteNonQuery()
                        _IsDeleted = True
                        conn.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return success
                    Else
                        DRCargoOperationReader.Close()
                        conn.Close()
                        ExportLogger.Synchronized = "Err"
                        ' Delete and undelete both use -3 for a missing row. The logger entry's
                        ' SyncFileName and context are what distinguish them.
                        ExportLogger.SyncError = CStr(-3)
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExCargoOperation_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Mirror of UpdateDelete that clears IsDeleted, with the same existence check, return codes
    ''' and logging.
    ''' </summary>
    Public Function UpdateUnDelete(SyncFileName As String) As Integer
        '
        ' * Update a DRCargoOperation object to the database
        ' *
        If ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim connString As String = ConnectionString
                Dim conn As New SqlConnection(connString)
                Dim selectSQL As String = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"
                Dim comm As New SqlCommand(selectSQL, conn)
                comm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    conn.Open()
                    Dim DRCargoOperationReader As SqlDataReader = comm.ExecuteReader()
                    If DRCargoOperationReader.Read() = True Then
                        DRCargoOperationReader.Close()
                        selectSQL = "UPDATE DRCargoOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim UpdateComm = New SqlCommand(selectSQL, conn)
                        UpdateComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        UpdateComm.Parameters.AddWithValue("@IsDeleted", False)

                        Dim success As Integer = UpdateComm.ExecuteNonQuery()
                        ' The object is marked not deleted only after ExecuteNonQuery returns; if
                        ' the command throws, the in-memory flag keeps its previous value.
                        _IsDeleted = False
                        conn.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return success
                    Else
                        DRCargoOperationReader.Close()
                        conn.Close()
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = CStr(-3)
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch ex As Exception
                    ' The caption text identifies this method in the message box, so errors from
                    ' the four Update methods can be told apart on screen.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExCargoOperation_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' Для определения избыточных вызовов

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released here. Each method opens and closes its own SqlConnection, and the
        ' ExportLogger field is left as it is. Dispose only records that it has run.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Этот код добавлен, чтобы правильно реализовать шаблон высвобождаемого класса.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Не изменяйте этот код. Разместите код очистки выше в Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
