''' <summary>
''' Holds one record of the DROilOperation table and moves it between memory and the SQL Server
''' database named by the connection string given at construction. A constructor either builds a
''' blank record with a fresh GUID ItemStamp or, given an ItemStamp, loads the matching row and
''' swaps each NULL column for the default the blank record uses. UpdateNew, UpdateEdit,
''' UpdateDelete and UpdateUnDelete each look the ItemStamp up first, then insert, rewrite or flip
''' IsDeleted, and record the outcome with the caller's SyncFileName through the shared
''' ExportLogger. On success they return the ExecuteNonQuery row count. A failed precondition gives
''' a negative code, and an exception or an empty OperationKind gives 0. Each database method opens
''' and closes its own connection, so no connection stays open between calls.
''' </summary>
Public Class _clsExOilDelivery
    Implements IDisposable

    ''' <summary>
    ''' Same stamp the constructors pass to clsExportLogger; assigning a new value later does not
    ''' rebuild ExportLogger, which keeps the stamp it was created with.
    ''' </summary>
    Private _ExportLoggerItemStamp As String

    ''' <summary>
    ''' Key of the DROilOperation row: every lookup, the INSERT and each UPDATE's WHERE clause match
    ''' on it.
    ''' </summary>
    Private _ItemStamp As String

    ''' <summary>
    ''' These text fields map one to one onto columns of the same name; both constructors start them
    ''' as empty strings, and a NULL column also loads as an empty string.
    ''' </summary>
    Private _DRItemItemStamp As String
    Private _DRNumber As String
    Private _DRItemType As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' Defaults to noon of the current day, both for blank records and when the stored column is
    ''' NULL.
    ''' </summary>
    Private _OperationDate As Date
    ''' <summary>
    ''' Defaults to "D"; every Update method skips all database work when this is empty, so it acts
    ''' as a guard on saving.
    ''' </summary>
    Private _OperationKind As String

    Private _UserSignature As String

    Private _OilName As String
    Private _OilGroup As String
    Private _OilDescription As String
    ''' <summary>
    ''' Sent through AddWithValue as a Single, so the parameter goes as a SQL real; loaded values
    ''' pass through CSng.
    ''' </summary>
    Private _Quantity As Single

    Private _DeliveryPlace As String

    Private _DelivererName As String

    Private _Comments As String

    ''' <summary>
    ''' Mirrors the IsDeleted column, which only the INSERT, UpdateDelete and UpdateUnDelete write;
    ''' UpdateEdit leaves the column alone.
    ''' </summary>
    Private _IsDeleted As Boolean

    ''' <summary>
    ''' Each constructor path sets this True, whether or not a row was found.
    ''' </summary>
    Private _IsNew As Boolean

    ''' <summary>
    ''' An empty value makes each Update method log error -4 and return -4 without opening a
    ''' connection.
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Public field created in both constructors; the Update methods set Synchronized, SyncError
    ''' and SyncFileName on it and then call UpdateEditEntry(False).
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Plain get/set pairs follow; none validates input or touches the database, so changes stay in
    ''' memory until an Update method runs.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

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

    Public Property OilName() As String
        Get
            Return _OilName
        End Get
        Set(ByVal value As String)
            _OilName = value
        End Set
    End Property

    Public Property OilGroup() As String
        Get
            Return _OilGroup
        End Get
        Set(ByVal value As String)
            _OilGroup = value
        End Set
    End Property

    Public Property OilDescription() As String
        Get
            Return _OilDescription
        End Get
        Set(ByVal value As String)
            _OilDescription = value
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

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            _IsNew = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Blank-record constructor: ExportLogger is built first, then every field gets its default and
    ''' IsNew is True, ready for UpdateNew.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        'Default Ctor
        '--------------------------------------------------------------------------------------
        'Initialize ExportLogger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp

        ' A newly generated GUID string gives a key that UpdateNew's existence check should not
        ' find, so the insert path is taken.
        _ItemStamp = System.Guid.NewGuid.ToString

        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting the time of day leaves today's midnight, and adding 12 hours gives noon: at
        ' 15:40 this yields 12:00 of the same day.
        _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
        _OperationKind = "D"
        ' Starts as the signature of the user held by frmZALVINIA.ZALVINIA. The loading constructor
        ' uses the same value when the stored column is NULL.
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
    ''' Loading constructor. An empty ItemStamp gives the same blank record as the other
    ''' constructor. A stamp with no row also gives a blank record, but it keeps the requested
    ''' stamp, so a later UpdateNew inserts under it.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        'ItemStamp Ctor
        '--------------------------------------------------------------------------------------
        'Initialize ExportLogger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        'Init Export that will fetch data from table DROilOperation>Voyage Drafts based on ItemStamp
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp

            _ItemStamp = ItemStamp

            _ConnectionString = VesselConnectionString

            ' Tests the property, which returns the field just assigned. With an empty connection
            ' string nothing is read, and the data fields keep their type defaults (Nothing
            ' strings, Date.MinValue, 0, False), not the empty-string defaults used elsewhere.
            If ConnectionString <> "" Then

                Dim connString As String = _ConnectionString

                Dim sqlConnection As New SqlClient.SqlConnection(connString)

                Dim cmd As SqlClient.SqlCommand
                Dim sqlReader As SqlClient.SqlDataReader

                ' Parameterised lookup; only the first row returned is read, so ItemStamp is
                ' treated as unique.
                Dim sqlStatement As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"

                cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                'Set parameters
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                ' A failure while opening or reading shows a message box, and every field past
                ' that point stays unset. The Finally close runs in every case, and closing an
                ' already closed SqlConnection has no effect.
                Try
                    sqlConnection.Open()
                    sqlReader = cmd.ExecuteReader

                    ' Columns are fetched by name, so a renamed or missing column raises an
                    ' exception that lands in the Catch below.
                    If sqlReader.Read = True Then
                        ' Every column follows the same pattern: DBNull maps to the blank-record
                        ' default, any other value goes through ToString or a Visual Basic
                        ' conversion.
                        If sqlReader("DRItemItemStamp") Is System.DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = sqlReader("DRItemItemStamp").ToString
                        End If
                        If sqlReader("DRNumber") Is System.DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = sqlReader("DRNumber").ToString
                        End If
                        If sqlReader("DRItemType") Is System.DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = sqlReader("DRItemType").ToString
                        End If
                        If sqlReader("OwnerVoyageNumber") Is System.DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = sqlReader("OwnerVoyageNumber").ToString
                        End If
                        If sqlReader("ChartererVoyageNumber") Is System.DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = sqlReader("ChartererVoyageNumber").ToString
                        End If
                        If sqlReader("OperationDate") Is System.DBNull.Value Then
                            _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
                        Else
                            ' CDate takes the DateTime the reader returns for a datetime column as
                            ' it is; a text column would instead be parsed with the current
                            ' culture.
                            _OperationDate = CDate(sqlReader("OperationDate"))
                        End If
                        If sqlReader("OperationKind") Is System.DBNull.Value Then
                            _OperationKind = "D"
                        Else
                            _OperationKind = sqlReader("OperationKind").ToString
                        End If
                        If sqlReader("UserSignature") Is System.DBNull.Value Then
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = sqlReader("UserSignature").ToString
                        End If
                        If sqlReader("OilName") Is System.DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = sqlReader("OilName").ToString
                        End If
                        If sqlReader("OilGroup") Is System.DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = sqlReader("OilGroup").ToString
                        End If
                        If sqlReader("OilDescription") Is System.DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = sqlReader("OilDescription").ToString
                        End If
                        If sqlReader("Quantity") Is System.DBNull.Value Then
                            _Quantity = 0
                        Else
                            ' CSng narrows whatever numeric type the column holds to Single
                            ' precision.
                            _Quantity = CSng(sqlReader("Quantity"))
                        End If
                        If sqlReader("DeliveryPlace") Is System.DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = sqlReader("DeliveryPlace").ToString
                        End If
                        If sqlReader("DelivererName") Is System.DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = sqlReader("DelivererName").ToString
                        End If
                        If sqlReader("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = sqlReader("Comments").ToString
                        End If
                        If sqlReader("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' CBool turns a bit column into a Boolean; a numeric column would map
                            ' 0 to False and any other value to True.
                            _IsDeleted = CBool(sqlReader("IsDeleted"))
                        End If

                        _IsNew = True
                    Else
                        ' No row for this stamp: the defaults match a blank record, but ItemStamp
                        ' keeps the requested value instead of a new GUID.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
                        _OperationKind = "D"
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

                    ' The reader is closed before the connection; the Finally closes the
                    ' connection once more, which has no effect.
                    sqlReader.Close()
                    sqlConnection.Close()
                Catch ex As Exception
                    ' The caption names the class and the constructor. The exception goes no
                    ' further, so the caller receives a partly filled object.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilDelivery_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            ' Empty stamp: identical to the blank constructor, including a newly generated GUID.
            _ExportLoggerItemStamp = ExportLoggerItemStamp

            'Init New Export
            _ItemStamp = System.Guid.NewGuid.ToString

            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Now.Add(-Now.TimeOfDay).AddHours(12)
            _OperationKind = "D"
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
    ''' Inserts this record only if no row already has its ItemStamp. Returns the rows inserted
    ''' (normally 1), -1 if the row exists, -4 with no connection string, and 0 after an exception
    ''' or when OperationKind is empty.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        'Add new _clsExOilDelivery to Voyage Drafts
        If _ConnectionString <> "" Then
            ' An empty OperationKind skips the whole block. The function then ends without a
            ' Return, so Visual Basic returns the Integer default 0, and ExportLogger is left
            ' untouched.
            If _OperationKind <> "" Then
                Dim connString As String = _ConnectionString

                Dim sqlConnection As New SqlClient.SqlConnection(connString)

                Dim cmd As SqlClient.SqlCommand
                Dim sqlReader As SqlClient.SqlDataReader

                ' Existence check before writing, so an insert is never attempted for a stamp that
                ' is already stored.
                Dim sqlStatement As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"

                cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    sqlConnection.Open()
                    sqlReader = cmd.ExecuteReader

                    ' After a False Read the reader must still be closed before another command
                    ' runs on this connection, because a SqlConnection allows one open reader at a
                    ' time unless multiple active result sets are enabled.
                    If sqlReader.Read = False Then
                        'ItemStamp not found, proceed with adding new _clsExOilDelivery to DROilOperation
                        sqlReader.Close()

                        ' With no column list, the 17 values must follow the table's column order
                        ' exactly; adding or reordering DROilOperation columns breaks this
                        ' statement.
                        sqlStatement = "INSERT INTO DROilOperation VALUES " &
                            "(@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, " &
                            "@OilName, @OilGroup, @OilDescription, @Quantity, " &
                            "@DeliveryPlace, @DelivererName, @Comments, @IsDeleted)"

                        ' A new command replaces the lookup command on the same open connection,
                        ' so every parameter, @ItemStamp included, is added again.
                        cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                        'Set parameters
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                        cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)

                        cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        ' AddWithValue infers the SQL type from the .NET value: Date becomes
                        ' datetime, Single becomes real, Boolean becomes bit and String becomes
                        ' nvarchar.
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

                        ' The result is the affected-row count SQL Server reports, and it is what
                        ' the caller receives.
                        Dim result As Integer = cmd.ExecuteNonQuery

                        sqlConnection.Close()

                        ' "Y" is logged only after ExecuteNonQuery has returned, so a failed
                        ' insert is never marked as synchronized.
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return result

                    Else
                        'ItemStamp found
                        sqlConnection.Close()

                        ' Duplicate stamp: nothing is written; the logger records "Err" with the
                        ' code as text, matching the value returned.
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = CStr(-1) ' Record exists in DROilOperation
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return -1 'Record exists in DROilOperation
                    End If

                Catch ex As Exception
                    ' After an exception, the error is logged and the function falls through to
                    ' return 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilDelivery_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' SyncError holds the exception message here rather than a numeric code, so
                    ' anything reading the log sees both forms in the same field.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName
                Finally
                    sqlConnection.Close()
                End Try
            End If

        Else
            ' CStr stores the code as the string "-4", in the same field that holds exception
            ' messages on other paths.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4) ' No connection string provided
            ExportLogger.SyncFileName = SyncFileName

            ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

            Return -4 ' No connection string provided
        End If
    End Function

    ''' <summary>
    ''' Overwrites every data column except IsDeleted for the row with this ItemStamp. Returns the
    ''' rows updated, -2 if no such row exists, -4 with no connection string, and 0 after an
    ''' exception or when OperationKind is empty.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        'Update existing _clsExOilDelivery in DROilOperation. Cannot update ItemStamp FK
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim connString As String = _ConnectionString

                Dim sqlConnection As New SqlClient.SqlConnection(connString)

                Dim cmd As SqlClient.SqlCommand
                Dim sqlReader As SqlClient.SqlDataReader

                Dim sqlStatement As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"

                cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                'Set parameters
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    sqlConnection.Open()
                    sqlReader = cmd.ExecuteReader

                    If sqlReader.Read = True Then
                        'ItemStamp found, proceed with update _clsExOilDelivery in DROilOperation
                        sqlReader.Close()

                        ' IsDeleted is not in the SET list, so editing a deleted record keeps it
                        ' deleted. ItemStamp is set to the value it is matched on, so the key
                        ' never changes.
                        sqlStatement = "UPDATE DROilOperation SET " &
                            "ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, " &
                            "OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, " &
                            "OilName=@OilName, OilGroup=@OilGroup, OilDescription=@OilDescription, Quantity=@Quantity, " &
                            "DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments " &
                            "WHERE ItemStamp=@ItemStamp"

                        cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                        'Set parameters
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

                        Dim result As Integer = cmd.ExecuteNonQuery

                        sqlConnection.Close()

                        ' On success this method sets Synchronized and SyncFileName but not
                        ' SyncError, so an earlier error text on the logger is left as it was.
                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        'Return the number of records updated
                        Return result
                    Else
                        'ItemStamp does not exist in DROilOperation
                        sqlConnection.Close()

                        ' A missing row is logged as -2 and nothing is written, so an edit never
                        ' turns into an insert.
                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = CStr(-2) ' Record does not exists in DROilOperation
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return -2 ' Record does not exists in DROilOperation
                    End If

                Catch ex As Exception
                    ' After an exception, the error is logged and the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilDelivery_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4) ' No connection string provided
            ExportLogger.SyncFileName = SyncFileName

            ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

            Return -4 ' No connection string provided
        End If
    End Function

    ''' <summary>
    ''' Soft delete: marks the row with IsDeleted set to True instead of removing it. Returns the
    ''' rows updated, -3 if no row has the stamp, -4 with no connection string, and 0 after an
    ''' exception or when OperationKind is empty.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        'Delete _clsExOilDelivery from DROilOperation
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim connString As String = _ConnectionString

                Dim sqlConnection As New SqlClient.SqlConnection(connString)

                Dim cmd As SqlClient.SqlCommand
                Dim sqlReader As SqlClient.SqlDataReader

                Dim sqlStatement As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"

                cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                'Set parameters
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    sqlConnection.Open()
                    sqlReader = cmd.ExecuteReader

                    If sqlReader.Read = True Then
                        'Update DROilOperation
                        sqlReader.Close()
                        sqlStatement = "UPDATE DROilOperation " &
                            "SET IsDeleted=@IsDeleted " &
                            "WHERE ItemStamp=@ItemStamp"

                        cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                        'Set parameters
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        ' The literal True is sent rather than _IsDeleted, so the row is marked
                        ' deleted whatever the field held before.
                        cmd.Parameters.AddWithValue("@IsDeleted", True)

                        Dim result As Integer = cmd.ExecuteNonQuery

                        ' The field is set once the statement has run, so the object shows the
                        ' deleted state the row now has.
                        _IsDeleted = True

                        sqlConnection.Close()

                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return result

                    Else 'Record not be found in DROilOperation to be deleted
                        sqlConnection.Close()

                        ExportLogger.Synchronized = "Err"
                        ' -3 is also what UpdateUnDelete uses for a missing row, so the code alone
                        ' does not say which of the two calls failed.
                        ExportLogger.SyncError = CStr(-3) 'itemstamp not found in DROilOperation
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return -3 'itemstamp not found in DROilOperation
                    End If

                Catch ex As Exception
                    ' After an exception, the error is logged and the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilDelivery_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4) ' No connection string provided
            ExportLogger.SyncFileName = SyncFileName

            ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

            Return -4 ' No connection string provided
        End If
    End Function

    ''' <summary>
    ''' Reverse of UpdateDelete: sets IsDeleted back to False on the stored row, with the same
    ''' return codes and logging.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        'UnDelete _clsExOilDelivery from DROilOperation

        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim connString As String = _ConnectionString

                Dim sqlConnection As New SqlClient.SqlConnection(connString)

                Dim cmd As SqlClient.SqlCommand
                Dim sqlReader As SqlClient.SqlDataReader

                Dim sqlStatement As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"

                cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                'Set parameters
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    sqlConnection.Open()
                    sqlReader = cmd.ExecuteReader

                    If sqlReader.Read = True Then
                        'Update DROilOperation
                        sqlReader.Close()
                        sqlStatement = "UPDATE DROilOperation " &
                            "SET IsDeleted=@IsDeleted " &
                            "WHERE ItemStamp=@ItemStamp"

                        cmd = New SqlClient.SqlCommand(sqlStatement, sqlConnection)

                        ' Unlike UpdateDelete, the field is cleared before the statement runs, so
                        ' it reads False even if ExecuteNonQuery then throws.
                        _IsDeleted = False

                        'Set parameters
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                        Dim result As Integer = cmd.ExecuteNonQuery

                        sqlConnection.Close()

                        ExportLogger.Synchronized = "Y"
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return result

                    Else 'Record not be found in DROilOperation to be undeleted
                        sqlConnection.Close()

                        ExportLogger.Synchronized = "Err"
                        ExportLogger.SyncError = CStr(-3) 'itemstamp not found in DROilOperation
                        ExportLogger.SyncFileName = SyncFileName

                        ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

                        Return -3 'itemstamp not found in DROilOperation
                    End If

                Catch ex As Exception
                    ' After an exception, the error is logged and the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExOilDelivery_UpdateUndelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = ex.Message
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4) ' No connection string provided
            ExportLogger.SyncFileName = SyncFileName

            ExportLogger.UpdateEditEntry(False) 'Keep latest SyncFileName

            Return -4 ' No connection string provided
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first call to Dispose(Boolean); later calls skip the inner checks.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' The disposing branch is empty, so disposing only sets the flag: ExportLogger is not disposed
    ''' here, and no connection is kept between calls.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ''' <summary>
    ''' Runs Dispose(True), then tells the garbage collector not to call a finalizer for this
    ''' instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
