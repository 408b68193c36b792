''' <summary>
''' Holds one DRFuelOperation row in memory, keyed by the ItemStamp string, and writes it back to
''' the vessel database named by the connection string. A caller builds it blank with a fresh GUID
''' key, or from an existing key, which loads the matching row or falls back to defaults. The caller
''' then edits the properties and calls one of the four Update methods. Each Update method first
''' re-reads the row by ItemStamp to choose between its write and an error code, and records the
''' outcome on ExportLogger with the SyncFileName passed in. Success returns the affected row count;
''' -1 to -4 mark the failure cases.
''' </summary>
Public Class _clsExFuelSurvey
    Implements IDisposable

    ''' <summary>
    ''' Built by both constructors from the ExportLoggerItemStamp and connection string they
    ''' receive. Every Update outcome except an empty OperationKind or a caught exception sets
    ''' Synchronized, SyncFileName and sometimes SyncError on it, then calls UpdateEditEntry(False),
    ''' so it must exist before any Update call.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Kept only as a copy of the constructor argument; the logger is built from that argument, so
    ''' assigning this property later does not rebuild or retarget ExportLogger.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    Public Property ExportLoggerItemStamp() As String
        Get
            Return Me._ExportLoggerItemStamp
        End Get
        Set(ByVal Value As String)
            Me._ExportLoggerItemStamp = Value
        End Set
    End Property

    ''' <summary>
    ''' The sole key of the record: the load, the existence checks, the UPDATE statements and the
    ''' soft delete all filter DRFuelOperation on ItemStamp. New records get Guid.NewGuid.ToString,
    ''' a 36-character hyphenated string.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return Me._ItemStamp
        End Get
        Set(ByVal Value As String)
            Me._ItemStamp = Value
        End Set
    End Property

    ''' <summary>
    ''' Loaded from and written to the column of the same name; a NULL cell becomes "".
    ''' </summary>
    Private _DRItemItemStamp As String
    Public Property DRItemItemStamp() As String
        Get
            Return Me._DRItemItemStamp
        End Get
        Set(ByVal Value As String)
            Me._DRItemItemStamp = Value
        End Set
    End Property

    Private _DRNumber As String
    Public Property DRNumber() As String
        Get
            Return Me._DRNumber
        End Get
        Set(ByVal Value As String)
            Me._DRNumber = Value
        End Set
    End Property

    Private _DRItemType As String
    Public Property DRItemType() As String
        Get
            Return Me._DRItemType
        End Get
        Set(ByVal Value As String)
            Me._DRItemType = Value
        End Set
    End Property

    Private _OwnerVoyageNumber As String
    Public Property OwnerVoyageNumber() As String
        Get
            Return Me._OwnerVoyageNumber
        End Get
        Set(ByVal Value As String)
            Me._OwnerVoyageNumber = Value
        End Set
    End Property

    Private _ChartererVoyageNumber As String
    Public Property ChartererVoyageNumber() As String
        Get
            Return Me._ChartererVoyageNumber
        End Get
        Set(ByVal Value As String)
            Me._ChartererVoyageNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to noon of the current day whenever there is no stored value; see the worked
    ''' example in the first constructor.
    ''' </summary>
    Private _OperationDate As Date
    Public Property OperationDate() As Date
        Get
            Return Me._OperationDate
        End Get
        Set(ByVal Value As Date)
            Me._OperationDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "S". All four Update methods act only when this is non-empty; an empty value
    ''' makes them skip the database and the logger and return 0.
    ''' </summary>
    Private _OperationKind As String
    Public Property OperationKind() As String
        Get
            Return Me._OperationKind
        End Get
        Set(ByVal Value As String)
            Me._OperationKind = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the stored row, or from frmZALVINIA.ZALVINIA.User.UserSignature when the second
    ''' constructor finds a NULL cell, finds no row, or creates a new key. The first constructor
    ''' leaves it empty.
    ''' </summary>
    Private _UserSignature As String
    Public Property UserSignature() As String
        Get
            Return Me._UserSignature
        End Get
        Set(ByVal Value As String)
            Me._UserSignature = Value
        End Set
    End Property

    Private _FuelName As String
    Public Property FuelName() As String
        Get
            Return Me._FuelName
        End Get
        Set(ByVal Value As String)
            Me._FuelName = Value
        End Set
    End Property

    Private _DeviceName As String
    Public Property DeviceName() As String
        Get
            Return Me._DeviceName
        End Get
        Set(ByVal Value As String)
            Me._DeviceName = Value
        End Set
    End Property

    ''' <summary>
    ''' This and the other Single fields below default to 0, and a NULL cell in the loaded row also
    ''' becomes 0, so a stored NULL reads back the same as a stored zero.
    ''' </summary>
    Private _Quantity As Single
    Public Property Quantity() As Single
        Get
            Return Me._Quantity
        End Get
        Set(ByVal Value As Single)
            Me._Quantity = Value
        End Set
    End Property

    Private _RunHours As Single
    Public Property RunHours() As Single
        Get
            Return Me._RunHours
        End Get
        Set(ByVal Value As Single)
            Me._RunHours = Value
        End Set
    End Property

    Private _FuelIndex As Single
    Public Property FuelIndex() As Single
        Get
            Return Me._FuelIndex
        End Get
        Set(ByVal Value As Single)
            Me._FuelIndex = Value
        End Set
    End Property

    Private _Revolutions As Single
    Public Property Revolutions() As Single
        Get
            Return Me._Revolutions
        End Get
        Set(ByVal Value As Single)
            Me._Revolutions = Value
        End Set
    End Property

    Private _Slip As Single
    Public Property Slip() As Single
        Get
            Return Me._Slip
        End Get
        Set(ByVal Value As Single)
            Me._Slip = Value
        End Set
    End Property

    Private _PowerConsumption As Single
    Public Property PowerConsumption() As Single
        Get
            Return Me._PowerConsumption
        End Get
        Set(ByVal Value As Single)
            Me._PowerConsumption = Value
        End Set
    End Property

    Private _DeliveryNote As String
    Public Property DeliveryNote() As String
        Get
            Return Me._DeliveryNote
        End Get
        Set(ByVal Value As String)
            Me._DeliveryNote = Value
        End Set
    End Property

    Private _DeliveryPlace As String
    Public Property DeliveryPlace() As String
        Get
            Return Me._DeliveryPlace
        End Get
        Set(ByVal Value As String)
            Me._DeliveryPlace = Value
        End Set
    End Property

    Private _DelivererName As String
    Public Property DelivererName() As String
        Get
            Return Me._DelivererName
        End Get
        Set(ByVal Value As String)
            Me._DelivererName = Value
        End Set
    End Property

    Private _Comments As String
    Public Property Comments() As String
        Get
            Return Me._Comments
        End Get
        Set(ByVal Value As String)
            Me._Comments = Value
        End Set
    End Property

    ''' <summary>
    ''' Written by UpdateNew, UpdateDelete and UpdateUnDelete only. UpdateEdit's SET list leaves the
    ''' IsDeleted column as it is, whatever this field holds.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me._IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me._IsDeleted = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the constructors: True for a fresh key or a key with no stored row, False after
    ''' a successful load. No Update method changes it afterwards.
    ''' </summary>
    Private _IsNew As Boolean
    Public Property IsNew() As Boolean
        Get
            Return Me._IsNew
        End Get
        Set(ByVal Value As Boolean)
            Me._IsNew = Value
        End Set
    End Property

    ''' <summary>
    ''' Every Update method checks this first; an empty string logs SyncError -4 and returns -4
    ''' before any connection is made.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return Me._ConnectionString
        End Get
        Set(ByVal Value As String)
            Me._ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts a new, unsaved record with a fresh GUID as its key. UserSignature starts empty here,
    ''' while the other constructor fills it from frmZALVINIA.ZALVINIA.User.
    ''' </summary>
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        Me.ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me._ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A new key per instance, so two blank records never collide on ItemStamp when inserted.
        Me._ItemStamp = Guid.NewGuid.ToString
        Me._DRItemItemStamp = ""
        Me._DRNumber = ""
        Me._DRItemType = ""
        Me._OwnerVoyageNumber = ""
        Me._ChartererVoyageNumber = ""
        ' Subtracting today's time of day gives midnight, and 12 hours are then added. Example: at
        ' 08:30:00 on any day, Now minus 8:30:00 is 00:00, plus 12 hours is 12:00 of that same
        ' day.
        Me._OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        Me._OperationKind = "S"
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
        ' The vessel connection string is the same one handed to the logger, so record and log
        ' entry target the same database.
        Me._ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Three outcomes depend on the arguments. An empty ItemStamp builds a blank record like the
    ''' first constructor, but signed by the current user. A non-empty ItemStamp with a connection
    ''' string loads the row, or blank defaults under that key when none exists. A non-empty
    ''' ItemStamp without a connection string sets only three fields.
    ''' </summary>
    Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ' Created before the branch, so the logger exists on every path, including the load
        ' failing.
        Me.ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString
            ' When the connection string is empty, only ExportLoggerItemStamp, ItemStamp and
            ' ConnectionString are set. Other strings stay Nothing, numbers 0, OperationDate
            ' Date.MinValue and IsNew False.
            If Me._ConnectionString <> "" Then
                Dim vdmConnectionString As String = Me._ConnectionString
                Dim vdmConnection As New SqlClient.SqlConnection(vdmConnectionString)
                Dim vdmQuery As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim vdmCommand As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                ' The key is passed as a parameter, not concatenated into the SQL text, so any
                ' characters in ItemStamp are sent as data.
                vdmCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    vdmConnection.Open()
                    Dim vdmReader As SqlClient.SqlDataReader = vdmCommand.ExecuteReader
                    ' Only the first returned row is used; any further rows with the same
                    ' ItemStamp are ignored.
                    If vdmReader.Read() Then
                        ' Each column is tested for DBNull before conversion, because calling
                        ' ToString or converting a DBNull cell would give an empty or invalid
                        ' value. The fallbacks match the blank-record defaults.
                        If vdmReader("DRItemItemStamp") Is DBNull.Value Then Me._DRItemItemStamp = "" Else Me._DRItemItemStamp = vdmReader("DRItemItemStamp").ToString
                        If vdmReader("DRNumber") Is DBNull.Value Then Me._DRNumber = "" Else Me._DRNumber = vdmReader("DRNumber").ToString
                        If vdmReader("DRItemType") Is DBNull.Value Then Me._DRItemType = "" Else Me._DRItemType = vdmReader("DRItemType").ToString
                        If vdmReader("OwnerVoyageNumber") Is DBNull.Value Then Me._OwnerVoyageNumber = "" Else Me._OwnerVoyageNumber = vdmReader("OwnerVoyageNumber").ToString
                        If vdmReader("ChartererVoyageNumber") Is DBNull.Value Then Me._ChartererVoyageNumber = "" Else Me._ChartererVoyageNumber = vdmReader("ChartererVoyageNumber").ToString
                        ' A NULL date falls back to noon today, the same default a new record
                        ' gets.
                        If vdmReader("OperationDate") Is DBNull.Value Then Me._OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12) Else Me._OperationDate = vdmReader("OperationDate")
                        If vdmReader("OperationKind") Is DBNull.Value Then Me._OperationKind = "S" Else Me._OperationKind = vdmReader("OperationKind").ToString
                        ' A NULL signature is replaced by the current user's signature rather than
                        ' "", unlike the other text columns.
                        If vdmReader("UserSignature") Is DBNull.Value Then Me._UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature Else Me._UserSignature = vdmReader("UserSignature").ToString
                        If vdmReader("FuelName") Is DBNull.Value Then Me._FuelName = "" Else Me._FuelName = vdmReader("FuelName").ToString
                        If vdmReader("DeviceName") Is DBNull.Value Then Me._DeviceName = "" Else Me._DeviceName = vdmReader("DeviceName").ToString
                        ' The cell value is assigned to the Single field, so a stored number is
                        ' converted to Single precision on load.
                        If vdmReader("Quantity") Is DBNull.Value Then Me._Quantity = 0 Else Me._Quantity = vdmReader("Quantity")
                        If vdmReader("RunHours") Is DBNull.Value Then Me._RunHours = 0 Else Me._RunHours = vdmReader("RunHours")
                        If vdmReader("FuelIndex") Is DBNull.Value Then Me._FuelIndex = 0 Else Me._FuelIndex = vdmReader("FuelIndex")
                        If vdmReader("Revolutions") Is DBNull.Value Then Me._Revolutions = 0 Else Me._Revolutions = vdmReader("Revolutions")
                        If vdmReader("Slip") Is DBNull.Value Then Me._Slip = 0 Else Me._Slip = vdmReader("Slip")
                        If vdmReader("PowerConsumption") Is DBNull.Value Then Me._PowerConsumption = 0 Else Me._PowerConsumption = vdmReader("PowerConsumption")
                        If vdmReader("DeliveryNote") Is DBNull.Value Then Me._DeliveryNote = "" Else Me._DeliveryNote = vdmReader("DeliveryNote").ToString
                        If vdmReader("DeliveryPlace") Is DBNull.Value Then Me._DeliveryPlace = "" Else Me._DeliveryPlace = vdmReader("DeliveryPlace").ToString
                        If vdmReader("DelivererName") Is DBNull.Value Then Me._DelivererName = "" Else Me._DelivererName = vdmReader("DelivererName").ToString
                        If vdmReader("Comments") Is DBNull.Value Then Me._Comments = "" Else Me._Comments = vdmReader("Comments").ToString
                        If vdmReader("IsDeleted") Is DBNull.Value Then Me._IsDeleted = False Else Me._IsDeleted = vdmReader("IsDeleted")
                        ' Marks the record as already stored; only a successful read reaches this
                        ' line.
                        Me._IsNew = False
                    Else
                        ' No row has this key. The requested ItemStamp is kept, not replaced by a
                        ' GUID, so a later UpdateNew inserts under the key the caller asked for.
                        Me._DRItemItemStamp = ""
                        Me._DRNumber = ""
                        Me._DRItemType = ""
                        Me._OwnerVoyageNumber = ""
                        Me._ChartererVoyageNumber = ""
                        Me._OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Me._OperationKind = "S"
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
                    ' The reader is closed before the connection; the Finally block closes the
                    ' connection again, and a second Close on a closed SqlConnection has no
                    ' effect.
                    vdmReader.Close()
                    vdmConnection.Close()
                Catch vdmException As Exception
                    ' Errors are shown to the user, not rethrown. The instance is still returned,
                    ' with fields assigned before the failure kept and the rest at their type
                    ' defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(vdmException.Message.ToString, "_clsExFuelSurvey_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    ' Runs on both the success and the failure path, so the connection is released
                    ' even when the message box path is taken.
                    vdmConnection.Close()
                End Try
            End If
        Else
            ' Blank path for an empty ItemStamp: a fresh GUID key, defaults everywhere, and the
            ' current user's signature.
            Me._ExportLoggerItemStamp = ExportLoggerItemStamp
            Me._ItemStamp = Guid.NewGuid.ToString
            Me._DRItemItemStamp = ""
            Me._DRNumber = ""
            Me._DRItemType = ""
            Me._OwnerVoyageNumber = ""
            Me._ChartererVoyageNumber = ""
            Me._OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
            Me._OperationKind = "S"
            Me._UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature()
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

    ''' <summary>
    ''' Inserts the record only if no row with this ItemStamp exists yet. Returns the
    ''' ExecuteNonQuery count (1 for one inserted row), or -1 if the key is already stored, or -4
    ''' without a connection string. An empty OperationKind or a caught exception returns 0.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            ' With an empty OperationKind, control leaves the If without a Return, so the function
            ' returns Integer's default 0 and the logger is not touched.
            If Me._OperationKind <> "" Then
                Dim vdmConnectionString As String = Me._ConnectionString
                Dim vdmConnection As New SqlClient.SqlConnection(vdmConnectionString)
                Dim vdmQuery As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim vdmCommand As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                vdmCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    vdmConnection.Open()
                    ' This first query only tests existence; no column values are read from it.
                    Dim vdmReader As SqlClient.SqlDataReader = vdmCommand.ExecuteReader
                    If Not vdmReader.Read() Then
                        ' The reader must be closed before another command runs on the same
                        ' SqlConnection, because only one open reader per connection is allowed by
                        ' default.
                        vdmReader.Close()
                        ' VALUES is positional, so this list must follow the table's column order
                        ' exactly. DeliveryNote comes last here, after IsDeleted, which fixes
                        ' where that column must sit in DRFuelOperation.
                        vdmQuery = "INSERT INTO DRFuelOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @FuelName, @DeviceName, @Quantity, @RunHours, @FuelIndex, @Revolutions, @Slip, @PowerConsumption, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted, @DeliveryNote)"
                        Dim vdmCommand1 As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                        ' Parameters are matched by name, so the order of these AddWithValue calls
                        ' need not follow the VALUES list.
                        vdmCommand1.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        vdmCommand1.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
                        vdmCommand1.Parameters.AddWithValue("@DRNumber", Me._DRNumber)
                        vdmCommand1.Parameters.AddWithValue("@DRItemType", Me._DRItemType)
                        vdmCommand1.Parameters.AddWithValue("@OwnerVoyageNumber", Me._OwnerVoyageNumber)
                        vdmCommand1.Parameters.AddWithValue("@ChartererVoyageNumber", Me._ChartererVoyageNumber)
                        vdmCommand1.Parameters.AddWithValue("@OperationDate", Me._OperationDate)
                        vdmCommand1.Parameters.AddWithValue("@OperationKind", Me._OperationKind)
                        vdmCommand1.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                        vdmCommand1.Parameters.AddWithValue("@FuelName", Me._FuelName)
                        vdmCommand1.Parameters.AddWithValue("@DeviceName", Me._DeviceName)
                        vdmCommand1.Parameters.AddWithValue("@Quantity", Me._Quantity)
                        vdmCommand1.Parameters.AddWithValue("@RunHours", Me._RunHours)
                        vdmCommand1.Parameters.AddWithValue("@FuelIndex", Me._FuelIndex)
                        vdmCommand1.Parameters.AddWithValue("@Revolutions", Me._Revolutions)
                        vdmCommand1.Parameters.AddWithValue("@Slip", Me._Slip)
                        vdmCommand1.Parameters.AddWithValue("@PowerConsumption", Me._PowerConsumption)
                        vdmCommand1.Parameters.AddWithValue("@DeliveryNote", Me._DeliveryNote)
                        vdmCommand1.Parameters.AddWithValue("@DeliveryPlace", Me._DeliveryPlace)
                        vdmCommand1.Parameters.AddWithValue("@DelivererName", Me._DelivererName)
                        vdmCommand1.Parameters.AddWithValue("@Comments", Me._Comments)
                        vdmCommand1.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                        ' The number of rows inserted, normally 1, becomes the return value.
                        Dim vdmResult = vdmCommand1.ExecuteNonQuery
                        vdmConnection.Close()
                        ' A successful write is logged as Synchronized "Y" against the sync file
                        ' name, and the entry is saved through UpdateEditEntry(False).
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return vdmResult
                    Else
                        vdmReader.Close()
                        vdmConnection.Close()
                        ' The key already exists, so nothing is written. The failure is logged as
                        ' SyncError -1 and the same -1 is returned.
                        Me.ExportLogger.Synchronized = "Err"
                        Me.ExportLogger.SyncError = -1
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return -1
                    End If
                Catch vdmException As Exception
                    ' After the message box, the function ends without a Return and gives 0, and
                    ' the logger is not updated on this path.
                    DevExpress.XtraEditors.XtraMessageBox.Show(vdmException.Message.ToString, "_clsExFuelSurvey_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    vdmConnection.Close()
                End Try
            End If
        Else
            ' No connection string: logged and returned as -4 without opening anything.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row's fields when a row with this ItemStamp exists. Returns the row
    ''' count, -2 when no row exists, -4 without a connection string, and 0 for an empty
    ''' OperationKind or a caught exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            If Me._OperationKind <> "" Then
                Dim vdmConnectionString As String = Me._ConnectionString
                Dim vdmConnection As New SqlClient.SqlConnection(vdmConnectionString)
                Dim vdmQuery As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim vdmCommand As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                vdmCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    vdmConnection.Open()
                    Dim vdmReader As SqlClient.SqlDataReader = vdmCommand.ExecuteReader
                    If vdmReader.Read() Then
                        ' Closed before the UPDATE runs on the same connection, for the same
                        ' one-reader-per-connection reason as in UpdateNew.
                        vdmReader.Close()
                        ' ItemStamp is set to the value it is matched on, so the key never
                        ' changes. IsDeleted is absent from the SET list, so editing does not
                        ' delete or restore a record.
                        vdmQuery = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, FuelName=@FuelName, DeviceName=@DeviceName, Quantity=@Quantity, RunHours=@RunHours, FuelIndex=@FuelIndex, Revolutions=@Revolutions, Slip=@Slip, PowerConsumption=@PowerConsumption, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments, DeliveryNote=@DeliveryNote WHERE ItemStamp=@ItemStamp"
                        Dim vdmCommand1 As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                        vdmCommand1.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        vdmCommand1.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
                        vdmCommand1.Parameters.AddWithValue("@DRNumber", Me._DRNumber)
                        vdmCommand1.Parameters.AddWithValue("@DRItemType", Me._DRItemType)
                        vdmCommand1.Parameters.AddWithValue("@OwnerVoyageNumber", Me._OwnerVoyageNumber)
                        vdmCommand1.Parameters.AddWithValue("@ChartererVoyageNumber", Me._ChartererVoyageNumber)
                        vdmCommand1.Parameters.AddWithValue("@OperationDate", Me._OperationDate)
                        vdmCommand1.Parameters.AddWithValue("@OperationKind", Me._OperationKind)
                        vdmCommand1.Parameters.AddWithValue("@UserSignature", Me._UserSignature)
                        vdmCommand1.Parameters.AddWithValue("@FuelName", Me._FuelName)
                        vdmCommand1.Parameters.AddWithValue("@DeviceName", Me._DeviceName)
                        vdmCommand1.Parameters.AddWithValue("@Quantity", Me._Quantity)
                        vdmCommand1.Parameters.AddWithValue("@RunHours", Me._RunHours)
                        vdmCommand1.Parameters.AddWithValue("@FuelIndex", Me._FuelIndex)
                        vdmCommand1.Parameters.AddWithValue("@Revolutions", Me._Revolutions)
                        vdmCommand1.Parameters.AddWithValue("@Slip", Me._Slip)
                        vdmCommand1.Parameters.AddWithValue("@PowerConsumption", Me._PowerConsumption)
                        vdmCommand1.Parameters.AddWithValue("@DeliveryNote", Me._DeliveryNote)
                        vdmCommand1.Parameters.AddWithValue("@DeliveryPlace", Me._DeliveryPlace)
                        vdmCommand1.Parameters.AddWithValue("@DelivererName", Me._DelivererName)
                        vdmCommand1.Parameters.AddWithValue("@Comments", Me._Comments)
                        ' Rows matched by the WHERE clause; 1 for a unique key.
                        Dim vdmResult = vdmCommand1.ExecuteNonQuery
                        vdmConnection.Close()
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return vdmResult
                    Else
                        vdmReader.Close()
                        vdmConnection.Close()
                        ' Editing a record that was never inserted is logged as SyncError -2 and
                        ' returns -2.
                        Me.ExportLogger.Synchronized = "Err"
                        Me.ExportLogger.SyncError = -2
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return -2
                    End If
                Catch vdmException As Exception
                    ' Exceptions end in a message box and a return of 0, with no log entry.
                    DevExpress.XtraEditors.XtraMessageBox.Show(vdmException.Message.ToString, "_clsExFuelSurvey_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    vdmConnection.Close()
                End Try
            End If
        Else
            ' Same -4 handling as UpdateNew when the connection string is empty.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: sets IsDeleted to True on the stored row instead of removing it. Returns the
    ''' row count, -3 when the key is not stored, -4 without a connection string, and 0 for an empty
    ''' OperationKind or a caught exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            If Me._OperationKind <> "" Then
                Dim vdmConnectionString As String = Me._ConnectionString
                Dim vdmConnection As New SqlClient.SqlConnection(vdmConnectionString)
                Dim vdmQuery As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim vdmCommand As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                vdmCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    vdmConnection.Open()
                    Dim vdmReader As SqlClient.SqlDataReader = vdmCommand.ExecuteReader
                    If vdmReader.Read() Then
                        ' Closed before the second command can run on this connection.
                        vdmReader.Close()
                        vdmQuery = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim vdmCommand1 As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                        ' The in-memory flag is changed only after the row is found, so a missing
                        ' row leaves IsDeleted as it was.
                        Me._IsDeleted = True
                        vdmCommand1.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        vdmCommand1.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                        ' One affected row for a unique key; that count is returned.
                        Dim vdmResult = vdmCommand1.ExecuteNonQuery
                        vdmConnection.Close()
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return vdmResult
                    Else
                        vdmReader.Close()
                        vdmConnection.Close()
                        Me.ExportLogger.Synchronized = "Err"
                        ' Shares code -3 with UpdateUnDelete, so the log entry alone does not show
                        ' which of the two calls failed.
                        Me.ExportLogger.SyncError = -3
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch vdmException As Exception
                    ' Exceptions end in a message box and a return of 0, with no log entry.
                    DevExpress.XtraEditors.XtraMessageBox.Show(vdmException.Message.ToString, "_clsExFuelSurvey_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    vdmConnection.Close()
                End Try
            End If
        Else
            ' No connection string: logged and returned as -4.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Reverses UpdateDelete by setting IsDeleted back to False on the stored row. It has the same
    ''' existence check and the same return codes, including -3 for a missing key.
    ''' </summary>
    Public Function UpdateUnDelete(ByVal SyncFileName As String) As Integer
        If Me._ConnectionString <> "" Then
            If Me._OperationKind <> "" Then
                Dim vdmConnectionString As String = Me._ConnectionString
                Dim vdmConnection As New SqlClient.SqlConnection(vdmConnectionString)
                Dim vdmQuery As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim vdmCommand As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                vdmCommand.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                Try
                    vdmConnection.Open()
                    Dim vdmReader As SqlClient.SqlDataReader = vdmCommand.ExecuteReader
                    If vdmReader.Read() Then
                        ' Closed before the UPDATE reuses the open connection.
                        vdmReader.Close()
                        vdmQuery = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim vdmCommand1 As New SqlClient.SqlCommand(vdmQuery, vdmConnection)
                        ' Cleared only once the row is known to exist, mirroring UpdateDelete.
                        Me._IsDeleted = False
                        vdmCommand1.Parameters.AddWithValue("@ItemStamp", Me._ItemStamp)
                        vdmCommand1.Parameters.AddWithValue("@IsDeleted", Me._IsDeleted)
                        ' The row count returned on success, e.g. 1.
                        Dim vdmResult = vdmCommand1.ExecuteNonQuery
                        vdmConnection.Close()
                        Me.ExportLogger.Synchronized = "Y"
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return vdmResult
                    Else
                        vdmReader.Close()
                        vdmConnection.Close()
                        ' A missing row logs SyncError -3, the same code UpdateDelete uses.
                        Me.ExportLogger.Synchronized = "Err"
                        Me.ExportLogger.SyncError = -3
                        Me.ExportLogger.SyncFileName = SyncFileName
                        Me.ExportLogger.UpdateEditEntry(False)
                        Return -3
                    End If
                Catch vdmException As Exception
                    ' Exceptions end in a message box and a return of 0, with no log entry.
                    DevExpress.XtraEditors.XtraMessageBox.Show(vdmException.Message.ToString, "_clsExFuelSurvey_UpdateUndelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    vdmConnection.Close()
                End Try
            End If
        Else
            ' No connection string: logged and returned as -4.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call so repeated calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so disposal releases nothing; ExportLogger and the data
        ' stay as they are, and only the flag changes.
        If Not Me.disposedValue Then
            If disposing = True Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Public entry point for IDisposable; callers may use the record in a Using block.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this instance once Dispose has
        ' run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
