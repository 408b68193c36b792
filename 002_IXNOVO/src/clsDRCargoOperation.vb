' Wraps one row of the DRCargoOperation table in SQL Server and moves it between the database and
' in-memory fields. The object is built in one of three ways: a new operation whose cargo name,
' unit and comments are copied from the Cargoes table; a row loaded by its ItemStamp; or a reload
' of an existing instance through Load. The Update methods each first check by ItemStamp whether
' the row exists, then insert, rewrite all or some columns, or flip the IsDeleted flag. Insert,
' delete and undelete also write an entry through clsExportLogger. Every method opens and closes
' its own SqlConnection from the stored connection string, and errors are shown in a DevExpress
' message box instead of being thrown.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Row identity is the ItemStamp string alone, so every load and write is matched on that column
''' and no other key is used.
''' </summary>
Public Class clsDRCargoOperation
    Implements IDisposable

    ''' <summary>
    ''' Primary match key for every query here; the constructors and Load fill it with a new GUID
    ''' string when no key is given.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Stored in the DRItemItemStamp column; the first constructor takes it from nDRItemItemStamp,
    ''' and the other paths read it from the row.
    ''' </summary>
    Private _DRItemItemStamp As String
    Private _DRNumber As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    Private _OperationDate As Date
    Private _OperationKind As String
    Private _CargoName As String
    Private _CargoUnit As String
    ''' <summary>
    ''' Single-precision quantity; a database value is narrowed to Single when it is assigned, so
    ''' wide numeric columns can round on load.
    ''' </summary>
    Private _Quantity As Single
    Private _OperationPlace As String
    Private _Comments As String
    ''' <summary>
    ''' Soft-delete flag. It is written to the table only by UpdateNew, UpdateDelete and
    ''' UpdateUnDelete, never by UpdateEdit or UpdateEditMaster.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' True when the key was not found in the table or was freshly generated. No method in this
    ''' class reads it before writing, so choosing UpdateNew or UpdateEdit is up to the caller.
    ''' </summary>
    Private _IsNew As Boolean

    ''' <summary>
    ''' An empty value turns off all database work: the constructors skip their queries and every
    ''' Update method returns -4.
    ''' </summary>
    Private _ConnectionString As String

    Property ItemStamp As String
        Set
            _ItemStamp = Value
        End Set
        Get
            Return _ItemStamp
        End Get
    End Property

    Property DRItemItemStamp As String
        Set
            _DRItemItemStamp = Value
        End Set
        Get
            Return _DRItemItemStamp
        End Get
    End Property

    Property DRNumber As String
        Set
            _DRNumber = Value
        End Set
        Get
            Return _DRNumber
        End Get
    End Property

    Property OwnerVoyageNumber As String
        Set
            _OwnerVoyageNumber = Value
        End Set
        Get
            Return _OwnerVoyageNumber
        End Get
    End Property

    Property ChartererVoyageNumber As String
        Set
            _ChartererVoyageNumber = Value
        End Set
        Get
            Return _ChartererVoyageNumber
        End Get
    End Property

    Property OperationDate As Date
        Set
            _OperationDate = Value
        End Set
        Get
            Return _OperationDate
        End Get
    End Property

    Public Property OperationKind As String
        Get
            Return _OperationKind
        End Get
        Set(Value As String)
            _OperationKind = Value
        End Set
    End Property

    Property CargoName As String
        Set
            _CargoName = Value
        End Set
        Get
            Return _CargoName
        End Get
    End Property

    Property CargoUnit As String
        Set
            _CargoUnit = Value
        End Set
        Get
            Return _CargoUnit
        End Get
    End Property

    Property Quantity As Single
        Set
            _Quantity = Value
        End Set
        Get
            Return _Quantity
        End Get
    End Property

    Property OperationPlace As String
        Set
            _OperationPlace = Value
        End Set
        Get
            Return _OperationPlace
        End Get
    End Property

    Property Comments As String
        Set
            _Comments = Value
        End Set
        Get
            Return _Comments
        End Get
    End Property

    Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property

    Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(Value As Boolean)
            _IsNew = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after construction sends later Update calls to a different database, because
    ''' each method builds its connection from this value at call time.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(Value As String)
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts a new, not-yet-saved operation for a cargo. The cargo's unit and comments are looked
    ''' up by name in Cargoes, while the parent keys and the operation kind come from the arguments.
    ''' </summary>
    Sub New(CargoName As String, nDRItemItemStamp As String, nDRNumber As String, nOperation As String, VesselConnectionString As String)
        ' A fresh GUID each time, so UpdateNew on this object finds no row and inserts one.
        _ItemStamp = Guid.NewGuid.ToString
        _DRItemItemStamp = nDRItemItemStamp
        _DRNumber = nDRNumber
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Today's date is midnight today, and adding 12 hours gives noon. A call
        ' at 17:45 yields 12:00 of the same day. The same default is used wherever a date is
        ' missing.
        _OperationDate = Date.Today
        _OperationDate = _OperationDate.AddHours(12)
        _OperationKind = nOperation
        _ConnectionString = VesselConnectionString

        ' The Cargoes lookup runs only with a non-empty connection string.
        If ConnectionString <> "" Then
            Dim sConn As String = _ConnectionString
            Dim dbConn As New SqlConnection(sConn)

            Dim sSQL As String
            ' Parameterized match on CargoName. If several rows share the name, only the first one
            ' returned is read.
            sSQL = "SELECT * FROM Cargoes WHERE CargoName=@CargoName"

            Dim command As New SqlCommand(sSQL, dbConn)
            command.Parameters.AddWithValue("@CargoName", CargoName)

            Try
                dbConn.Open()

                Dim dbReader As SqlDataReader
                dbReader = command.ExecuteReader

                ' Copies the cargo master values; a DBNull column becomes "", so later string
                ' comparisons and inserts never see DBNull.
                If dbReader.Read() Then

                    If dbReader.Item("CargoName") Is System.DBNull.Value Then
                        _CargoName = ""
                    Else
                        _CargoName = dbReader.Item("CargoName").ToString
                    End If

                    If dbReader.Item("CargoUnit") Is System.DBNull.Value Then
                        _CargoUnit = ""
                    Else
                        _CargoUnit = dbReader.Item("CargoUnit").ToString
                    End If

                    ' The cargo's own Comments become the starting comments of the new operation.
                    If dbReader.Item("Comments") Is System.DBNull.Value Then
                        _Comments = ""
                    Else
                        _Comments = dbReader.Item("Comments").ToString
                    End If

                Else
                    ' An unknown cargo name leaves name, unit and comments blank rather than
                    ' keeping the name that was passed in.
                    _CargoName = ""
                    _CargoUnit = ""
                    _Comments = ""
                    _IsNew = True
                End If

                ' The reader is closed before the connection; the Finally block closes the
                ' connection again, which a second Close tolerates.
                dbReader.Close()
                dbConn.Close()

            Catch ex As Exception
                ' The exception is shown and swallowed, so construction still finishes with the
                ' defaults set below.
                Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dbConn.Close()
            End Try

        End If

        ' These defaults run after the lookup on every path, so a new operation always starts with
        ' Quantity 0, no place, not deleted and IsNew True, even when the cargo was found.
        _Quantity = 0
        _OperationPlace = ""
        _IsDeleted = False
        _IsNew = True
    End Sub

    ''' <summary>
    ''' Loads an existing row by ItemStamp. An empty ItemStamp instead produces a blank, unsaved
    ''' operation with a new GUID and a noon-today date.
    ''' </summary>
    Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If ConnectionString <> "" Then
                Dim sConn As String = _ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                ' SELECT * is read by column name below, so column order in the table does not
                ' matter here.
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim command As New SqlCommand(sSQL, dbConn)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = command.ExecuteReader

                    ' Only the first matching row is used. Each nullable column maps to a neutral
                    ' default: "" for text, 0 for Quantity, False for IsDeleted, and noon today
                    ' for the date.
                    If dbReader.Read() Then

                        If dbReader.Item("DRItemItemStamp") Is System.DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dbReader.Item("DRItemItemStamp").ToString
                        End If

                        If dbReader.Item("DRNumber") Is System.DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = dbReader.Item("DRNumber").ToString
                        End If

                        If dbReader.Item("OwnerVoyageNumber") Is System.DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = dbReader.Item("OwnerVoyageNumber").ToString
                        End If

                        If dbReader.Item("ChartererVoyageNumber") Is System.DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = dbReader.Item("ChartererVoyageNumber").ToString
                        End If

                        If dbReader.Item("OperationDate") Is System.DBNull.Value Then
                            ' Subtracting the current time of day from Now gives midnight, and
                            ' adding 12 hours gives noon. For example, Now at 09:30 becomes 00:00
                            ' and then 12:00 the same day.
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay)
                            _OperationDate = _OperationDate.AddHours(12)
                        Else
                            ' Late-bound assignment; the column must hold a value that converts to
                            ' Date, or the Catch block shows the conversion error.
                            _OperationDate = dbReader.Item("OperationDate")
                        End If

                        If dbReader.Item("OperationKind") Is System.DBNull.Value Then
                            _OperationKind = ""
                        Else
                            _OperationKind = dbReader.Item("OperationKind").ToString
                        End If

                        If dbReader.Item("CargoName") Is System.DBNull.Value Then
                            _CargoName = ""
                        Else
                            _CargoName = dbReader.Item("CargoName").ToString
                        End If

                        If dbReader.Item("CargoUnit") Is System.DBNull.Value Then
                            _CargoUnit = ""
                        Else
                            _CargoUnit = dbReader.Item("CargoUnit").ToString
                        End If

                        If dbReader.Item("Quantity") Is System.DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = dbReader.Item("Quantity")
                        End If

                        If dbReader.Item("OperationPlace") Is System.DBNull.Value Then
                            _OperationPlace = ""
                        Else
                            _OperationPlace = dbReader.Item("OperationPlace").ToString
                        End If

                        If dbReader.Item("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = dbReader.Item("Comments").ToString
                        End If

                        If dbReader.Item("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Late-bound conversion of the bit column to Boolean.
                            _IsDeleted = dbReader.Item("IsDeleted")
                        End If

                        ' Marks the object as backed by an existing row.
                        _IsNew = False
                    Else
                        ' A missing row keeps the requested ItemStamp, so a later UpdateNew
                        ' inserts under that same key instead of a new GUID.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay)
                        _OperationDate = _OperationDate.AddHours(12)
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

                    dbReader.Close()
                    dbConn.Close()

                Catch ex As Exception
                    ' Errors are reported to the user and not rethrown; fields read before the
                    ' failure keep their loaded values.
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            ' Blank operation: same defaults as the not-found branch, but with a new key.
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay)
            _OperationDate = _OperationDate.AddHours(12)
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
    ''' Reloads an existing instance in place with the same rules as the ItemStamp constructor. The
    ''' key and connection string are overwritten first, before any check.
    ''' </summary>
    Sub Load(ItemStamp As String, VesselConnectionString As String)
        _ItemStamp = ItemStamp
        _ConnectionString = VesselConnectionString

        If ItemStamp <> "" Then
            ' With an empty connection string nothing is read, so every field except the key and
            ' connection string keeps its value from before the call.
            If ConnectionString <> "" Then
                Dim sConn As String = _ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim command As New SqlCommand(sSQL, dbConn)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = command.ExecuteReader

                    ' Field mapping is the same as in the ItemStamp constructor. Keep the two in
                    ' step when columns change.
                    If dbReader.Read() Then

                        If dbReader.Item("DRItemItemStamp") Is System.DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dbReader.Item("DRItemItemStamp").ToString
                        End If

                        If dbReader.Item("DRNumber") Is System.DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = dbReader.Item("DRNumber").ToString
                        End If

                        If dbReader.Item("OwnerVoyageNumber") Is System.DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = dbReader.Item("OwnerVoyageNumber").ToString
                        End If

                        If dbReader.Item("ChartererVoyageNumber") Is System.DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = dbReader.Item("ChartererVoyageNumber").ToString
                        End If

                        If dbReader.Item("OperationDate") Is System.DBNull.Value Then
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay)
                            _OperationDate = _OperationDate.AddHours(12)
                        Else
                            _OperationDate = dbReader.Item("OperationDate")
                        End If

                        If dbReader.Item("OperationKind") Is System.DBNull.Value Then
                            _OperationKind = ""
                        Else
                            _OperationKind = dbReader.Item("OperationKind").ToString
                        End If

                        If dbReader.Item("CargoName") Is System.DBNull.Value Then
                            _CargoName = ""
                        Else
                            _CargoName = dbReader.Item("CargoName").ToString
                        End If

                        If dbReader.Item("CargoUnit") Is System.DBNull.Value Then
                            _CargoUnit = ""
                        Else
                            _CargoUnit = dbReader.Item("CargoUnit").ToString
                        End If

                        If dbReader.Item("Quantity") Is System.DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = dbReader.Item("Quantity")
                        End If

                        If dbReader.Item("OperationPlace") Is System.DBNull.Value Then
                            _OperationPlace = ""
                        Else
                            _OperationPlace = dbReader.Item("OperationPlace").ToString
                        End If

                        If dbReader.Item("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = dbReader.Item("Comments").ToString
                        End If

                        If dbReader.Item("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dbReader.Item("IsDeleted")
                        End If

                        _IsNew = False

                    Else
                        ' The requested key is kept, so the object can be inserted later with
                        ' UpdateNew.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay)
                        _OperationDate = _OperationDate.AddHours(12)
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

                    dbReader.Close()
                    dbConn.Close()

                Catch ex As Exception
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            ' An empty key is replaced by a fresh GUID, which overwrites the "" just assigned
            ' above.
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay)
            _OperationDate = _OperationDate.AddHours(12)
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
    ''' Inserts this operation if its ItemStamp is not yet in the table, then records an "N" export
    ''' entry. It returns the rows affected, -1 if the row already exists, or -4 with no connection
    ''' string.
    ''' </summary>
    Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            ' OperationKind must be non-empty; without it nothing is queried or written.
            If _OperationKind <> "" Then
                Dim sConn As String = ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                ' Existence check by key, so calling UpdateNew twice on one object inserts only
                ' once; the second call returns -1.
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim cmd As New SqlCommand(sSQL, dbConn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = cmd.ExecuteReader

                    If dbReader.Read() = False Then
                        ' The reader must be closed before the INSERT runs on the same connection,
                        ' because SqlClient allows one open reader per connection unless MARS is
                        ' enabled.
                        dbReader.Close()

                        ' Positional INSERT with no column list: the 13 values must match the
                        ' count and order of the table's columns exactly, or the insert fails or
                        ' fills the wrong columns.
                        sSQL = "INSERT INTO DRCargoOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @CargoName, @CargoUnit, @Quantity, @OperationPlace, @Comments, @IsDeleted)"

                        Dim cmdToExecute As SqlCommand
                        cmdToExecute = New SqlCommand(sSQL, dbConn)

                        cmdToExecute.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmdToExecute.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmdToExecute.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmdToExecute.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmdToExecute.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmdToExecute.Parameters.AddWithValue("@CargoName", _CargoName)
                        cmdToExecute.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                        cmdToExecute.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmdToExecute.Parameters.AddWithValue("@OperationPlace", _OperationPlace)
                        cmdToExecute.Parameters.AddWithValue("@Comments", _Comments)
                        cmdToExecute.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                        Dim RecordsAffected As Integer
                        RecordsAffected = cmdToExecute.ExecuteNonQuery()

                        ' The connection is closed before logging, so the export entry is written
                        ' only after the insert has run.
                        dbConn.Close()

                        Dim _ExportLogger As clsExportLogger
                        ' Action code "N" with the table tag "_clsExCargoOperation", this row's
                        ' key, OperationKind and SyncFileName; IsFromExport is passed on to
                        ' UpdateNewEntry.
                        _ExportLogger = New clsExportLogger("_clsExCargoOperation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, _OperationKind, SyncFileName, "")
                        _ExportLogger.UpdateNewEntry(IsFromExport)

                        ' The ExecuteNonQuery count, 1 for the single inserted row.
                        Return RecordsAffected
                    Else
                        dbReader.Close()
                        dbConn.Close()

                        ' -1 means a row with this ItemStamp already exists and nothing was
                        ' written or logged.
                        Return -1
                    End If
                Catch ex As Exception
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every data column of an existing row from the fields, except IsDeleted, so a
    ''' soft-deleted row stays deleted after an edit. No export entry is written. It returns the
    ''' rows affected, -2 if the row is missing, or -4 with no connection string.
    ''' </summary>
    Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim sConn As String = ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim cmd As New SqlCommand(sSQL, dbConn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = cmd.ExecuteReader

                    If dbReader.Read() Then
                        ' The reader is closed before the UPDATE reuses the connection.
                        dbReader.Close()

                        ' Setting ItemStamp to its own matched value leaves the key unchanged; the
                        ' WHERE clause limits the update to this one key.
                        sSQL = "UPDATE DRCargoOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, CargoName=@CargoName, CargoUnit=@CargoUnit, Quantity=@Quantity, OperationPlace=@OperationPlace, Comments=@Comments WHERE ItemStamp=@ItemStamp"

                        Dim cmdToExecute As SqlCommand
                        cmdToExecute = New SqlCommand(sSQL, dbConn)

                        cmdToExecute.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmdToExecute.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmdToExecute.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmdToExecute.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmdToExecute.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmdToExecute.Parameters.AddWithValue("@CargoName", _CargoName)
                        cmdToExecute.Parameters.AddWithValue("@CargoUnit", _CargoUnit)
                        cmdToExecute.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmdToExecute.Parameters.AddWithValue("@OperationPlace", _OperationPlace)
                        cmdToExecute.Parameters.AddWithValue("@Comments", _Comments)

                        Dim RecordsAffected As Integer
                        RecordsAffected = cmdToExecute.ExecuteNonQuery()

                        dbConn.Close()

                        Return RecordsAffected

                    Else
                        dbReader.Close()
                        dbConn.Close()

                        ' -2 means the row is missing; an edit never inserts.
                        Return -2
                    End If
                Catch ex As Exception
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Like UpdateEdit but writes only the header columns: both parent keys, both voyage numbers,
    ''' the date and the place. Cargo name, unit, quantity, kind and comments in the table stay as
    ''' they are.
    ''' </summary>
    Function UpdateEditMaster(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            ' OperationKind is still required to be non-empty here, although this UPDATE does not
            ' write it.
            If _OperationKind <> "" Then
                Dim sConn As String = ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim cmd As New SqlCommand(sSQL, dbConn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = cmd.ExecuteReader

                    If dbReader.Read() Then
                        dbReader.Close()

                        ' Seven parameters are bound below to match the seven placeholders in this
                        ' statement.
                        sSQL = "UPDATE DRCargoOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationPlace=@OperationPlace WHERE ItemStamp=@ItemStamp"

                        Dim cmdToExecute As SqlCommand
                        cmdToExecute = New SqlCommand(sSQL, dbConn)

                        cmdToExecute.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmdToExecute.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmdToExecute.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmdToExecute.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmdToExecute.Parameters.AddWithValue("@OperationPlace", _OperationPlace)

                        Dim RecordsAffected As Integer
                        RecordsAffected = cmdToExecute.ExecuteNonQuery()

                        dbConn.Close()

                        Return RecordsAffected

                    Else
                        dbReader.Close()
                        dbConn.Close()

                        ' -2 when no row has this key.
                        Return -2
                    End If
                Catch ex As Exception
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: sets IsDeleted to 1 on the existing row instead of removing it, then logs a "D"
    ''' export entry. It returns the rows affected, -3 if the row is missing, or -4 with no
    ''' connection string.
    ''' </summary>
    Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim sConn As String = ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim cmd As New SqlCommand(sSQL, dbConn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = cmd.ExecuteReader

                    If dbReader.Read() Then
                        dbReader.Close()

                        sSQL = "UPDATE DRCargoOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"

                        Dim cmdToExecute As SqlCommand
                        cmdToExecute = New SqlCommand(sSQL, dbConn)

                        ' The in-memory flag is set before the parameter is bound, so the bound
                        ' value is True.
                        _IsDeleted = True

                        cmdToExecute.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                        Dim RecordsAffected As Integer
                        RecordsAffected = cmdToExecute.ExecuteNonQuery()

                        dbConn.Close()

                        Dim _ExportLogger As clsExportLogger
                        ' Action code "D" with the same table tag and key as the insert entry.
                        _ExportLogger = New clsExportLogger("_clsExCargoOperation", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, _OperationKind, SyncFileName, "")
                        _ExportLogger.UpdateNewEntry(IsFromExport)

                        Return RecordsAffected

                    Else
                        dbReader.Close()
                        dbConn.Close()

                        ' -3 when the row is missing; nothing is logged.
                        Return -3
                    End If
                Catch ex As Exception
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by setting IsDeleted back to 0 and logs a "U" export entry. Return
    ''' codes match UpdateDelete.
    ''' </summary>
    Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim sConn As String = ConnectionString
                Dim dbConn As New SqlConnection(sConn)

                Dim sSQL As String
                sSQL = "SELECT * FROM DRCargoOperation WHERE ItemStamp=@ItemStamp"

                Dim cmd As New SqlCommand(sSQL, dbConn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    dbConn.Open()

                    Dim dbReader As SqlDataReader
                    dbReader = cmd.ExecuteReader

                    If dbReader.Read() Then
                        dbReader.Close()

                        sSQL = "UPDATE DRCargoOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"

                        Dim cmdToExecute As SqlCommand
                        cmdToExecute = New SqlCommand(sSQL, dbConn)

                        ' Cleared before binding, so the bound value is False and the object
                        ' matches the row afterwards.
                        _IsDeleted = False

                        cmdToExecute.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdToExecute.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                        Dim RecordsAffected As Integer
                        RecordsAffected = cmdToExecute.ExecuteNonQuery()

                        dbConn.Close()

                        Dim _ExportLogger As clsExportLogger
                        ' Action code "U" for this key.
                        _ExportLogger = New clsExportLogger("_clsExCargoOperation", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, _OperationKind, SyncFileName, "")
                        _ExportLogger.UpdateNewEntry(IsFromExport)

                        Return RecordsAffected

                    Else
                        dbConn.Close()

                        ' -3 when the row is missing, the same code UpdateDelete uses.
                        Return -3
                    End If
                Catch ex As Exception
                    Call XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dbConn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Writes only an "N" export entry for this key, with an empty sync file name and IsFromExport
    ''' False. It does not touch DRCargoOperation and does not check the connection string or
    ''' OperationKind first.
    ''' </summary>
    Sub ExportAsNew()
        Dim _ExportLogger As clsExportLogger
        _ExportLogger = New clsExportLogger("_clsExCargoOperation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, _OperationKind, "", "")
        _ExportLogger.UpdateNewEntry(False)
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call, so later calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Calls the overridable worker with disposing True, then tells the GC that no finalizer
        ' needs to run.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
