' Maps one row of the DRFuelOperation table, found by its string ItemStamp, onto an object and
' writes it back, recording the outcome of each write on an attached clsExportLogger. A
' constructor either starts a blank record under a fresh GUID stamp or loads the row with the
' given stamp, falling back to blank defaults when no row matches. Each of the four write methods
' first selects the row by stamp to decide whether the write may go ahead. It then inserts the
' row, rewrites its fields or flips only IsDeleted, sets the logger's Synchronized, SyncError and
' SyncFileName, and calls UpdateEditEntry. On success the result is the affected row count;
' negative codes mean a missing connection string or a row whose presence or absence blocks the
' write, and 0 means the write was skipped or failed with an exception.
Imports System.Data.SqlClient
Public Class _clsExFuelOperation
    Implements IDisposable

#Region "Members"

    ''' <summary>
    ''' Set on the first Dispose call and never read again, because Dispose has nothing to release.
    ''' </summary>
    Private disposedValue As Boolean

#End Region

#Region "Properties"

    ''' <summary>
    ''' Kept as given; each constructor also builds ExportLogger from this same value and the
    ''' connection string.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Every query in this class matches on this value. Blank records get
    ''' Guid.NewGuid().ToString(), the 36-character hyphenated form, so new stamps do not collide.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property DRItemItemStamp As String
    Public Property DRNumber As String
    Public Property DRItemType As String
    Public Property OwnerVoyageNumber As String
    Public Property ChartererVoyageNumber As String
    ''' <summary>
    ''' Defaults to noon of the current day: Date.Today is today at 00:00, and AddHours(12) moves it
    ''' to 12:00.
    ''' </summary>
    Public Property OperationDate As Date
    ''' <summary>
    ''' Defaults to "C". If it is empty, each Update method skips all database and logger work and
    ''' returns 0.
    ''' </summary>
    Public Property OperationKind As String
    ''' <summary>
    ''' Blank records made by the two-argument constructor get ""; the other blank paths and a null
    ''' column take the signature from frmZALVINIA.ZALVINIA.User.UserSignature instead.
    ''' </summary>
    Public Property UserSignature As String
    Public Property FuelName As String
    Public Property DeviceName As String
    ''' <summary>
    ''' The numeric fields are Single. Loaded values pass through CType, so the database column can
    ''' be any type that converts to Single at run time.
    ''' </summary>
    Public Property Quantity As Single
    Public Property RunHours As Single
    Public Property FuelIndex As Single
    Public Property Revolutions As Single
    Public Property Slip As Single
    Public Property PowerConsumption As Single
    Public Property DeliveryNote As String
    Public Property DeliveryPlace As String
    Public Property DelivererName As String
    Public Property Comments As String
    ''' <summary>
    ''' A soft-delete flag. UpdateDelete and UpdateUnDelete write only this column, UpdateNew writes
    ''' it once on insert, and UpdateEdit leaves the stored value as it is.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' True for blank records and False only after a row was loaded. No Update method reads or
    ''' changes it, so the caller must use it to choose between UpdateNew and UpdateEdit.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' An empty value makes every Update method log an "Err" entry with SyncError -4 and return -4
    ''' without opening a connection.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Built in each constructor from the same stamp and connection string. Each Update method
    ''' fills in its sync status and file name and then has it write the entry.
    ''' </summary>
    Public ExportLogger As clsExportLogger

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Builds a blank record under a new GUID stamp without touching the database. Unlike the other
    ''' blank paths, it leaves UserSignature empty.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' These Me._Name fields are the hidden backing fields of the auto-implemented properties,
        ' so assigning them has the same effect as setting the properties.
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        Me._ItemStamp = Guid.NewGuid().ToString()
        Me._DRItemItemStamp = ""
        Me._DRNumber = ""
        Me._DRItemType = ""
        Me._OwnerVoyageNumber = ""
        Me._ChartererVoyageNumber = ""
        ' For example, if today is the 5th at any time of day, this gives the 5th at 12:00:00.
        Me._OperationDate = Date.Today.AddHours(12)
        Me._OperationKind = "C"
        Me._UserSignature = ""
        Me._FuelName = ""
        Me._DeviceName = ""
        Me._Quantity = 0
        Me._RunHours = 0
        Me._FuelIndex = 0
        Me._Revolutions = 0
        Me._Slip = 0
        Me._PowerConsumption = 0
        Me._DeliveryNote = ""
        Me._DeliveryPlace = ""
        Me._DelivererName = ""
        Me._Comments = ""
        Me._IsDeleted = False
        Me._IsNew = True
        Me._ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the DRFuelOperation row whose stamp is ItemStamp, or builds a blank record when the
    ''' stamp is empty or no row matches.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' An empty stamp skips the database and goes to the Else branch below, which creates a
        ' blank record under a fresh GUID.
        If ItemStamp <> "" Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString
            ' With an empty connection string, only the three fields above are set. The rest keep
            ' their type defaults: Nothing for strings, 0 for numbers, Date.MinValue for
            ' OperationDate and False for IsNew and IsDeleted.
            If Me._ConnectionString <> "" Then
                Dim connString As String = Me._ConnectionString
                Dim SQLConnect As New SqlClient.SqlConnection(connString)
                Dim sqlString As String
                Dim SQLCommand As SqlClient.SqlCommand
                Dim SQLReader As SqlClient.SqlDataReader

                ' The stamp is sent as a parameter, so its text never becomes part of the SQL
                ' string.
                sqlString = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                SQLCommand = New SqlCommand(sqlString, SQLConnect)
                SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    SQLConnect.Open()
                    SQLReader = SQLCommand.ExecuteReader()
                    ' Only the first returned row is read; any further rows with the same stamp
                    ' are ignored.
                    If SQLReader.Read Then
                        ' Each column is checked for DBNull, and a null maps to the same default a
                        ' blank record would have.
                        If SQLReader.Item("DRItemItemStamp") Is System.DBNull.Value Then
                            Me._DRItemItemStamp = ""
                        Else
                            Me._DRItemItemStamp = SQLReader.Item("DRItemItemStamp").ToString()
                        End If
                        If SQLReader.Item("DRNumber") Is System.DBNull.Value Then
                            Me._DRNumber = ""
                        Else
                            Me._DRNumber = SQLReader.Item("DRNumber").ToString()
                        End If
                        If SQLReader.Item("DRItemType") Is System.DBNull.Value Then
                            Me._DRItemType = ""
                        Else
                            Me._DRItemType = SQLReader.Item("DRItemType").ToString()
                        End If
                        If SQLReader.Item("OwnerVoyageNumber") Is System.DBNull.Value Then
                            Me._OwnerVoyageNumber = ""
                        Else
                            Me._OwnerVoyageNumber = SQLReader.Item("OwnerVoyageNumber").ToString()
                        End If
                        If SQLReader.Item("ChartererVoyageNumber") Is System.DBNull.Value Then
                            Me._ChartererVoyageNumber = ""
                        Else
                            Me._ChartererVoyageNumber = SQLReader.Item("ChartererVoyageNumber").ToString()
                        End If
                        If SQLReader.Item("OperationDate") Is System.DBNull.Value Then
                            Me._OperationDate = Date.Today.AddHours(12)
                        Else
                            ' CType on the Object value converts at run time. A value that cannot
                            ' become a Date throws, and the Catch below handles it.
                            Me._OperationDate = CType(SQLReader.Item("OperationDate"), Date)
                        End If
                        If SQLReader.Item("OperationKind") Is System.DBNull.Value Then
                            Me._OperationKind = "C"
                        Else
                            Me._OperationKind = SQLReader.Item("OperationKind").ToString()
                        End If
                        If SQLReader.Item("UserSignature") Is System.DBNull.Value Then
                            ' A null signature in the row is replaced by the current user's
                            ' signature rather than by "".
                            Me._UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            Me._UserSignature = SQLReader.Item("UserSignature").ToString()
                        End If
                        If SQLReader.Item("FuelName") Is System.DBNull.Value Then
                            Me._FuelName = ""
                        Else
                            Me._FuelName = SQLReader.Item("FuelName").ToString()
                        End If
                        If SQLReader.Item("DeviceName") Is System.DBNull.Value Then
                            Me._DeviceName = ""
                        Else
                            Me._DeviceName = SQLReader.Item("DeviceName").ToString()
                        End If
                        If SQLReader.Item("Quantity") Is System.DBNull.Value Then
                            Me._Quantity = 0
                        Else
                            ' If the column holds a value that does not convert to Single, the
                            ' exception stops loading here, and later fields keep their type
                            ' defaults.
                            Me._Quantity = CType(SQLReader.Item("Quantity"), Single)
                        End If
                        If SQLReader.Item("RunHours") Is System.DBNull.Value Then
                            Me._RunHours = 0
                        Else
                            Me._RunHours = CType(SQLReader.Item("RunHours"), Single)
                        End If
                        If SQLReader.Item("FuelIndex") Is System.DBNull.Value Then
                            Me._FuelIndex = 0
                        Else
                            Me._FuelIndex = CType(SQLReader.Item("FuelIndex"), Single)
                        End If
                        If SQLReader.Item("Revolutions") Is System.DBNull.Value Then
                            Me._Revolutions = 0
                        Else
                            Me._Revolutions = CType(SQLReader.Item("Revolutions"), Single)
                        End If
                        If SQLReader.Item("Slip") Is System.DBNull.Value Then
                            Me._Slip = 0
                        Else
                            Me._Slip = CType(SQLReader.Item("Slip"), Single)
                        End If
                        If SQLReader.Item("PowerConsumption") Is System.DBNull.Value Then
                            Me._PowerConsumption = 0
                        Else
                            Me._PowerConsumption = CType(SQLReader.Item("PowerConsumption"), Single)
                        End If
                        If SQLReader.Item("DeliveryNote") Is System.DBNull.Value Then
                            Me._DeliveryNote = ""
                        Else
                            Me._DeliveryNote = SQLReader.Item("DeliveryNote").ToString()
                        End If
                        If SQLReader.Item("DeliveryPlace") Is System.DBNull.Value Then
                            Me._DeliveryPlace = ""
                        Else
                            Me._DeliveryPlace = SQLReader.Item("DeliveryPlace").ToString()
                        End If
                        If SQLReader.Item("DelivererName") Is System.DBNull.Value Then
                            Me._DelivererName = ""
                        Else
                            Me._DelivererName = SQLReader.Item("DelivererName").ToString()
                        End If
                        If SQLReader.Item("Comments") Is System.DBNull.Value Then
                            Me._Comments = ""
                        Else
                            Me._Comments = SQLReader.Item("Comments").ToString()
                        End If
                        If SQLReader.Item("IsDeleted") Is System.DBNull.Value Then
                            Me._IsDeleted = False
                        Else
                            ' A non-null value is converted with CType; for example, a SQL bit of
                            ' 1 becomes True.
                            Me._IsDeleted = CType(SQLReader.Item("IsDeleted"), Boolean)
                        End If
                        ' The only place IsNew becomes False: the record now mirrors an existing
                        ' row.
                        Me._IsNew = False
                    Else
                        Me._DRItemItemStamp = ""
                        Me._DRNumber = ""
                        Me._DRItemType = ""
                        Me._OwnerVoyageNumber = ""
                        Me._ChartererVoyageNumber = ""
                        Me._OperationDate = Date.Today.AddHours(12)
                        Me._OperationKind = "C"
                        Me._UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me._FuelName = ""
                        Me._DeviceName = ""
                        Me._Quantity = 0
                        Me._RunHours = 0
                        Me._FuelIndex = 0
                        Me._Revolutions = 0
                        Me._Slip = 0
                        Me._PowerConsumption = 0
                        Me._DeliveryNote = ""
                        Me._DeliveryPlace = ""
                        Me._DelivererName = ""
                        Me._Comments = ""
                        Me._IsDeleted = False
                        Me._IsNew = True
                        Me._ConnectionString = VesselConnectionString
                    End If
                    ' The reader is closed before the connection. The Finally block closes the
                    ' connection again, and calling Close on an already closed SqlConnection does
                    ' not throw.
                    SQLReader.Close()
                    SQLConnect.Close()
                Catch ex As Exception
                    ' Any failure shows an error box, and the object is still constructed. Fields
                    ' assigned before the failure keep their values, and the rest keep their type
                    ' defaults, including IsNew = False.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelOperation_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLConnect.Close()
                End Try
            End If
        Else
            ' An empty stamp produces a blank record under a fresh GUID, with the current user's
            ' signature.
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = Guid.NewGuid.ToString()
            Me._DRItemItemStamp = ""
            Me._DRNumber = ""
            Me._DRItemType = ""
            Me._OwnerVoyageNumber = ""
            Me._ChartererVoyageNumber = ""
            Me._OperationDate = Date.Today.AddHours(12)
            Me._OperationKind = "C"
            Me._UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            Me._FuelName = ""
            Me._DeviceName = ""
            Me._Quantity = 0
            Me._RunHours = 0
            Me._FuelIndex = 0
            Me._Revolutions = 0
            Me._Slip = 0
            Me._PowerConsumption = 0
            Me._DeliveryNote = ""
            Me._DeliveryPlace = ""
            Me._DelivererName = ""
            Me._Comments = ""
            Me._IsDeleted = False
            Me._IsNew = True
            Me._ConnectionString = VesselConnectionString
        End If
    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' Inserts this record only if no row has its stamp yet. It returns the ExecuteNonQuery count
    ''' (normally 1), -1 if the stamp exists, -4 without a connection string, or 0 if OperationKind
    ''' is empty or an exception occurs.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            ' An empty OperationKind skips the whole block, so the function returns the Integer
            ' default 0 and writes no logger entry.
            If Me._OperationKind <> "" Then
                Dim connString As String = Me._ConnectionString
                Dim SQLConnect As New SqlClient.SqlConnection(connString)
                Dim sqlString As String
                Dim SQLCommand As SqlClient.SqlCommand
                Dim iResultSet As Integer
                Dim SQLReader As SqlClient.SqlDataReader

                sqlString = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                SQLCommand = New SqlCommand(sqlString, SQLConnect)
                SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    SQLConnect.Open()
                    SQLReader = SQLCommand.ExecuteReader()
                    ' The reader must be closed before the INSERT runs. Without MARS, a
                    ' SqlConnection allows only one open reader, and the next command reuses this
                    ' connection.
                    If Not SQLReader.Read Then
                        SQLReader.Close()
                        ' There is no column list, so the placeholder positions must match the
                        ' table's column order, with DeliveryNote last. The parameters bind by
                        ' name, so the order of the AddWithValue calls below does not matter.
                        sqlString = "INSERT INTO DRFuelOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, " &
                                    "@FuelName, @DeviceName, @Quantity, @RunHours, @FuelIndex, @Revolutions, @Slip, @PowerConsumption, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted, @DeliveryNote)"
                        SQLCommand = New SqlCommand(sqlString, SQLConnect)
                        SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        SQLCommand.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
                        SQLCommand.Parameters.AddWithValue("@DRNumber", Me._DRNumber)
                        SQLCommand.Parameters.AddWithValue("@DRItemType", Me._DRItemType)
                        SQLCommand.Parameters.AddWithValue("@OwnerVoyageNumber", Me._OwnerVoyageNumber)
                        SQLCommand.Parameters.AddWithValue("@ChartererVoyageNumber", Me._ChartererVoyageNumber)
                        SQLCommand.Parameters.AddWithValue("@OperationDate", Me._OperationDate)
                        SQLCommand.Parameters.AddWithValue("@OperationKind", Me._OperationKind)
                        SQLCommand.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                        SQLCommand.Parameters.AddWithValue("@FuelName", Me._FuelName)
                        SQLCommand.Parameters.AddWithValue("@DeviceName", Me._DeviceName)
                        SQLCommand.Parameters.AddWithValue("@Quantity", Me._Quantity)
                        SQLCommand.Parameters.AddWithValue("@RunHours", Me._RunHours)
                        SQLCommand.Parameters.AddWithValue("@FuelIndex", Me._FuelIndex)
                        SQLCommand.Parameters.AddWithValue("@Revolutions", Me._Revolutions)
                        SQLCommand.Parameters.AddWithValue("@Slip", Me._Slip)
                        SQLCommand.Parameters.AddWithValue("@PowerConsumption", Me._PowerConsumption)
                        SQLCommand.Parameters.AddWithValue("@DeliveryNote", Me._DeliveryNote)
                        SQLCommand.Parameters.AddWithValue("@DeliveryPlace", Me._DeliveryPlace)
                        SQLCommand.Parameters.AddWithValue("@DelivererName", Me._DelivererName)
                        SQLCommand.Parameters.AddWithValue("@Comments", Me._Comments)
                        SQLCommand.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                        ' If the insert throws, control jumps to Catch, so neither the "Y" logger
                        ' entry nor a return code other than 0 is produced.
                        iResultSet = SQLCommand.ExecuteNonQuery()
                        SQLConnect.Close()
                        ' The success entry is written only after the insert returned; it records
                        ' "Y" and the sync file name.
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        ' Assigning the function name sets its return value; here it is the number
                        ' of inserted rows.
                        UpdateNew = iResultSet
                    Else
                        SQLReader.Close()
                        SQLConnect.Close()
                        ' The stamp is already present: the entry is logged as "Err" with
                        ' SyncError -1, and nothing is written to DRFuelOperation.
                        Me.ExportLogger.Synchronized = "Err"
                        Me.ExportLogger.SyncError = -1
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateNew = -1
                    End If
                Catch ex As Exception
                    ' On an exception, the return value stays 0 and no logger entry is written for
                    ' this call.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelOperation_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLConnect.Close()
                End Try
            End If
        Else
            ' With no connection string, the failure is still logged, as SyncError -4, so the
            ' export log records every call that reaches this branch.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            UpdateNew = -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites every stored column of the existing row except IsDeleted. It returns the row
    ''' count, -2 if no row has the stamp, -4 without a connection string, or 0 if OperationKind is
    ''' empty or an exception occurs.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            If Me._OperationKind <> "" Then
                Dim connString As String = Me._ConnectionString
                Dim SQLConnect As New SqlClient.SqlConnection(connString)
                Dim sqlString As String
                Dim SQLCommand As SqlClient.SqlCommand
                Dim iResultSet As Integer
                Dim SQLReader As SqlClient.SqlDataReader

                sqlString = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                SQLCommand = New SqlCommand(sqlString, SQLConnect)
                SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    SQLConnect.Open()
                    SQLReader = SQLCommand.ExecuteReader()
                    If SQLReader.Read Then
                        ' The reader is closed so that the UPDATE can run on the same connection.
                        SQLReader.Close()
                        ' ItemStamp is set to its own value, so the row keeps its key. IsDeleted
                        ' is absent from SET, so editing never changes the stored soft-delete
                        ' state.
                        sqlString = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, " &
                                    "OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, " &
                                    "FuelName=@FuelName, DeviceName=@DeviceName, Quantity=@Quantity, RunHours=@RunHours, FuelIndex=@FuelIndex, Revolutions=@Revolutions, Slip=@Slip, PowerConsumption=@PowerConsumption, " &
                                    "DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments, DeliveryNote=@DeliveryNote " &
                                    "WHERE ItemStamp=@ItemStamp"
                        SQLCommand = New SqlCommand(sqlString, SQLConnect)
                        SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        SQLCommand.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
                        SQLCommand.Parameters.AddWithValue("@DRNumber", Me._DRNumber)
                        SQLCommand.Parameters.AddWithValue("@DRItemType", Me._DRItemType)
                        SQLCommand.Parameters.AddWithValue("@OwnerVoyageNumber", Me._OwnerVoyageNumber)
                        SQLCommand.Parameters.AddWithValue("@ChartererVoyageNumber", Me._ChartererVoyageNumber)
                        SQLCommand.Parameters.AddWithValue("@OperationDate", Me._OperationDate)
                        SQLCommand.Parameters.AddWithValue("@OperationKind", Me._OperationKind)
                        SQLCommand.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                        SQLCommand.Parameters.AddWithValue("@FuelName", Me._FuelName)
                        SQLCommand.Parameters.AddWithValue("@DeviceName", Me._DeviceName)
                        SQLCommand.Parameters.AddWithValue("@Quantity", Me._Quantity)
                        SQLCommand.Parameters.AddWithValue("@RunHours", Me._RunHours)
                        SQLCommand.Parameters.AddWithValue("@FuelIndex", Me._FuelIndex)
                        SQLCommand.Parameters.AddWithValue("@Revolutions", Me._Revolutions)
                        SQLCommand.Parameters.AddWithValue("@Slip", Me._Slip)
                        SQLCommand.Parameters.AddWithValue("@PowerConsumption", Me._PowerConsumption)
                        SQLCommand.Parameters.AddWithValue("@DeliveryNote", Me._DeliveryNote)
                        SQLCommand.Parameters.AddWithValue("@DeliveryPlace", Me._DeliveryPlace)
                        SQLCommand.Parameters.AddWithValue("@DelivererName", Me._DelivererName)
                        SQLCommand.Parameters.AddWithValue("@Comments", Me._Comments)
                        ' The count equals the number of rows carrying this stamp: 1 normally,
                        ' more if the stamp is duplicated.
                        iResultSet = SQLCommand.ExecuteNonQuery()
                        SQLConnect.Close()
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateEdit = iResultSet
                    Else
                        SQLReader.Close()
                        SQLConnect.Close()
                        ' No row to edit: the entry is logged as "Err" with SyncError -2, and no
                        ' row is created.
                        Me.ExportLogger.Synchronized = "Err"
                        Me.ExportLogger.SyncError = -2
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateEdit = -2
                    End If
                Catch ex As Exception
                    ' The return value stays 0 and the logger is not updated when the UPDATE or
                    ' the existence check throws.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelOperation_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLConnect.Close()
                End Try
            End If
        Else
            ' This is the same -4 path as in UpdateNew, taken before any connection is opened.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            UpdateEdit = -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row by setting only IsDeleted to True. It returns the row count, -3 if no
    ''' row has the stamp, -4 without a connection string, or 0 if OperationKind is empty or an
    ''' exception occurs.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            If Me._OperationKind <> "" Then
                Dim connString As String = Me._ConnectionString
                Dim SQLConnect As New SqlClient.SqlConnection(connString)
                Dim sqlString As String
                Dim SQLCommand As SqlClient.SqlCommand
                Dim iResultSet As Integer
                Dim SQLReader As SqlClient.SqlDataReader

                sqlString = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                SQLCommand = New SqlCommand(sqlString, SQLConnect)
                SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    SQLConnect.Open()
                    SQLReader = SQLCommand.ExecuteReader()
                    If SQLReader.Read Then
                        SQLReader.Close()
                        ' Only IsDeleted is written. Other in-memory changes to this object are
                        ' not saved by this call.
                        sqlString = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        SQLCommand = New SqlCommand(sqlString, SQLConnect)
                        ' The field changes before the write, so the object reads as deleted even
                        ' if ExecuteNonQuery then throws.
                        Me._IsDeleted = True
                        SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        SQLCommand.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                        iResultSet = SQLCommand.ExecuteNonQuery()
                        SQLConnect.Close()
                        ' The entry is logged as "Y" after the flag update succeeds, even if the
                        ' row was already marked deleted.
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateDelete = iResultSet
                    Else
                        SQLReader.Close()
                        SQLConnect.Close()
                        ' No row has the stamp: the entry is logged as "Err" with SyncError -3.
                        Me.ExportLogger.Synchronized = "Err"
                        Me.ExportLogger.SyncError = -3
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateDelete = -3
                    End If
                Catch ex As Exception
                    ' On an exception, the return value is 0, no logger entry is written, and
                    ' _IsDeleted may already be True.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelOperation_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLConnect.Close()
                End Try
            End If
        Else
            ' This is the same -4 path as in the other Update methods.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            UpdateDelete = -4
        End If
    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by setting IsDeleted to False on the existing row, with the same
    ''' checks and return codes.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            If Me._OperationKind <> "" Then
                Dim connString As String = Me._ConnectionString
                Dim SQLConnect As New SqlClient.SqlConnection(connString)
                Dim sqlString As String
                Dim SQLCommand As SqlClient.SqlCommand
                Dim iResultSet As Integer
                Dim SQLReader As SqlClient.SqlDataReader

                sqlString = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                SQLCommand = New SqlCommand(sqlString, SQLConnect)
                SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    SQLConnect.Open()
                    SQLReader = SQLCommand.ExecuteReader()
                    ' The row's existence is the only condition; its current IsDeleted value is
                    ' not checked, so undeleting a live row still succeeds.
                    If SQLReader.Read Then
                        SQLReader.Close()
                        sqlString = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        SQLCommand = New SqlCommand(sqlString, SQLConnect)
                        ' The in-memory flag is cleared before the write, matching what is sent as
                        ' @IsDeleted.
                        Me._IsDeleted = False
                        SQLCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        SQLCommand.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                        iResultSet = SQLCommand.ExecuteNonQuery()
                        SQLConnect.Close()
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateUnDelete = iResultSet
                    Else
                        SQLReader.Close()
                        SQLConnect.Close()
                        Me.ExportLogger.Synchronized = "Err"
                        ' This uses the same -3 code as UpdateDelete, so SyncError alone does not
                        ' tell the two failures apart.
                        Me.ExportLogger.SyncError = -3
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        UpdateUnDelete = -3
                    End If
                Catch ex As Exception
                    ' As in the other methods, an exception leaves the return value at 0 and
                    ' writes no logger entry.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelOperation_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLConnect.Close()
                End Try
            End If
        Else
            ' This is the same -4 path as in the other Update methods.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            UpdateUnDelete = -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Releases nothing: each method closes its own connection before returning, and ExportLogger
    ''' is not touched here. The flag is set on every call, whether or not disposing is True.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
