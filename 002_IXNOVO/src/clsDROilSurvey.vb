''' <summary>
''' Holds one row of the DROilOperation table, keyed by the GUID string in ItemStamp, and moves it
''' between the database and callers through parameterised SqlClient commands. The constructors and
''' Load do one of three things: start a blank record dated noon today, start a record whose oil
''' fields are copied from the matching Oils row, or read an existing row by its stamp. ChangeOil
''' re-reads only the oil fields. The Update functions each open their own connection, check whether
''' the ItemStamp row exists, and then insert it, update it or flip its IsDeleted flag. After the
''' write they create a clsExportLogger entry with an action letter ("N", "E", "D" or "U"). They
''' return the affected row count or a negative code, and any exception is shown in a DevExpress
''' message box instead of being thrown to the caller.
''' </summary>
Public Class clsDROilSurvey
    Implements IDisposable

    ''' <summary>
    ''' Primary key of the row. New records get a fresh GUID string; loaded records keep the stamp
    ''' they were asked for, even when no row matched it.
    ''' </summary>
    Private _ItemStamp As String
    Private _DRItemItemStamp As String
    Private _DRNumber As String
    Private _DRItemType As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' Defaults to noon of the current day wherever no date is supplied or the stored value is
    ''' null.
    ''' </summary>
    Private _OperationDate As Date
    ''' <summary>
    ''' Defaults to "S". Every Update function does nothing and returns 0 while this is an empty
    ''' string, so it must hold a value before saving.
    ''' </summary>
    Private _OperationKind As String
    ''' <summary>
    ''' Filled from frmZALVINIA.ZALVINIA.User when the record is new or the stored column is null.
    ''' That object must therefore already hold a user before any constructor or Load runs.
    ''' </summary>
    Private _UserSignature As String
    Private _OilName As String
    Private _OilGroup As String
    Private _OilDescription As String
    ''' <summary>
    ''' Stored as Single, so a loaded Quantity is narrowed to about seven significant digits; null
    ''' loads as 0.
    ''' </summary>
    Private _Quantity As Single
    Private _DeliveryPlace As String
    Private _DelivererName As String
    Private _Comments As String
    ''' <summary>
    ''' Soft-delete flag. After the first insert, only UpdateDelete and UpdateUnDelete write it back
    ''' to the database; UpdateEdit and UpdateEditMaster leave the column untouched.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Every constructor path and every Load path sets this True, including after an existing row
    ''' was read. Nothing in this class branches on it.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Connection used by all the Update functions. An empty value makes them return -4 without
    ''' touching the database.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal Value As String)
            _ItemStamp = Value
        End Set
    End Property

    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal Value As String)
            _DRItemItemStamp = Value
        End Set
    End Property

    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal Value As String)
            _DRNumber = Value
        End Set
    End Property

    Public Property DRItemType() As String
        Get
            Return _DRItemType
        End Get
        Set(ByVal Value As String)
            _DRItemType = Value
        End Set
    End Property

    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(ByVal Value As String)
            _OwnerVoyageNumber = Value
        End Set
    End Property

    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(ByVal Value As String)
            _ChartererVoyageNumber = Value
        End Set
    End Property

    Public Property OperationDate() As Date
        Get
            Return _OperationDate
        End Get
        Set(ByVal Value As Date)
            _OperationDate = Value
        End Set
    End Property

    Public Property OperationKind() As String
        Get
            Return _OperationKind
        End Get
        Set(ByVal Value As String)
            _OperationKind = Value
        End Set
    End Property

    Public Property UserSignature() As String
        Get
            Return _UserSignature
        End Get
        Set(ByVal Value As String)
            _UserSignature = Value
        End Set
    End Property

    Public Property OilName() As String
        Get
            Return _OilName
        End Get
        Set(ByVal Value As String)
            _OilName = Value
        End Set
    End Property

    Public Property OilGroup() As String
        Get
            Return _OilGroup
        End Get
        Set(ByVal Value As String)
            _OilGroup = Value
        End Set
    End Property

    Public Property OilDescription() As String
        Get
            Return _OilDescription
        End Get
        Set(ByVal Value As String)
            _OilDescription = Value
        End Set
    End Property

    Public Property Quantity() As Single
        Get
            Return _Quantity
        End Get
        Set(ByVal Value As Single)
            _Quantity = Value
        End Set
    End Property

    Public Property DeliveryPlace() As String
        Get
            Return _DeliveryPlace
        End Get
        Set(ByVal Value As String)
            _DeliveryPlace = Value
        End Set
    End Property

    Public Property DelivererName() As String
        Get
            Return _DelivererName
        End Get
        Set(ByVal Value As String)
            _DelivererName = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(ByVal Value As String)
            _Comments = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property

    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal Value As Boolean)
            _IsNew = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after construction sends later Update calls to the new database without
    ''' reloading any field.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates a blank new record with a fresh key and no database access. The connection string is
    ''' only stored for later saves.
    ''' </summary>
    Sub New(VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting the time-of-day ticks moves the value back to midnight, and adding 12 hours
        ' gives noon. For example, a call at 15:42 yields 12:00 of that same day. The same
        ' expression supplies every default date below.
        _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
        _OperationKind = "S"
        ' Reads the signature of the user held by the application-wide frmZALVINIA.ZALVINIA
        ' object, so that object and its User must exist at this point.
        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        _OilName = ""
        _OilGroup = ""
        _OilDescription = ""
        _Quantity = 0.00
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Starts a new record tied to a DR item and copies OilName, OilDescription and OilGroup from
    ''' the Oils row with the given name, using the same lookup as ChangeOil. Quantity, delivery
    ''' fields and comments start empty.
    ''' </summary>
    Sub New(OilName As String, DRItemItemStamp As String, DRNumber As String, DRItemType As String, VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = DRItemItemStamp
        _DRNumber = DRNumber
        _DRItemType = DRItemType
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
        _OperationKind = "S"
        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        _ConnectionString = VesselConnectionString
        ' The property returns the field assigned just above, so this tests the passed-in string.
        ' When it is empty no lookup runs, and the three oil fields stay Nothing rather than "".
        If ConnectionString <> "" Then
            Dim ConString As String = _ConnectionString
            Dim sqlConn As New SqlClient.SqlConnection(ConString)
            Dim sqlText As String = "SELECT * FROM Oils WHERE OilName=@OilName"
            Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
            sqlComm.Parameters.AddWithValue("@OilName", OilName)
            Try
                sqlConn.Open()
                Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                ' Only the first matching Oils row is read. When no row matches, OilName is
                ' cleared as well, so a name missing from Oils ends up as "" rather than as the
                ' name passed in.
                If dataReader.Read Then
                    If dataReader("OilName") Is DBNull.Value Then
                        _OilName = ""
                    Else
                        _OilName = dataReader("OilName").ToString
                    End If
                    If dataReader("OilDescription") Is DBNull.Value Then
                        _OilDescription = ""
                    Else
                        _OilDescription = dataReader("OilDescription").ToString
                    End If
                    If dataReader("OilGroup") Is DBNull.Value Then
                        _OilGroup = ""
                    Else
                        _OilGroup = dataReader("OilGroup").ToString
                    End If
                Else
                    _OilName = ""
                    _OilDescription = ""
                    _OilGroup = ""
                End If
                dataReader.Close()
                sqlConn.Close()
            Catch ex As Exception
                ' Errors are shown to the user and swallowed. The constructor still runs to its
                ' end, so the fields set after the Try block always get their defaults even when
                ' the lookup failed.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on both the success path and the exception path. Closing a SqlConnection
                ' that is already closed does nothing, so the double Close is harmless.
                sqlConn.Close()
            End Try
        End If
        _Quantity = 0.00
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
    End Sub

    ''' <summary>
    ''' Reads an existing DROilOperation row by its stamp. An empty stamp instead yields a blank new
    ''' record with a fresh GUID, exactly like the first constructor.
    ''' </summary>
    Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        ' With a non-empty stamp but an empty connection string, only ItemStamp and
        ' ConnectionString are set. All other fields keep their type defaults: Nothing strings,
        ' the minimum Date, zero Quantity and False flags.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    ' When the row exists, each null column is replaced by the same default a new
                    ' record would get. Non-null columns are copied as they are.
                    If dataReader.Read Then
                        If dataReader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dataReader("DRItemItemStamp").ToString
                        End If
                        If dataReader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = dataReader("DRNumber").ToString
                        End If
                        If dataReader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = dataReader("DRItemType").ToString
                        End If
                        If dataReader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = dataReader("OwnerVoyageNumber").ToString
                        End If
                        If dataReader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = dataReader("ChartererVoyageNumber").ToString
                        End If
                        If dataReader("OperationDate") Is DBNull.Value Then
                            _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
                        Else
                            ' Late-bound conversion from the column value to Date. A value that
                            ' cannot convert throws, and the Catch below swallows it, leaving
                            ' later fields unread.
                            _OperationDate = dataReader("OperationDate")
                        End If
                        If dataReader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "S"
                        Else
                            _OperationKind = dataReader("OperationKind").ToString
                        End If
                        If dataReader("UserSignature") Is DBNull.Value Then
                            ' A null stored signature falls back to the current user's signature,
                            ' so loading can attribute an old row to whoever opened it.
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = dataReader("UserSignature").ToString
                        End If
                        If dataReader("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = dataReader("OilName").ToString
                        End If
                        If dataReader("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = dataReader("OilGroup").ToString
                        End If
                        If dataReader("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = dataReader("OilDescription").ToString
                        End If
                        If dataReader("Quantity") Is DBNull.Value Then
                            _Quantity = 0.00
                        Else
                            ' Implicit conversion to Single. For example, a stored 1234.5678 would
                            ' come back as roughly 1234.568.
                            _Quantity = dataReader("Quantity")
                        End If
                        If dataReader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = dataReader("DeliveryPlace").ToString
                        End If
                        If dataReader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = dataReader("DelivererName").ToString
                        End If
                        If dataReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = dataReader("Comments").ToString
                        End If
                        If dataReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dataReader("IsDeleted")
                        End If
                        _IsNew = True
                    Else
                        ' No row has this stamp. The requested ItemStamp is kept and every other
                        ' field is reset, so a later UpdateNew inserts a row under that same
                        ' stamp.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
                        _OperationKind = "S"
                        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _OilName = ""
                        _OilGroup = ""
                        _OilDescription = ""
                        _Quantity = 0.00
                        _DeliveryPlace = ""
                        _DelivererName = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    dataReader.Close()
                    sqlConn.Close()
                Catch ex As Exception
                    ' Fields read before the failure keep their loaded values, and fields after it
                    ' keep their type defaults. The object is therefore partly filled and no error
                    ' reaches the caller.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            ' An empty stamp gives a blank new record with a fresh key, so the caller's empty
            ' string is never stored as a key.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
            _OperationKind = "S"
            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            _OilName = ""
            _OilGroup = ""
            _OilDescription = ""
            _Quantity = 0.00
            _DeliveryPlace = ""
            _DelivererName = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Runs the same logic as the loading constructor, but on an existing instance, so one object
    ''' can be pointed at another row. Note that IsNew is still set True.
    ''' </summary>
    Sub Load(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string, only ItemStamp and ConnectionString change. Every
            ' other field keeps the value the instance held before the call, which can mix one
            ' row's stamp with another row's data.
            If ConnectionString <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    ' A found row overwrites every field, with null columns replaced by the
                    ' new-record defaults.
                    If dataReader.Read Then
                        If dataReader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dataReader("DRItemItemStamp").ToString
                        End If
                        If dataReader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = dataReader("DRNumber").ToString
                        End If
                        If dataReader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = dataReader("DRItemType").ToString
                        End If
                        If dataReader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = dataReader("OwnerVoyageNumber").ToString
                        End If
                        If dataReader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = dataReader("ChartererVoyageNumber").ToString
                        End If
                        If dataReader("OperationDate") Is DBNull.Value Then
                            _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
                        Else
                            _OperationDate = dataReader("OperationDate")
                        End If
                        If dataReader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "S"
                        Else
                            _OperationKind = dataReader("OperationKind").ToString
                        End If
                        If dataReader("UserSignature") Is DBNull.Value Then
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = dataReader("UserSignature").ToString
                        End If
                        If dataReader("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = dataReader("OilName").ToString
                        End If
                        If dataReader("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = dataReader("OilGroup").ToString
                        End If
                        If dataReader("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = dataReader("OilDescription").ToString
                        End If
                        If dataReader("Quantity") Is DBNull.Value Then
                            _Quantity = 0.00
                        Else
                            _Quantity = dataReader("Quantity")
                        End If
                        If dataReader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = dataReader("DeliveryPlace").ToString
                        End If
                        If dataReader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = dataReader("DelivererName").ToString
                        End If
                        If dataReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = dataReader("Comments").ToString
                        End If
                        If dataReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dataReader("IsDeleted")
                        End If
                        _IsNew = True
                    Else
                        ' No match: all fields except the requested ItemStamp are reset to
                        ' defaults, so saving now would insert a fresh row under that stamp.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
                        _OperationKind = "S"
                        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _OilName = ""
                        _OilGroup = ""
                        _OilDescription = ""
                        _Quantity = 0.00
                        _DeliveryPlace = ""
                        _DelivererName = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                    dataReader.Close()
                    sqlConn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            ' An empty stamp discards the previous key and gives a fresh GUID, turning the
            ' instance into a new blank record.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = DateTime.Now.AddTicks(-DateTime.Now.TimeOfDay.Ticks).AddHours(12)
            _OperationKind = "S"
            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
            _OilName = ""
            _OilGroup = ""
            _OilDescription = ""
            _Quantity = 0.00
            _DeliveryPlace = ""
            _DelivererName = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Replaces only OilName, OilDescription and OilGroup from the Oils table and saves nothing. A
    ''' caller must follow with UpdateEdit or UpdateNew to persist the change. It uses the
    ''' connection string passed in, not the stored one, and leaves ConnectionString unchanged.
    ''' </summary>
    Sub ChangeOil(OilName As String, VesselConnectionString As String)
        ' An empty connection string leaves all three oil fields as they were.
        If VesselConnectionString <> "" Then
            Dim ConString As String = VesselConnectionString
            Dim sqlConn As New SqlClient.SqlConnection(ConString)
            Dim sqlText As String = "SELECT * FROM Oils WHERE OilName=@OilName"
            Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
            sqlComm.Parameters.AddWithValue("@OilName", OilName)
            Try
                sqlConn.Open()
                Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                If dataReader.Read Then
                    If dataReader("OilName") Is DBNull.Value Then
                        _OilName = ""
                    Else
                        _OilName = dataReader("OilName").ToString
                    End If
                    If dataReader("OilDescription") Is DBNull.Value Then
                        _OilDescription = ""
                    Else
                        _OilDescription = dataReader("OilDescription").ToString
                    End If
                    If dataReader("OilGroup") Is DBNull.Value Then
                        _OilGroup = ""
                    Else
                        _OilGroup = dataReader("OilGroup").ToString
                    End If
                Else
                    ' An unknown name clears all three oil fields, including OilName.
                    _OilName = ""
                    _OilDescription = ""
                    _OilGroup = ""
                End If
                dataReader.Close()
                sqlConn.Close()
            Catch ex As Exception
                ' A lookup failure is reported and swallowed. Oil fields already replaced before
                ' the error keep their new values.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sqlConn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts this record only when no row with its ItemStamp exists. It returns the
    ''' ExecuteNonQuery count (1 for a normal insert), -1 when the stamp already exists, -4 for an
    ''' empty connection string, and 0 otherwise. The 0 comes from the Integer default of the
    ''' function: it is returned when OperationKind is empty or an exception was caught.
    ''' </summary>
    Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            ' An empty OperationKind skips all work. Nothing is assigned to the function, so the
            ' caller receives 0.
            If _OperationKind <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    ' The reader must be closed before the insert runs on the same connection.
                    ' Unless multiple active result sets are enabled, a SqlConnection allows one
                    ' open reader, and the next command would throw.
                    If Not dataReader.Read Then
                        dataReader.Close()
                        ' The insert has no column list, so its seventeen parameters must follow
                        ' the physical column order of DROilOperation exactly. Adding or
                        ' reordering table columns breaks it.
                        sqlText = "INSERT INTO DROilOperation VALUES " _
                                + "(@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @OilName, @OilGroup, @OilDescription, " _
                                + "@Quantity, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted)"
                        Dim sqlCommN As New SqlClient.SqlCommand(sqlText, sqlConn)
                        sqlCommN.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        sqlCommN.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        sqlCommN.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        sqlCommN.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        sqlCommN.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        sqlCommN.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        sqlCommN.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        sqlCommN.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        sqlCommN.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        sqlCommN.Parameters.AddWithValue("@OilName", _OilName)
                        sqlCommN.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        sqlCommN.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        sqlCommN.Parameters.AddWithValue("@Quantity", _Quantity)
                        sqlCommN.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        sqlCommN.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        sqlCommN.Parameters.AddWithValue("@Comments", _Comments)
                        sqlCommN.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim RowsAffected As Integer = sqlCommN.ExecuteNonQuery
                        sqlConn.Close()
                        ' Logging happens after the insert returns, whatever the row count. The
                        ' entry carries action "N", and IsFromExport and SyncFileName are passed
                        ' through to the logger.
                        Dim _Logger As New clsExportLogger("_clsExOilSurvey", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OS", SyncFileName, "")
                        _Logger.UpdateNewEntry(IsFromExport)
                        ' Returning inside Try still runs the Finally block, whose Close is a
                        ' no-op on the connection already closed above.
                        Return RowsAffected
                    Else
                        dataReader.Close()
                        sqlConn.Close()
                        ' Assigning to the function name sets the result; execution then passes
                        ' through Finally and ends with -1.
                        UpdateNew = -1
                    End If
                Catch ex As Exception
                    ' Any SQL or logger exception is shown and swallowed, so the function returns
                    ' 0. A 0 result therefore cannot tell a caught error from an empty
                    ' OperationKind.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            UpdateNew = -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every column except IsDeleted on an existing row. It returns the affected count, -2
    ''' when the stamp is not in the table, -4 for an empty connection string, and 0 for an empty
    ''' OperationKind or a caught exception.
    ''' </summary>
    Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    If dataReader.Read Then
                        dataReader.Close()
                        ' ItemStamp appears in both SET and WHERE with the same value, so the key
                        ' never changes. IsDeleted is absent from the SET list, so an edit keeps
                        ' the row's current delete state.
                        sqlText = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber" _
                                & ", OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature" _
                                & ", OilName=@OilName, OilGroup=@OilGroup, OilDescription=@OilDescription, Quantity=@Quantity, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments WHERE ItemStamp=@ItemStamp"
                        Dim sqlCommE As New SqlClient.SqlCommand(sqlText, sqlConn)
                        sqlCommE.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        sqlCommE.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        sqlCommE.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        sqlCommE.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        sqlCommE.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        sqlCommE.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        sqlCommE.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        sqlCommE.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        sqlCommE.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        sqlCommE.Parameters.AddWithValue("@OilName", _OilName)
                        sqlCommE.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        sqlCommE.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        sqlCommE.Parameters.AddWithValue("@Quantity", _Quantity)
                        sqlCommE.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        sqlCommE.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        sqlCommE.Parameters.AddWithValue("@Comments", _Comments)
                        Dim RowsAffected As Integer = sqlCommE.ExecuteNonQuery
                        sqlConn.Close()
                        ' Logged with action "E" only after the update statement has returned.
                        Dim _Logger As New clsExportLogger("_clsExOilSurvey", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OS", SyncFileName, "")
                        _Logger.UpdateNewEntry(IsFromExport)
                        Return RowsAffected
                    Else
                        dataReader.Close()
                        sqlConn.Close()
                        UpdateEdit = -2
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            UpdateEdit = -4
        End If
    End Function

    ''' <summary>
    ''' Writes only DRItemItemStamp, DRNumber, DRItemType, both voyage numbers and OperationDate.
    ''' Oil fields, Quantity, OperationKind, UserSignature, delivery fields, Comments and IsDeleted
    ''' keep their stored values even if changed in memory. The return codes match UpdateEdit.
    ''' </summary>
    Function UpdateEditMaster(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    If dataReader.Read Then
                        dataReader.Close()
                        sqlText = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType" _
                                & ", OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber" _
                                & ", OperationDate=@OperationDate WHERE ItemStamp=@ItemStamp"
                        Dim sqlCommE As New SqlClient.SqlCommand(sqlText, sqlConn)
                        sqlCommE.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        sqlCommE.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        sqlCommE.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        sqlCommE.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        sqlCommE.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        sqlCommE.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        sqlCommE.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        Dim RowsAffected As Integer = sqlCommE.ExecuteNonQuery
                        sqlConn.Close()
                        ' Logged with the same "E" action as UpdateEdit, so the log entry does not
                        ' show that only these columns were written.
                        Dim _Logger As New clsExportLogger("_clsExOilSurvey", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OS", SyncFileName, "")
                        _Logger.UpdateNewEntry(IsFromExport)
                        Return RowsAffected
                    Else
                        dataReader.Close()
                        sqlConn.Close()
                        UpdateEditMaster = -2
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            UpdateEditMaster = -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table with IsDeleted set, so constructors and Load still
    ''' find it and report IsDeleted True. It returns the affected count, -3 when the stamp is
    ''' missing, -4 for an empty connection string, and 0 for an empty OperationKind or a caught
    ''' exception.
    ''' </summary>
    Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    If dataReader.Read Then
                        dataReader.Close()
                        sqlText = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim sqlCommD As New SqlClient.SqlCommand(sqlText, sqlConn)
                        ' The field is set before the command runs. If ExecuteNonQuery then
                        ' throws, the instance reads True while the stored row keeps its old flag.
                        _IsDeleted = True
                        sqlCommD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        sqlCommD.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim RowsAffected As Integer = sqlCommD.ExecuteNonQuery
                        sqlConn.Close()
                        ' Logged with action "D" after the flag is written.
                        Dim _Logger As New clsExportLogger("_clsExOilSurvey", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OS", SyncFileName, "")
                        _Logger.UpdateNewEntry(IsFromExport)
                        Return RowsAffected
                    Else
                        dataReader.Close()
                        sqlConn.Close()
                        UpdateDelete = -3
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            UpdateDelete = -4
        End If
    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by writing IsDeleted as False. Its return codes and failure behaviour
    ''' are the same, with -3 for a missing stamp.
    ''' </summary>
    Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConString As String = _ConnectionString
                Dim sqlConn As New SqlClient.SqlConnection(ConString)
                Dim sqlText As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlClient.SqlCommand(sqlText, sqlConn)
                sqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim dataReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    If dataReader.Read Then
                        dataReader.Close()
                        sqlText = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim sqlCommD As New SqlClient.SqlCommand(sqlText, sqlConn)
                        ' As in UpdateDelete, the in-memory flag changes before the database write
                        ' is attempted.
                        _IsDeleted = False
                        sqlCommD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        sqlCommD.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim RowsAffected As Integer = sqlCommD.ExecuteNonQuery
                        sqlConn.Close()
                        ' Logged with action "U".
                        Dim _Logger As New clsExportLogger("_clsExOilSurvey", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OS", SyncFileName, "")
                        _Logger.UpdateNewEntry(IsFromExport)
                        Return RowsAffected
                    Else
                        dataReader.Close()
                        sqlConn.Close()
                        UpdateUnDelete = -3
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConn.Close()
                End Try
            End If
        Else
            UpdateUnDelete = -4
        End If
    End Function

    Sub ExportAsNew()
        ' Writes nothing to DROilOperation. It only creates a logger entry marking this ItemStamp
        ' with action "N", with an empty sync file name and IsFromExport passed as False.
        Dim _Logger As New clsExportLogger("_clsExOilSurvey", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OS", "", "")
        _Logger.UpdateNewEntry(False)
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No cleanup is needed here. Every database method opens and closes its own local
        ' connection, so an instance holds no open connection between calls.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' No finalizer is declared in this class, so suppressing finalization has no effect beyond
        ' following the standard dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
