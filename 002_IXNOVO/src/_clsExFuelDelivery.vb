' Models one fuel operation row of the DRFuelOperation table and writes it to a vessel SQL Server
' database, reporting each write's outcome to a clsExportLogger. A caller either builds a blank
' record with a fresh GUID key or loads an existing row by its ItemStamp, then sets properties and
' calls UpdateNew, UpdateEdit, UpdateDelete or UpdateUnDelete. Each of these first selects the row
' by ItemStamp, acts only if the row's presence matches the operation, and then records "Y" or
' "Err" with a negative code on ExportLogger before calling UpdateEditEntry(False). The private
' fields are the only state, and they are shared by the constructors, the properties and every SQL
' command.
Imports DevExpress.XtraEditors

''' <summary>
''' Instances are meant to be built, edited through the properties, and then passed to exactly one
''' of the Update methods. IsNew is set by the constructors but never read here, so the caller must
''' choose the right Update method itself.
''' </summary>
Public Class _clsExFuelDelivery
    Implements IDisposable

    ''' <summary>
    ''' Passed on to the clsExportLogger built in each constructor, and kept here so callers can
    ''' read it back.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Primary lookup key: every SELECT, UPDATE and the INSERT match or write the row by this
    ''' value.
    ''' </summary>
    Private _ItemStamp As String
    Private _DRItemItemStamp As String
    ''' <summary>
    ''' DR-related text columns are copied to and from the database unchanged; nothing here checks
    ''' or interprets them.
    ''' </summary>
    Private _DRNumber As String
    Private _DRItemType As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' When no value is known, this defaults to noon of the current day; see the constructor.
    ''' </summary>
    Private _OperationDate As Date
    ''' <summary>
    ''' Defaults to "D". Each Update method does nothing and returns 0 while this is empty, so
    ''' clearing it silently turns every write into a no-op.
    ''' </summary>
    Private _OperationKind As String
    Private _UserSignature As String
    Private _FuelName As String
    Private _DeviceName As String
    ''' <summary>
    ''' The numeric readings are Single in memory. Database values are converted implicitly on load,
    ''' so a column holding a number outside Single's range or precision is rounded or fails at that
    ''' assignment.
    ''' </summary>
    Private _Quantity As Single
    Private _RunHours As Single
    Private _FuelIndex As Single
    Private _Revolutions As Single
    Private _Slip As Single
    Private _PowerConsumption As Single
    Private _DeliveryNote As String
    Private _DeliveryPlace As String
    Private _DelivererName As String
    Private _Comments As String
    ''' <summary>
    ''' Soft-delete flag. It is written only by the INSERT and by the two IsDeleted-only UPDATEs,
    ''' never by UpdateEdit.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' True for a record that was not found in the database or was never looked up; False only
    ''' after a row was actually read.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' An empty value makes every Update method log error code -4 and return -4 without touching
    ''' the database.
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Public and created once per instance; every Update method overwrites its Synchronized,
    ''' SyncFileName and sometimes SyncError before calling UpdateEditEntry(False), so values from
    ''' an earlier call do not persist into the next report.
    ''' </summary>
    Public ExportLogger As clsExportLogger
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Changing ItemStamp after construction points every later Update call at a different row. The
    ''' loaded field values are not refreshed.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal value As String)
            _DRNumber = value
        End Set
    End Property
    Public Property DRItemType() As String
        Get
            Return _DRItemType
        End Get
        Set(ByVal value As String)
            _DRItemType = value
        End Set
    End Property
    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(ByVal value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property
    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(ByVal value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property
    Public Property OperationDate() As Date
        Get
            Return _OperationDate
        End Get
        Set(ByVal value As Date)
            _OperationDate = value
        End Set
    End Property
    Public Property OperationKind() As String
        Get
            Return _OperationKind
        End Get
        Set(ByVal value As String)
            _OperationKind = value
        End Set
    End Property
    Public Property UserSignature() As String
        Get
            Return _UserSignature
        End Get
        Set(ByVal value As String)
            _UserSignature = value
        End Set
    End Property
    Public Property FuelName() As String
        Get
            Return _FuelName
        End Get
        Set(ByVal value As String)
            _FuelName = value
        End Set
    End Property
    Public Property DeviceName() As String
        Get
            Return _DeviceName
        End Get
        Set(ByVal value As String)
            _DeviceName = value
        End Set
    End Property
    Public Property Quantity() As Single
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Single)
            _Quantity = value
        End Set
    End Property
    Public Property RunHours() As Single
        Get
            Return _RunHours
        End Get
        Set(ByVal value As Single)
            _RunHours = value
        End Set
    End Property
    Public Property FuelIndex() As Single
        Get
            Return _FuelIndex
        End Get
        Set(ByVal value As Single)
            _FuelIndex = value
        End Set
    End Property
    Public Property Revolutions() As Single
        Get
            Return _Revolutions
        End Get
        Set(ByVal value As Single)
            _Revolutions = value
        End Set
    End Property
    Public Property Slip() As Single
        Get
            Return _Slip
        End Get
        Set(ByVal value As Single)
            _Slip = value
        End Set
    End Property
    Public Property PowerConsumption() As Single
        Get
            Return _PowerConsumption
        End Get
        Set(ByVal value As Single)
            _PowerConsumption = value
        End Set
    End Property
    Public Property DeliveryNote() As String
        Get
            Return _DeliveryNote
        End Get
        Set(ByVal value As String)
            _DeliveryNote = value
        End Set
    End Property
    Public Property DeliveryPlace() As String
        Get
            Return _DeliveryPlace
        End Get
        Set(ByVal value As String)
            _DeliveryPlace = value
        End Set
    End Property
    Public Property DelivererName() As String
        Get
            Return _DelivererName
        End Get
        Set(ByVal value As String)
            _DelivererName = value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(ByVal value As String)
            _Comments = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this and then calling UpdateEdit does not change the stored flag. Only UpdateDelete,
    ''' UpdateUnDelete or an INSERT by UpdateNew write it.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class reads IsNew. It is only information for callers.
    ''' </summary>
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            _IsNew = value
        End Set
    End Property
    ''' <summary>
    ''' Replacing the connection string after construction affects the Update methods but not the
    ''' ExportLogger, which kept the string it was given at construction.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a blank record that has not yet been saved, with a new GUID key and neutral defaults.
    ''' Use UpdateNew to store it.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID string keeps new records from clashing with existing ItemStamp values, so
        ' UpdateNew's existence check normally finds nothing.
        _ItemStamp = Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting the time of day gives today's midnight, and adding 12 hours gives noon. For
        ' example, at 15:40 the result is 12:00 of the same date, which keeps the date part
        ' unaffected by small time-zone or rounding shifts.
        _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
        _OperationKind = "D"
        ' The signature comes from frmZALVINIA.ZALVINIA.User when the object is built, not when it is saved.
        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        _FuelName = ""
        _DeviceName = ""
        _Quantity = 0
        _RunHours = 0
        _FuelIndex = 0
        _Revolutions = 0
        _Slip = 0
        _PowerConsumption = 0
        _DeliveryNote = ""
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString

    End Sub
    ''' <summary>
    ''' Loads the row whose key is ItemStamp, or builds a blank record when ItemStamp is empty. A
    ''' blank record gets a new GUID, and a record that is not found keeps the given key.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' An empty ItemStamp is treated like the two-argument constructor: new GUID, defaults,
        ' IsNew True.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string only the key, logger stamp and connection string are
            ' set. All other fields keep their type defaults (Nothing strings, zero numbers, the
            ' minimum Date), and IsNew stays False.
            If _ConnectionString <> "" Then

                Dim SelectConnString As String = _ConnectionString
                Dim SelectSQLConn As New SqlClient.SqlConnection(SelectConnString)
                Dim SelectSQLString As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim SelectSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                ' Using a parameter instead of string concatenation keeps the stamp value from
                ' being read as SQL.
                SelectSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    SelectSQLConn.Open()
                    Dim SelectSQLReader As SqlClient.SqlDataReader
                    SelectSQLReader = SelectSQLCmd.ExecuteReader
                    ' Only the first matching row is read. If several rows share the key, the
                    ' others are ignored.
                    If SelectSQLReader.Read = True Then
                        ' Each column follows the same pattern: DBNull becomes the same default a
                        ' blank record would have, and otherwise the value is copied.
                        If SelectSQLReader.Item("DRItemItemStamp") Is DBNull.Value = True Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = SelectSQLReader.Item("DRItemItemStamp").ToString
                        End If
                        If SelectSQLReader.Item("DRNumber") Is DBNull.Value = True Then
                            _DRNumber = ""
                        Else
                            _DRNumber = SelectSQLReader.Item("DRNumber").ToString
                        End If
                        If SelectSQLReader.Item("DRItemType") Is DBNull.Value = True Then
                            _DRItemType = ""
                        Else
                            _DRItemType = SelectSQLReader.Item("DRItemType").ToString
                        End If
                        If SelectSQLReader.Item("OwnerVoyageNumber") Is DBNull.Value = True Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = SelectSQLReader.Item("OwnerVoyageNumber").ToString
                        End If
                        If SelectSQLReader.Item("ChartererVoyageNumber") Is DBNull.Value = True Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = SelectSQLReader.Item("ChartererVoyageNumber").ToString
                        End If
                        If SelectSQLReader.Item("OperationDate") Is DBNull.Value = True Then
                            _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        Else
                            ' The DB value is assigned directly, so the column must hold something
                            ' convertible to Date.
                            _OperationDate = SelectSQLReader.Item("OperationDate")
                        End If
                        If SelectSQLReader.Item("OperationKind") Is DBNull.Value = True Then
                            _OperationKind = "D"
                        Else
                            _OperationKind = SelectSQLReader.Item("OperationKind").ToString
                        End If
                        If SelectSQLReader.Item("UserSignature") Is DBNull.Value = True Then
                            ' A stored row with no signature takes the current user's signature at
                            ' load time, and later saves write that user's signature back.
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = SelectSQLReader.Item("UserSignature").ToString
                        End If
                        If SelectSQLReader.Item("FuelName") Is DBNull.Value = True Then
                            _FuelName = ""
                        Else
                            _FuelName = SelectSQLReader.Item("FuelName").ToString
                        End If
                        If SelectSQLReader.Item("DeviceName") Is DBNull.Value = True Then
                            _DeviceName = ""
                        Else
                            _DeviceName = SelectSQLReader.Item("DeviceName").ToString
                        End If
                        If SelectSQLReader.Item("Quantity") Is DBNull.Value = True Then
                            _Quantity = 0
                        Else
                            ' Implicit Object-to-Single conversion; a decimal or float column
                            ' value such as 12.5 arrives as 12.5F.
                            _Quantity = SelectSQLReader.Item("Quantity")
                        End If
                        If SelectSQLReader.Item("RunHours") Is DBNull.Value = True Then
                            _RunHours = 0
                        Else
                            _RunHours = SelectSQLReader.Item("RunHours")
                        End If
                        If SelectSQLReader.Item("FuelIndex") Is DBNull.Value = True Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = SelectSQLReader.Item("FuelIndex")
                        End If
                        If SelectSQLReader.Item("Revolutions") Is DBNull.Value = True Then
                            _Revolutions = 0
                        Else
                            _Revolutions = SelectSQLReader.Item("Revolutions")
                        End If
                        If SelectSQLReader.Item("Slip") Is DBNull.Value = True Then
                            _Slip = 0
                        Else
                            _Slip = SelectSQLReader.Item("Slip")
                        End If
                        If SelectSQLReader.Item("PowerConsumption") Is DBNull.Value = True Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = SelectSQLReader.Item("PowerConsumption")
                        End If
                        If SelectSQLReader.Item("DeliveryNote") Is DBNull.Value = True Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = SelectSQLReader.Item("DeliveryNote").ToString
                        End If
                        If SelectSQLReader.Item("DeliveryPlace") Is DBNull.Value = True Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = SelectSQLReader.Item("DeliveryPlace").ToString
                        End If
                        If SelectSQLReader.Item("DelivererName") Is DBNull.Value = True Then
                            _DelivererName = ""
                        Else
                            _DelivererName = SelectSQLReader.Item("DelivererName").ToString
                        End If
                        If SelectSQLReader.Item("Comments") Is DBNull.Value = True Then
                            _Comments = ""
                        Else
                            _Comments = SelectSQLReader.Item("Comments").ToString
                        End If
                        If SelectSQLReader.Item("IsDeleted") Is DBNull.Value = True Then
                            _IsDeleted = False
                        Else
                            ' The stored flag is copied as is, so a soft-deleted row loads with
                            ' IsDeleted True and can be passed to UpdateUnDelete.
                            _IsDeleted = SelectSQLReader.Item("IsDeleted")
                        End If
                        ' Only here does a looked-up record become "not new"; the not-found branch
                        ' below sets True.
                        _IsNew = False
                    Else
                        ' Row not found: every field is reset to blank defaults, but _ItemStamp
                        ' keeps the requested key, so a later UpdateNew inserts a row under that
                        ' exact key.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        _OperationKind = "D"
                        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _FuelName = ""
                        _DeviceName = ""
                        _Quantity = 0
                        _RunHours = 0
                        _FuelIndex = 0
                        _Revolutions = 0
                        _Slip = 0
                        _PowerConsumption = 0
                        _DeliveryNote = ""
                        _DeliveryPlace = ""
                        _DelivererName = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    ' The reader and connection are closed here on success. If an exception
                    ' occurs, the catch block below shows a message and Finally closes the
                    ' connection.
                    SelectSQLReader.Close()
                    SelectSQLConn.Close()
                Catch ex As Exception
                    ' The message box is the only error report. The constructor still completes,
                    ' and fields read before the failure keep their values while the rest keep
                    ' type defaults.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelDelivery_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SelectSQLConn.Close()
                End Try

            End If
        Else
            ' Same defaults as the two-argument constructor, written out again here.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
            _OperationKind = "D"
            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            _FuelName = ""
            _DeviceName = ""
            _Quantity = 0
            _RunHours = 0
            _FuelIndex = 0
            _Revolutions = 0
            _Slip = 0
            _PowerConsumption = 0
            _DeliveryNote = ""
            _DeliveryPlace = ""
            _DelivererName = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Inserts this record if no row with its ItemStamp exists. It returns the inserted row count
    ''' (normally 1), -1 if the key already exists, or -4 for an empty connection string. It returns
    ''' 0 when OperationKind is empty or after an exception, and in those two cases no logger entry
    ''' is written.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            ' An empty OperationKind skips all work. Control falls to End Function and returns the
            ' Integer default 0.
            If _OperationKind <> "" Then

                Dim SelectConnString As String = _ConnectionString
                Dim SelectSQLConn As New SqlClient.SqlConnection(SelectConnString)
                Dim SelectSQLString As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim SelectSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                SelectSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    ' One connection serves both the check and the write, and it is closed on
                    ' every path by the explicit Close calls or by Finally.
                    SelectSQLConn.Open()
                    Dim SelectSQLReader As SqlClient.SqlDataReader
                    SelectSQLReader = SelectSQLCmd.ExecuteReader
                    ' The INSERT runs only when the key is absent, so one ItemStamp never yields
                    ' two rows through this method.
                    If SelectSQLReader.Read = False Then
                        ' The reader must be closed before another command runs on the same
                        ' connection; SqlClient allows only one open reader per connection by
                        ' default.
                        SelectSQLReader.Close()
                        ' VALUES has no column list, so the placeholders must follow the table's
                        ' physical column order exactly. Adding, removing or reordering a table
                        ' column breaks this statement or shifts data into the wrong columns.
                        SelectSQLString = "INSERT INTO DRFuelOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @FuelName, @DeviceName, @Quantity, @RunHours, @FuelIndex, @Revolutions, @Slip, @PowerConsumption, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted, @DeliveryNote)"
                        Dim InsertSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                        ' Parameters are matched by name, so the order of these AddWithValue calls
                        ' does not need to follow the placeholders in the SQL.
                        InsertSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        InsertSQLCmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        InsertSQLCmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        InsertSQLCmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        InsertSQLCmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        InsertSQLCmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        ' AddWithValue infers the SQL type from the .NET value, here a Date.
                        InsertSQLCmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        InsertSQLCmd.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        InsertSQLCmd.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        InsertSQLCmd.Parameters.AddWithValue("@FuelName", _FuelName)
                        InsertSQLCmd.Parameters.AddWithValue("@DeviceName", _DeviceName)
                        InsertSQLCmd.Parameters.AddWithValue("@Quantity", _Quantity)
                        InsertSQLCmd.Parameters.AddWithValue("@RunHours", _RunHours)
                        InsertSQLCmd.Parameters.AddWithValue("@FuelIndex", _FuelIndex)
                        InsertSQLCmd.Parameters.AddWithValue("@Revolutions", _Revolutions)
                        InsertSQLCmd.Parameters.AddWithValue("@Slip", _Slip)
                        InsertSQLCmd.Parameters.AddWithValue("@PowerConsumption", _PowerConsumption)
                        InsertSQLCmd.Parameters.AddWithValue("@DeliveryNote", _DeliveryNote)
                        InsertSQLCmd.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        InsertSQLCmd.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        InsertSQLCmd.Parameters.AddWithValue("@Comments", _Comments)
                        InsertSQLCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        ' ExecuteNonQuery returns the number of affected rows, which is passed
                        ' straight back to the caller.
                        Dim RowCount As Integer = InsertSQLCmd.ExecuteNonQuery
                        SelectSQLConn.Close()
                        ' The success report is written only after the INSERT has returned. If the
                        ' INSERT throws, the catch block runs and no entry is logged.
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        SelectSQLReader.Close()
                        SelectSQLConn.Close()
                        ' Code -1 means the key is already in the table; nothing was written to
                        ' DRFuelOperation.
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = -1
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -1
                    End If
                Catch ex As Exception
                    ' After this message the function ends without a Return, so callers receive 0
                    ' and cannot tell it apart from the empty-OperationKind case.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelDelivery_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SelectSQLConn.Close()
                End Try

            End If

        Else

            ' Code -4 is shared by all four Update methods for an empty connection string. It is
            ' logged without opening any connection.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4

        End If

    End Function

    ''' <summary>
    ''' Overwrites the stored row with this object's values if the row exists. It returns the
    ''' affected row count, -2 if the key is missing, -4 for an empty connection string, or 0 when
    ''' OperationKind is empty or an exception was shown.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            If _OperationKind <> "" Then

                Dim SelectConnString As String = _ConnectionString
                Dim SelectSQLConn As New SqlClient.SqlConnection(SelectConnString)
                Dim SelectSQLString As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim SelectSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                SelectSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    SelectSQLConn.Open()
                    Dim SelectSQLReader As SqlClient.SqlDataReader
                    SelectSQLReader = SelectSQLCmd.ExecuteReader
                    ' Editing requires the row to exist first. The check also makes the -2 result
                    ' distinguishable from a zero-row UPDATE.
                    If SelectSQLReader.Read = True Then
                        SelectSQLReader.Close()
                        ' IsDeleted is not in the SET list, so an edit never changes the delete
                        ' flag. Setting ItemStamp to itself leaves the key unchanged.
                        SelectSQLString = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, FuelName=@FuelName, DeviceName=@DeviceName, Quantity=@Quantity, RunHours=@RunHours, FuelIndex=@FuelIndex, Revolutions=@Revolutions, Slip=@Slip, PowerConsumption=@PowerConsumption, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments, DeliveryNote=@DeliveryNote WHERE ItemStamp=@ItemStamp"
                        Dim InsertSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                        InsertSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        InsertSQLCmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        InsertSQLCmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        InsertSQLCmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        InsertSQLCmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        InsertSQLCmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        InsertSQLCmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        InsertSQLCmd.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        InsertSQLCmd.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        InsertSQLCmd.Parameters.AddWithValue("@FuelName", _FuelName)
                        InsertSQLCmd.Parameters.AddWithValue("@DeviceName", _DeviceName)
                        InsertSQLCmd.Parameters.AddWithValue("@Quantity", _Quantity)
                        InsertSQLCmd.Parameters.AddWithValue("@RunHours", _RunHours)
                        InsertSQLCmd.Parameters.AddWithValue("@FuelIndex", _FuelIndex)
                        InsertSQLCmd.Parameters.AddWithValue("@Revolutions", _Revolutions)
                        InsertSQLCmd.Parameters.AddWithValue("@Slip", _Slip)
                        InsertSQLCmd.Parameters.AddWithValue("@PowerConsumption", _PowerConsumption)
                        InsertSQLCmd.Parameters.AddWithValue("@DeliveryNote", _DeliveryNote)
                        InsertSQLCmd.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        InsertSQLCmd.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        InsertSQLCmd.Parameters.AddWithValue("@Comments", _Comments)
                        ' The row count counts every row matching the key, so duplicate stamps
                        ' would give a value above 1.
                        Dim RowCount As Integer = InsertSQLCmd.ExecuteNonQuery
                        SelectSQLConn.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        SelectSQLReader.Close()
                        SelectSQLConn.Close()
                        ExportLogger.Synchronized = "Err"
                        ' Code -2 means there is no row to edit. The logger entry is written
                        ' before returning.
                        ExportLogger.SyncError = -2
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -2
                    End If
                Catch ex As Exception
                    ' The caption names the method so the source of the error can be seen in the
                    ' message box.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelDelivery_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SelectSQLConn.Close()
                End Try
            End If
        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4

        End If

    End Function

    ''' <summary>
    ''' Soft-deletes the stored row by setting its IsDeleted column to True. It returns the row
    ''' count, -3 if the key is missing, -4 for an empty connection string, or 0 when OperationKind
    ''' is empty or an exception was shown.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            If _OperationKind <> "" Then

                Dim SelectConnString As String = _ConnectionString
                Dim SelectSQLConn As New SqlClient.SqlConnection(SelectConnString)
                Dim SelectSQLString As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim SelectSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                SelectSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    SelectSQLConn.Open()
                    Dim SelectSQLReader As SqlClient.SqlDataReader
                    SelectSQLReader = SelectSQLCmd.ExecuteReader
                    If SelectSQLReader.Read = True Then
                        SelectSQLReader.Close()

                        SelectSQLString = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim UpdateSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                        ' The in-memory flag is changed before the UPDATE runs, so if
                        ' ExecuteNonQuery throws, this object shows deleted while the database
                        ' does not.
                        _IsDeleted = True
                        UpdateSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        UpdateSQLCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        ' Only IsDeleted changes. Every other column keeps its stored value,
                        ' whatever this object holds.
                        Dim RowCount As Integer = UpdateSQLCmd.ExecuteNonQuery
                        SelectSQLConn.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        SelectSQLReader.Close()
                        SelectSQLConn.Close()
                        ExportLogger.Synchronized = "Err"
                        ' Code -3 is also used by UpdateUnDelete, so the logged code alone does
                        ' not tell which of the two failed.
                        ExportLogger.SyncError = -3
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelDelivery_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SelectSQLConn.Close()
                End Try
            End If

        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4

        End If

    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by writing IsDeleted False to the existing row. The return codes are
    ''' the same as UpdateDelete's, including -3 for a missing key.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer

        If _ConnectionString <> "" Then

            If _OperationKind <> "" Then

                Dim SelectConnString As String = _ConnectionString
                Dim SelectSQLConn As New SqlClient.SqlConnection(SelectConnString)
                Dim SelectSQLString As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim SelectSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                SelectSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    SelectSQLConn.Open()
                    Dim SelectSQLReader As SqlClient.SqlDataReader
                    SelectSQLReader = SelectSQLCmd.ExecuteReader
                    If SelectSQLReader.Read = True Then
                        SelectSQLReader.Close()

                        SelectSQLString = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim UpdateSQLCmd As New SqlClient.SqlCommand(SelectSQLString, SelectSQLConn)
                        ' As in UpdateDelete, the field is set before the write, so a failed
                        ' UPDATE leaves the object and the row disagreeing.
                        _IsDeleted = False
                        UpdateSQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        UpdateSQLCmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim RowCount As Integer = UpdateSQLCmd.ExecuteNonQuery
                        SelectSQLConn.Close()
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return RowCount
                    Else
                        SelectSQLReader.Close()
                        SelectSQLConn.Close()
                        ExportLogger.Synchronized = "Err"
                        ' The same -3 code as a failed delete; the caller must remember which
                        ' method it called.
                        ExportLogger.SyncError = -3
                        ExportLogger.SyncFileName = SyncFileName
                        ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExFuelDelivery_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SelectSQLConn.Close()
                End Try
            End If

        Else

            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4

        End If

    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Ce paramètre détecte les appels redondants

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose releases nothing. ExportLogger and the connection string are left as they are,
        ' and only the flag below is recorded.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code a été ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne changez pas ce code. Placez le code de nettoyage ci-dessus dans Dispose(disposing As Boolean).
        Dispose(True)
        ' Harmless here because the class declares no finalizer; it follows the standard Dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
