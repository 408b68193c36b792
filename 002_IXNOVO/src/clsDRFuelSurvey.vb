' Keeps one fuel operation row of the DRFuelOperation table in memory and moves it between the
' class fields and the SQL Server database named by a connection string. The row is keyed by the
' string in ItemStamp, which is a new GUID unless an existing stamp is passed in. The third
' constructor and Load read a row into the fields and fall back to the ResetToNewEntry defaults
' when no row matches. UpdateNew inserts a row, UpdateEdit and UpdateEditMaster rewrite columns,
' and UpdateDelete and UpdateUnDelete set the IsDeleted column. Each of these first runs a SELECT
' to check whether the row exists, returns a negative code when the check fails, and records a
' clsExportLogger entry with a one-letter action code when exactly one row was written.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors


''' <summary>
''' Implements IDisposable but holds no connection between calls, because each method opens and
''' closes its own SqlConnection.
''' </summary>
Public Class clsDRFuelSurvey
    Implements IDisposable

#Region "Class variables"
    ''' <summary>
    ''' Key of the row: every SELECT, INSERT and UPDATE filters on it or writes it, so changing it
    ''' through the property points the instance at a different row.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Together with DRNumber and DRItemType, links the row to a parent entry; the second
    ''' constructor sets these three, and UpdateEditMaster rewrites them without touching the fuel
    ''' figures.
    ''' </summary>
    Private _DRItemItemStamp As String
    Private _DRNumber As String
    Private _DRItemType As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' Holds both date and time; new entries and rows with a NULL date get noon of the current day.
    ''' </summary>
    Private _OperationDate As Date
    ''' <summary>
    ''' Every Update method runs only when this is non-empty, and ResetToNewEntry sets it to "S" so
    ''' that new entries pass that check.
    ''' </summary>
    Private _OperationKind As String
    Private _UserSignature As String
    Private _FuelName As String
    Private _DeviceName As String
    ''' <summary>
    ''' Like the other Single fields below, this is read from the database by implicit conversion
    ''' and set to 0 when the column is NULL.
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
    ''' Rows are never removed: UpdateDelete and UpdateUnDelete only set this column, and UpdateEdit
    ''' leaves it as stored.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' True after a reset and False after a matching row is read; none of the Update methods read
    ''' it.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' When this is empty, every Update method returns -4 without touching the database and loading
    ''' skips the query.
    ''' </summary>
    Private _ConnectionString As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' The setter only stores the value; nothing is reloaded, so the other fields keep describing
    ''' whatever row they came from.
    ''' </summary>
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property DRNumber As String
        Get
            Return _DRNumber
        End Get
        Set(value As String)
            _DRNumber = value
        End Set
    End Property
    Public Property DRItemType As String
        Get
            Return _DRItemType
        End Get
        Set(value As String)
            _DRItemType = value
        End Set
    End Property
    Public Property OwnerVoyageNumber As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property
    Public Property ChartererVoyageNumber As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property
    Public Property OperationDate As Date
        Get
            Return _OperationDate
        End Get
        Set(value As Date)
            _OperationDate = value
        End Set
    End Property
    Public Property OperationKind As String
        Get
            Return _OperationKind
        End Get
        Set(value As String)
            _OperationKind = value
        End Set
    End Property
    Public Property UserSignature As String
        Get
            Return _UserSignature
        End Get
        Set(value As String)
            _UserSignature = value
        End Set
    End Property
    Public Property FuelName As String
        Get
            Return _FuelName
        End Get
        Set(value As String)
            _FuelName = value
        End Set
    End Property
    Public Property DeviceName As String
        Get
            Return _DeviceName
        End Get
        Set(value As String)
            _DeviceName = value
        End Set
    End Property
    Public Property Quantity As Single
        Get
            Return _Quantity
        End Get
        Set(value As Single)
            _Quantity = value
        End Set
    End Property
    Public Property RunHours As Single
        Get
            Return _RunHours
        End Get
        Set(value As Single)
            _RunHours = value
        End Set
    End Property
    Public Property FuelIndex As Single
        Get
            Return _FuelIndex
        End Get
        Set(value As Single)
            _FuelIndex = value
        End Set
    End Property
    Public Property Revolutions As Single
        Get
            Return _Revolutions
        End Get
        Set(value As Single)
            _Revolutions = value
        End Set
    End Property
    Public Property Slip As Single
        Get
            Return _Slip
        End Get
        Set(value As Single)
            _Slip = value
        End Set
    End Property
    Public Property PowerConsumption As Single
        Get
            Return _PowerConsumption
        End Get
        Set(value As Single)
            _PowerConsumption = value
        End Set
    End Property
    Public Property DeliveryNote As String
        Get
            Return _DeliveryNote
        End Get
        Set(value As String)
            _DeliveryNote = value
        End Set
    End Property
    Public Property DeliveryPlace As String
        Get
            Return _DeliveryPlace
        End Get
        Set(value As String)
            _DeliveryPlace = value
        End Set
    End Property
    Public Property DelivererName As String
        Get
            Return _DelivererName
        End Get
        Set(value As String)
            _DelivererName = value
        End Set
    End Property
    Public Property Comments As String
        Get
            Return _Comments
        End Get
        Set(value As String)
            _Comments = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Callers choose between UpdateNew and UpdateEdit; this flag is set only by loading and by
    ''' ResetToNewEntry, not after a successful insert.
    ''' </summary>
    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property
    ''' <summary>
    ''' ExportAsNew reads this property while the other methods read the field directly; both give
    ''' the same value.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Starts a new, unsaved entry with a fresh GUID stamp, the ResetToNewEntry defaults and the
    ''' given connection string; nothing is read from or written to the database until an Update
    ''' method runs.
    ''' </summary>
    Sub New(VesselConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        ResetToNewEntry()
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Starts a new entry already tied to a parent. The three link fields are assigned after
    ''' ResetToNewEntry because the reset would blank them again.
    ''' </summary>
    Sub New(DRItemItemStamp As String, DRNumber As String, DRItemType As String, VesselConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        ResetToNewEntry()
        _DRItemItemStamp = DRItemItemStamp
        _DRNumber = DRNumber
        _DRItemType = DRItemType
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads an existing row by stamp. A non-empty stamp is kept even when no row matches, so a
    ''' later UpdateNew inserts under that stamp, while an empty stamp gets a new GUID and the
    ''' defaults. With a non-empty stamp but an empty connection string, nothing is read: strings
    ''' stay Nothing, numbers 0 and IsNew False.
    ''' </summary>
    Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If _ConnectionString <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                ' The columns are read below by name, so the column order of the table does not
                ' matter here; a column missing from the table makes the reader throw, which leads
                ' to the Catch.
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    ' Only the first row returned is read, since one stamp is expected to match at
                    ' most one row.
                    If dr.Read() Then
                        If IsDBNull(dr("DRItemItemStamp")) = True Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dr("DRItemItemStamp").ToString
                        End If
                        If IsDBNull(dr("DRNumber")) = True Then
                            _DRNumber = ""
                        Else
                            _DRNumber = dr("DRNumber").ToString
                        End If
                        If IsDBNull(dr("DRItemType")) = True Then
                            _DRItemType = ""
                        Else
                            _DRItemType = dr("DRItemType").ToString
                        End If
                        If IsDBNull(dr("OwnerVoyageNumber")) = True Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = dr("OwnerVoyageNumber").ToString
                        End If
                        If IsDBNull(dr("ChartererVoyageNumber")) = True Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = dr("ChartererVoyageNumber").ToString
                        End If
                        If IsDBNull(dr("OperationDate")) = True Then
                            ' Uses the same noon-of-today default as ResetToNewEntry, so a NULL
                            ' date comes back as 12:00 of the day the row is loaded.
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            ' Assigned from Object by late conversion, which requires the column
                            ' value to convert to Date.
                            _OperationDate = dr("OperationDate")
                        End If
                        If IsDBNull(dr("OperationKind")) = True Then
                            _OperationKind = "S"
                        Else
                            _OperationKind = dr("OperationKind").ToString
                        End If
                        If IsDBNull(dr("UserSignature")) = True Then
                            ' A NULL signature is filled with the signature of the user logged in
                            ' now, so saving the loaded entry again writes that user's signature
                            ' into the row.
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = dr("UserSignature").ToString
                        End If
                        If IsDBNull(dr("FuelName")) = True Then
                            _FuelName = ""
                        Else
                            _FuelName = dr("FuelName").ToString
                        End If
                        If IsDBNull(dr("DeviceName")) = True Then
                            _DeviceName = ""
                        Else
                            _DeviceName = dr("DeviceName").ToString
                        End If
                        If IsDBNull(dr("Quantity")) = True Then
                            _Quantity = 0
                        Else
                            ' Converted implicitly to Single, so a value from a wider numeric
                            ' column keeps only about seven significant digits.
                            _Quantity = dr("Quantity")
                        End If
                        If IsDBNull(dr("RunHours")) = True Then
                            _RunHours = 0
                        Else
                            _RunHours = dr("RunHours")
                        End If
                        If IsDBNull(dr("FuelIndex")) = True Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = dr("FuelIndex")
                        End If
                        If IsDBNull(dr("Revolutions")) = True Then
                            _Revolutions = 0
                        Else
                            _Revolutions = dr("Revolutions")
                        End If
                        If IsDBNull(dr("Slip")) = True Then
                            _Slip = 0
                        Else
                            _Slip = dr("Slip")
                        End If
                        If IsDBNull(dr("PowerConsumption")) = True Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = dr("PowerConsumption")
                        End If
                        If IsDBNull(dr("DeliveryNote")) = True Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = dr("DeliveryNote").ToString
                        End If
                        If IsDBNull(dr("DeliveryPlace")) = True Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = dr("DeliveryPlace").ToString
                        End If
                        If IsDBNull(dr("DelivererName")) = True Then
                            _DelivererName = ""
                        Else
                            _DelivererName = dr("DelivererName").ToString
                        End If
                        If IsDBNull(dr("Comments")) = True Then
                            _Comments = ""
                        Else
                            _Comments = dr("Comments").ToString
                        End If
                        If IsDBNull(dr("IsDeleted")) = True Then
                            _IsDeleted = False
                        Else
                            ' Converted from the stored value to Boolean; a NULL counts as not
                            ' deleted.
                            _IsDeleted = dr("IsDeleted")
                        End If
                        ' Marks that the row came from the database, unlike every other path
                        ' through this constructor.
                        _IsNew = False
                    Else
                        ' When no row matches, the fields take the new-entry defaults while the
                        ' requested stamp stays. The connection string is assigned again, which
                        ' gives the same value because the reset does not clear it.
                        ResetToNewEntry()
                        _ConnectionString = VesselConnectionString
                    End If
                    ' The reader is closed before the connection on the normal path; the Catch
                    ' below closes the connection when an exception skips these two lines.
                    dr.Close()
                    conn.Close()

                Catch ex As Exception
                    ' Any failure, including a missing column or a failed conversion, is shown to
                    ' the user in a message box and not rethrown, so the caller still gets an
                    ' object.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    conn.Close()
                    ' After a failure, all fields read so far are overwritten with defaults, and
                    ' the stamp and connection string stay as passed in.
                    ResetToNewEntry()
                End Try
            End If
        Else
            ' With an empty stamp, no lookup is made and the instance becomes a new entry under a
            ' fresh GUID.
            _ItemStamp = Guid.NewGuid.ToString
            ResetToNewEntry()
            _ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Repeats the third constructor's loading on an existing instance, so the same stamp rules and
    ''' NULL defaults apply. The difference is that an empty connection string leaves all other
    ''' fields with the values the instance already had.
    ''' </summary>
    Sub Load(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If _ConnectionString <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    ' When the row is found, each field is overwritten from its column and IsNew
                    ' becomes False.
                    If dr.Read() Then
                        If IsDBNull(dr("DRItemItemStamp")) = True Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dr("DRItemItemStamp").ToString
                        End If
                        If IsDBNull(dr("DRNumber")) = True Then
                            _DRNumber = ""
                        Else
                            _DRNumber = dr("DRNumber").ToString
                        End If
                        If IsDBNull(dr("DRItemType")) = True Then
                            _DRItemType = ""
                        Else
                            _DRItemType = dr("DRItemType").ToString
                        End If
                        If IsDBNull(dr("OwnerVoyageNumber")) = True Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = dr("OwnerVoyageNumber").ToString
                        End If
                        If IsDBNull(dr("ChartererVoyageNumber")) = True Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = dr("ChartererVoyageNumber").ToString
                        End If
                        If IsDBNull(dr("OperationDate")) = True Then
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            _OperationDate = dr("OperationDate")
                        End If
                        If IsDBNull(dr("OperationKind")) = True Then
                            _OperationKind = "S"
                        Else
                            _OperationKind = dr("OperationKind").ToString
                        End If
                        If IsDBNull(dr("UserSignature")) = True Then
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = dr("UserSignature").ToString
                        End If
                        If IsDBNull(dr("FuelName")) = True Then
                            _FuelName = ""
                        Else
                            _FuelName = dr("FuelName").ToString
                        End If
                        If IsDBNull(dr("DeviceName")) = True Then
                            _DeviceName = ""
                        Else
                            _DeviceName = dr("DeviceName").ToString
                        End If
                        If IsDBNull(dr("Quantity")) = True Then
                            _Quantity = 0
                        Else
                            _Quantity = dr("Quantity")
                        End If
                        If IsDBNull(dr("RunHours")) = True Then
                            _RunHours = 0
                        Else
                            _RunHours = dr("RunHours")
                        End If
                        If IsDBNull(dr("FuelIndex")) = True Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = dr("FuelIndex")
                        End If
                        If IsDBNull(dr("Revolutions")) = True Then
                            _Revolutions = 0
                        Else
                            _Revolutions = dr("Revolutions")
                        End If
                        If IsDBNull(dr("Slip")) = True Then
                            _Slip = 0
                        Else
                            _Slip = dr("Slip")
                        End If
                        If IsDBNull(dr("PowerConsumption")) = True Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = dr("PowerConsumption")
                        End If
                        If IsDBNull(dr("DeliveryNote")) = True Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = dr("DeliveryNote").ToString
                        End If
                        If IsDBNull(dr("DeliveryPlace")) = True Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = dr("DeliveryPlace").ToString
                        End If
                        If IsDBNull(dr("DelivererName")) = True Then
                            _DelivererName = ""
                        Else
                            _DelivererName = dr("DelivererName").ToString
                        End If
                        If IsDBNull(dr("Comments")) = True Then
                            _Comments = ""
                        Else
                            _Comments = dr("Comments").ToString
                        End If
                        If IsDBNull(dr("IsDeleted")) = True Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dr("IsDeleted")
                        End If
                        _IsNew = False
                    Else
                        ' When no row matches, the instance becomes a new entry under the
                        ' requested stamp.
                        ResetToNewEntry()
                        _ConnectionString = VesselConnectionString
                    End If
                    dr.Close()
                    conn.Close()

                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    conn.Close()
                    ' A failed load leaves the instance as a new entry, with IsNew True, under the
                    ' requested stamp.
                    ResetToNewEntry()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            ResetToNewEntry()
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current fields as a new row. Returns -4 for an empty connection string, -1 when
    ''' a row with this stamp already exists, and otherwise the number of rows the INSERT affected.
    ''' With an empty OperationKind or a caught exception, no Return is reached and the function
    ''' returns the Integer default of 0.
    ''' </summary>
    Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    ' The existence check and the INSERT share one open connection. The reader is
                    ' closed first because a connection without multiple active result sets cannot
                    ' run a second command while a reader is open.
                    If dr.Read = False Then
                        dr.Close()
                        ' The VALUES list is positional, so it has to follow the table's column
                        ' order, which here puts DeliveryPlace before DelivererName and
                        ' DeliveryNote last. The parameters are bound by name, so the order of the
                        ' AddWithValue calls below does not matter.
                        sql = "INSERT INTO DRFuelOperation VALUES " &
                              "(@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, " &
                              "@OperationDate, @OperationKind, @UserSignature, @FuelName, @DeviceName, " &
                              "@Quantity, @RunHours, @FuelIndex, @Revolutions, @Slip, @PowerConsumption, @DeliveryPlace, " &
                              "@DelivererName, @Comments, @IsDeleted, @DeliveryNote)"
                        Dim cmdI As New SqlCommand(sql, conn)
                        cmdI.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdI.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmdI.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmdI.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmdI.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmdI.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmdI.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmdI.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmdI.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        cmdI.Parameters.AddWithValue("@FuelName", _FuelName)
                        cmdI.Parameters.AddWithValue("@DeviceName", _DeviceName)
                        ' AddWithValue infers the SQL type from the .NET value, so the Single
                        ' fields go out as real and the strings as nvarchar.
                        cmdI.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmdI.Parameters.AddWithValue("@RunHours", _RunHours)
                        cmdI.Parameters.AddWithValue("@FuelIndex", _FuelIndex)
                        cmdI.Parameters.AddWithValue("@Revolutions", _Revolutions)
                        cmdI.Parameters.AddWithValue("@Slip", _Slip)
                        cmdI.Parameters.AddWithValue("@PowerConsumption", _PowerConsumption)
                        cmdI.Parameters.AddWithValue("@DeliveryNote", _DeliveryNote)
                        cmdI.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        cmdI.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        cmdI.Parameters.AddWithValue("@Comments", _Comments)
                        cmdI.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        ' The connection is closed right after the insert; the logger gets the
                        ' connection string and not this connection.
                        Dim RecordsAffected As Integer = cmdI.ExecuteNonQuery()
                        conn.Close()
                        ' The export log entry is written only when exactly one row was inserted.
                        ' It gets action code "N", tag "FS" and the caller's SyncFileName, and
                        ' IsFromExport is passed on to UpdateNewEntry.
                        If RecordsAffected = 1 Then
                            Dim ExportL As New clsExportLogger("_clsExFuelSurvey", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem,
                                                               ConnectionString, "FS", SyncFileName, "")
                            ExportL.UpdateNewEntry(IsFromExport)
                        End If
                        Return (RecordsAffected)
                    Else
                        dr.Close()
                        conn.Close()
                        Return (-1) 'Record with code already exists
                    End If
                Catch ex As Exception
                    ' The error is shown in a message box and not rethrown, and the function then
                    ' returns 0.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Finally also runs after either Return above, disposing the SELECT command
                    ' and the connection; disposing a connection that is already closed is
                    ' allowed.
                    cmd.Dispose()
                    conn.Dispose()
                End Try
            End If
        Else
            Return (-4)
        End If
    End Function
    ''' <summary>
    ''' Rewrites every data column except IsDeleted from the current fields. Returns -4 for an empty
    ''' connection string, -2 when no row has this stamp, and otherwise the number of rows affected;
    ''' with an empty OperationKind or a caught exception it returns 0, as UpdateNew does.
    ''' </summary>
    Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    ' The reader must be closed before cmdU runs on the same connection.
                    If dr.Read = True Then
                        dr.Close()
                        ' ItemStamp is set to its own value because the same parameter also drives
                        ' the WHERE clause, so the key never changes through this statement.
                        sql = "UPDATE DRFuelOperation SET " &
                              "ItemStamp=@ItemStamp, " &
                              "DRItemItemStamp=@DRItemItemStamp, " &
                              "DRNumber=@DRNumber, " &
                              "DRItemType=@DRItemType, " &
                              "OwnerVoyageNumber=@OwnerVoyageNumber, " &
                              "ChartererVoyageNumber=@ChartererVoyageNumber, " &
                              "OperationDate=@OperationDate, " &
                              "OperationKind=@OperationKind, " &
                              "UserSignature=@UserSignature, " &
                              "FuelName=@FuelName, " &
                              "DeviceName=@DeviceName, " &
                              "Quantity=@Quantity, " &
                              "RunHours=@RunHours, " &
                              "FuelIndex=@FuelIndex, " &
                              "Revolutions=@Revolutions, " &
                              "Slip=@Slip, " &
                              "PowerConsumption=@PowerConsumption, " &
                              "DeliveryPlace=@DeliveryPlace, " &
                              "DelivererName=@DelivererName, " &
                              "Comments=@Comments, " &
                              "DeliveryNote=@DeliveryNote " &
                              "WHERE ItemStamp=@ItemStamp"
                        Dim cmdU As New SqlCommand(sql, conn)
                        cmdU.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdU.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmdU.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmdU.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmdU.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmdU.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmdU.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmdU.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmdU.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        cmdU.Parameters.AddWithValue("@FuelName", _FuelName)
                        cmdU.Parameters.AddWithValue("@DeviceName", _DeviceName)
                        cmdU.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmdU.Parameters.AddWithValue("@RunHours", _RunHours)
                        cmdU.Parameters.AddWithValue("@FuelIndex", _FuelIndex)
                        cmdU.Parameters.AddWithValue("@Revolutions", _Revolutions)
                        cmdU.Parameters.AddWithValue("@Slip", _Slip)
                        cmdU.Parameters.AddWithValue("@PowerConsumption", _PowerConsumption)
                        cmdU.Parameters.AddWithValue("@DeliveryNote", _DeliveryNote)
                        cmdU.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        cmdU.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        cmdU.Parameters.AddWithValue("@Comments", _Comments)
                        ' A successful update of one matching row returns 1; if the row vanished
                        ' after the existence check, this returns 0 and no log entry is made.
                        Dim RecordsAffected As Integer = cmdU.ExecuteNonQuery()
                        conn.Close()
                        ' Logs with action code "E", the same code UpdateEditMaster uses.
                        If RecordsAffected = 1 Then
                            Dim ExportL As New clsExportLogger("_clsExFuelSurvey", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                                                       ConnectionString, "FS", SyncFileName, "")
                            ExportL.UpdateNewEntry(IsFromExport)
                        End If
                        Return (RecordsAffected)
                    Else
                        dr.Close()
                        conn.Close()
                        Return (-2) 'Record does not exist
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    conn.Close()
                End Try
            End If
        Else
            Return (-4)
        End If
    End Function
    ''' <summary>
    ''' Rewrites only the parent link, the two voyage numbers and OperationDate, leaving the fuel,
    ''' device, figures, delivery and comment columns as stored. It uses the same return codes as
    ''' UpdateEdit.
    ''' </summary>
    Function UpdateEditMaster(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            ' OperationKind is checked here too, although this statement does not write it.
            If _OperationKind <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.Read = True Then
                        dr.Close()
                        ' Only the seven columns bound below are changed, and the stamp is
                        ' rewritten with its own value.
                        sql = "UPDATE DRFuelOperation SET " &
                              "ItemStamp=@ItemStamp, " &
                              "DRItemItemStamp=@DRItemItemStamp, " &
                              "DRNumber=@DRNumber, " &
                              "DRItemType=@DRItemType, " &
                              "OwnerVoyageNumber=@OwnerVoyageNumber, " &
                              "ChartererVoyageNumber=@ChartererVoyageNumber, " &
                              "OperationDate=@OperationDate " &
                              "WHERE ItemStamp=@ItemStamp"
                        Dim cmdU As New SqlCommand(sql, conn)
                        cmdU.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmdU.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmdU.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmdU.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmdU.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmdU.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmdU.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        Dim RecordsAffected As Integer = cmdU.ExecuteNonQuery()
                        conn.Close()
                        ' Logs with action code "E", so the log entry looks the same as one from a
                        ' full UpdateEdit.
                        If RecordsAffected = 1 Then
                            Dim ExportL As New clsExportLogger("_clsExFuelSurvey", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem,
                                                               ConnectionString, "FS", SyncFileName, "")
                            ExportL.UpdateNewEntry(IsFromExport)
                        End If
                        Return (RecordsAffected)
                    Else
                        dr.Close()
                        conn.Close()
                        Return (-2) 'Record does not exist
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    conn.Close()
                End Try
            End If
        Else
            Return (-4)
        End If
    End Function
    ''' <summary>
    ''' Marks the row as deleted without removing it. Returns -4 for an empty connection string, -3
    ''' when no row has this stamp, and otherwise the number of rows affected; with an empty
    ''' OperationKind or a caught exception it returns 0.
    ''' </summary>
    Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.Read = True Then
                        dr.Close()
                        sql = "UPDATE DRFuelOperation SET " &
                              "IsDeleted=@IsDeleted " &
                              "WHERE ItemStamp=@ItemStamp"
                        Dim cmdU As New SqlCommand(sql, conn)
                        ' The in-memory flag is set only after the update has run, so the instance
                        ' and the row agree once the update succeeds.
                        cmdU.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        ' The literal True is bound here, not the current _IsDeleted, so the
                        ' result does not depend on the in-memory flag.
                        cmdU.Parameters.AddWithValue("@IsDeleted", True)
                        Dim RecordsAffected As Integer = cmdU.ExecuteNonQuery()
                        _IsDeleted = True
                        conn.Close()
                        If RecordsAffected = 1 Then
                            ' Logs with action code "D" only when exactly one row was marked.
                            Dim ExportL As New clsExportLogger("_clsExFuelSurvey", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem,
                                                       ConnectionString, "FS", SyncFileName, "")
                            ExportL.UpdateNewEntry(IsFromExport)
                        End If
                        Return (RecordsAffected)
                    Else
                        dr.Close()
                        conn.Close()
                        Return (-3) 'Record does not exist
                    End If
                Catch ex As Exception
                    ' A failure shows a message box; the in-memory flag is unchanged if the
                    ' exception came before the update.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    conn.Close()
                End Try
            End If
        Else
            Return (-4)
        End If
    End Function
    ''' <summary>
    ''' Clears the deleted mark set by UpdateDelete and uses the same return codes: -4, -3, the
    ''' number of rows affected, or 0.
    ''' </summary>
    Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim ConnectionString As String
                ConnectionString = _ConnectionString
                Dim conn As New SqlConnection(ConnectionString)
                Dim sql As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim cmd As New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.Read = True Then
                        dr.Close()
                        sql = "UPDATE DRFuelOperation SET " &
                              "IsDeleted=@IsDeleted " &
                              "WHERE ItemStamp=@ItemStamp"
                        Dim cmdU As New SqlCommand(sql, conn)
                        ' The in-memory flag is cleared only after the update has run, so the
                        ' instance and the row agree once the update succeeds.
                        cmdU.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        ' The literal False is bound here, not the current _IsDeleted.
                        cmdU.Parameters.AddWithValue("@IsDeleted", False)
                        Dim RecordsAffected As Integer = cmdU.ExecuteNonQuery()
                        _IsDeleted = False
                        conn.Close()
                        If RecordsAffected = 1 Then
                            ' Logs with action code "U" only when exactly one row was changed.
                            Dim ExportL As New clsExportLogger("_clsExFuelSurvey", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem,
                                                       ConnectionString, "FS", SyncFileName, "")
                            ExportL.UpdateNewEntry(IsFromExport)
                        End If
                        Return (RecordsAffected)
                    Else
                        dr.Close()
                        conn.Close()
                        Return (-3) 'Record does not exist
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    conn.Close()
                End Try
            End If
        Else
            Return (-4)
        End If
    End Function

    ''' <summary>
    ''' Writes an export log entry with action "N" for the current stamp without reading or writing
    ''' DRFuelOperation. The sync file name is empty and IsFromExport is False, and the log entry is
    ''' made whether or not the row exists.
    ''' </summary>
    Sub ExportAsNew()
        Dim ExportL As New clsExportLogger("_clsExFuelSurvey", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem,
                                           ConnectionString, "FS", "", "")
        ExportL.UpdateNewEntry(False)
    End Sub

    ''' <summary>
    ''' The fields of a new, unsaved entry. The stamp and the connection string are left as they are.
    ''' </summary>
    Private Sub ResetToNewEntry()
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting the time of day from Date.Now gives midnight, and adding 12 hours gives
        ' noon; at 15:40, for example, the result is 12:00 of the same day.
        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        ' A non-empty OperationKind is needed for any Update method to run, so a freshly reset
        ' entry can be saved without setting it.
        _OperationKind = "S"
        ' The signature comes from the user logged in when the entry is reset.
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
        ' Marks the entry as not yet read from the database.
        _IsNew = True
    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Records that Dispose has run; there are no resources for it to guard.
    ''' </summary>
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Follows the usual dispose pattern, but the disposing branch is empty, so calling it only
    ''' sets the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the If, so later calls only set it again.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the garbage collector not to call a finalizer for this instance; none is declared
        ' in this class.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
