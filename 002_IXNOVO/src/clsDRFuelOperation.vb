' Holds one row of the DRFuelOperation SQL Server table in memory and moves it between that table
' and the object's fields. A row is identified by ItemStamp, a GUID string created when an object
' starts as a new record. The third constructor and Load read an existing row by that key, and
' fall back to new-record defaults when no row matches. Each write method opens its own
' connection, checks with a SELECT whether the row exists, then inserts, updates or flips
' IsDeleted. When exactly one row changed, it records the action through clsExportLogger. Errors
' raised inside these database steps are shown in a DevExpress message box instead of being passed
' on to the caller.
Imports System.Data.SqlClient

''' <summary>
''' Implements IDisposable, but every method that touches the database opens and closes its own
''' SqlConnection, so no connection stays open on the object between calls.
''' </summary>
Public Class clsDRFuelOperation
    Implements IDisposable
    'local variable(s) to hold property value(s)
    Private _ItemStamp As String                    '- Edit Stamp
    ''' <summary>
    ''' Together with DRNumber and DRItemType, this is written by UpdateNew, UpdateEdit and
    ''' UpdateEditMaster.
    ''' </summary>
    Private _DRItemItemStamp As String              '- Related Delivery Runs Item
    Private _DRNumber As String                     '- Delivery Run Number
    Private _DRItemType As String                   '- Delivery Run Item Type
    Private _OwnerVoyageNumber As String                 '- Informative only Voyage Number
    Private _ChartererVoyageNumber As String                 '- Informative only Voyage Number
    ''' <summary>
    ''' Defaults to noon of the current day on every new-record path and whenever the stored column
    ''' is null.
    ''' </summary>
    Private _OperationDate As Date                  '- Operation Date
    ''' <summary>
    ''' Defaults to "C" on every new-record path. Each write method does its work only when this is
    ''' non-empty, and Load clears it after a failed read.
    ''' </summary>
    Private _OperationKind As String                '- Operation Kind
    Private _UserSignature As String                '- User Signature (initials or nick name)
    Private _FuelName As String                     '- Fuel Name
    Private _DeviceName As String                   '- Device Name
    ''' <summary>
    ''' Single keeps about 7 significant digits. A stored value of 12345.678 therefore comes back
    ''' from CSng as 12345.677734375, and that rounded value is what a later UpdateEdit writes back.
    ''' </summary>
    Private _Quantity As Single                     '- Quantity in UoM
    Private _RunHours As Single                     '- Run Hours
    Private _FuelIndex As Single                    '- Fuel Index
    Private _Revolutions As Single                  '- Revolutions
    Private _Slip As Single                         '- Slip
    Private _PowerConsumption As Single             '- Power Consumption
    Private _DeliveryNote As String                 '- Delivery Note
    Private _DeliveryPlace As String                '- Delivery Place
    Private _DelivererName As String                '- Deliverer Name
    Private _Comments As String                     '- Comments
    ''' <summary>
    ''' Soft-delete flag. Rows are never removed by this class; UpdateDelete and UpdateUnDelete only
    ''' switch this column.
    ''' </summary>
    Private _IsDeleted As Boolean                   '- IsDeleted
    ''' <summary>
    ''' True whenever no stored row backs the object, and False only after a row was read. The write
    ''' methods do not look at it; they decide by querying the table.
    ''' </summary>
    Private _IsNew As Boolean                       '- IsNew
    ''' <summary>
    ''' An empty value makes every write method return -4, and makes the read paths skip the
    ''' database entirely.
    ''' </summary>
    Private _ConnectionString As String

#Region "  Properties  "
    Public Property ItemStamp() As String
        Get
            ItemStamp = _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property DRItemItemStamp() As String
        Get
            DRItemItemStamp = _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property DRNumber() As String
        Get
            DRNumber = _DRNumber
        End Get
        Set(value As String)
            _DRNumber = value
        End Set
    End Property
    Public Property DRItemType() As String
        Get
            DRItemType = _DRItemType
        End Get
        Set(value As String)
            _DRItemType = value
        End Set
    End Property
    Public Property OwnerVoyageNumber() As String
        Get
            OwnerVoyageNumber = _OwnerVoyageNumber
        End Get
        Set(value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property
    Public Property ChartererVoyageNumber() As String
        Get
            ChartererVoyageNumber = _ChartererVoyageNumber
        End Get
        Set(value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property
    Public Property OperationDate() As Date
        Get
            OperationDate = _OperationDate
        End Get
        Set(value As Date)
            _OperationDate = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to an empty string makes UpdateNew, UpdateEdit, UpdateEditMaster, UpdateDelete
    ''' and UpdateUnDelete skip all database work and return 0.
    ''' </summary>
    Public Property OperationKind() As String
        Get
            OperationKind = _OperationKind
        End Get
        Set(value As String)
            _OperationKind = value
        End Set
    End Property
    Public Property UserSignature() As String
        Get
            UserSignature = _UserSignature
        End Get
        Set(value As String)
            _UserSignature = value
        End Set
    End Property
    Public Property FuelName() As String
        Get
            FuelName = _FuelName
        End Get
        Set(value As String)
            _FuelName = value
        End Set
    End Property
    Public Property DeviceName() As String
        Get
            DeviceName = _DeviceName
        End Get
        Set(value As String)
            _DeviceName = value
        End Set
    End Property
    Public Property Quantity() As Single
        Get
            Quantity = _Quantity
        End Get
        Set(value As Single)
            _Quantity = value
        End Set
    End Property
    Public Property RunHours() As Single
        Get
            RunHours = _RunHours
        End Get
        Set(value As Single)
            _RunHours = value
        End Set
    End Property
    Public Property FuelIndex() As Single
        Get
            FuelIndex = _FuelIndex
        End Get
        Set(value As Single)
            _FuelIndex = value
        End Set
    End Property
    Public Property Revolutions() As Single
        Get
            Revolutions = _Revolutions
        End Get
        Set(value As Single)
            _Revolutions = value
        End Set
    End Property
    Public Property Slip() As Single
        Get
            Slip = _Slip
        End Get
        Set(value As Single)
            _Slip = value
        End Set
    End Property
    Public Property PowerConsumption() As Single
        Get
            PowerConsumption = _PowerConsumption
        End Get
        Set(value As Single)
            _PowerConsumption = value
        End Set
    End Property
    Public Property DeliveryNote() As String
        Get
            DeliveryNote = _DeliveryNote
        End Get
        Set(value As String)
            _DeliveryNote = value
        End Set
    End Property
    Public Property DeliveryPlace() As String
        Get
            DeliveryPlace = _DeliveryPlace
        End Get
        Set(value As String)
            _DeliveryPlace = value
        End Set
    End Property
    Public Property DelivererName() As String
        Get
            DelivererName = _DelivererName
        End Get
        Set(value As String)
            _DelivererName = value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Comments = _Comments
        End Get
        Set(value As String)
            _Comments = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this property alone changes nothing stored. UpdateNew writes it only when inserting,
    ''' UpdateEdit and UpdateEditMaster leave the column out, and UpdateDelete and UpdateUnDelete
    ''' assign it themselves before writing.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property IsNew() As Boolean
        Get
            IsNew = _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property
    ''' <summary>
    ''' Read again by each write method at call time, and passed to clsExportLogger through
    ''' Me.ConnectionString. Changing it between calls redirects both the table writes and the
    ''' logging.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            ConnectionString = _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Builds an unsaved record with a fresh GUID stamp and neutral defaults. Nothing reaches the
    ''' database until UpdateNew is called.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting the time of day gives midnight, and adding 12 hours gives noon. For example,
        ' at 15:40 the value becomes 15:40 − 15:40 = 00:00, then 12:00 on the same day.
        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        ' A non-empty kind is needed so that the write methods proceed; an empty one would make
        ' them return 0 without writing.
        _OperationKind = "C"
        _UserSignature = ""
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
    ''' Same defaults as the first constructor, but prefilled with the fuel name, the device and the
    ''' delivery run link. The nEngineDevice argument ends up in DeviceName.
    ''' </summary>
    Public Sub New(ByVal nFuelName As String, ByVal nEngineDevice As String, ByVal nDRItemItemStamp As String, ByVal nDRNumber As String, ByVal nDRItemType As String, ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = nDRItemItemStamp
        _DRNumber = nDRNumber
        _DRItemType = nDRItemType
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        _OperationKind = "C"
        _UserSignature = ""
        _FuelName = nFuelName
        _DeviceName = nEngineDevice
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
    ''' Reads the row stored under nItemStamp. An empty stamp instead produces a new record with a
    ''' fresh GUID, the same as the first constructor.
    ''' </summary>
    Public Sub New(ByVal nItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        ' Only a non-empty stamp triggers a database read.
        If nItemStamp <> "" Then
            Dim cmd As SqlCommand
            Dim rdr As SqlDataReader
            Dim strSQL As String
            _ConnectionString = VesselConnectionString
            _ItemStamp = nItemStamp
            ' With an empty connection string, only the stamp and the connection string get
            ' assigned here. Every other field keeps its type default, so the string fields stay
            ' Nothing rather than "".
            If _ConnectionString <> "" Then
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                ' The stamp is bound as a parameter, so its text is never spliced into the SQL.
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    rdr = cmd.ExecuteReader()
                    ' Only the first returned row is used. ItemStamp is treated as unique
                    ' throughout the class, and extra rows would be ignored.
                    If rdr.Read Then
                        ' Each column is checked for DBNull before conversion, because ToString,
                        ' CSng, CDate and CBool would not give the intended default for a null. A
                        ' null maps to the same value the new-record paths use.
                        If rdr.Item("DRItemItemStamp") Is System.DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = rdr.Item("DRItemItemStamp").ToString
                        End If
                        If rdr.Item("DRNumber") Is System.DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = rdr.Item("DRNumber").ToString
                        End If
                        If rdr.Item("DRItemType") Is System.DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = rdr.Item("DRItemType").ToString
                        End If
                        If rdr.Item("OwnerVoyageNumber") Is System.DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = rdr.Item("OwnerVoyageNumber").ToString
                        End If
                        If rdr.Item("ChartererVoyageNumber") Is System.DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = rdr.Item("ChartererVoyageNumber").ToString
                        End If
                        ' A missing date becomes noon today, matching the constructor default.
                        If rdr.Item("OperationDate") Is System.DBNull.Value Then
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            _OperationDate = CDate(rdr.Item("OperationDate"))
                        End If
                        If rdr.Item("OperationKind") Is System.DBNull.Value Then
                            _OperationKind = "C"
                        Else
                            _OperationKind = rdr.Item("OperationKind").ToString
                        End If
                        If rdr.Item("UserSignature") Is System.DBNull.Value Then
                            _UserSignature = ""
                        Else
                            _UserSignature = rdr.Item("UserSignature").ToString
                        End If
                        If rdr.Item("FuelName") Is System.DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = rdr.Item("FuelName").ToString
                        End If
                        If rdr.Item("DeviceName") Is System.DBNull.Value Then
                            _DeviceName = ""
                        Else
                            _DeviceName = rdr.Item("DeviceName").ToString
                        End If
                        If rdr.Item("Quantity") Is System.DBNull.Value Then
                            _Quantity = 0
                        Else
                            ' CSng narrows whatever numeric type the column holds to Single; see
                            ' the precision note on _Quantity.
                            _Quantity = CSng(rdr.Item("Quantity"))
                        End If
                        If rdr.Item("RunHours") Is System.DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = CSng(rdr.Item("RunHours"))
                        End If
                        If rdr.Item("FuelIndex") Is System.DBNull.Value Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = CSng(rdr.Item("FuelIndex"))
                        End If
                        If rdr.Item("Revolutions") Is System.DBNull.Value Then
                            _Revolutions = 0
                        Else
                            _Revolutions = CSng(rdr.Item("Revolutions"))
                        End If
                        If rdr.Item("Slip") Is System.DBNull.Value Then
                            _Slip = 0
                        Else
                            _Slip = CSng(rdr.Item("Slip"))
                        End If
                        If rdr.Item("PowerConsumption") Is System.DBNull.Value Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = CSng(rdr.Item("PowerConsumption"))
                        End If
                        If rdr.Item("DeliveryNote") Is System.DBNull.Value Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = rdr.Item("DeliveryNote").ToString
                        End If
                        If rdr.Item("DeliveryPlace") Is System.DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = rdr.Item("DeliveryPlace").ToString
                        End If
                        If rdr.Item("DelivererName") Is System.DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = rdr.Item("DelivererName").ToString
                        End If
                        If rdr.Item("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdr.Item("Comments").ToString
                        End If
                        If rdr.Item("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' CBool converts the bit column; a null counts as not deleted.
                            _IsDeleted = CBool(rdr.Item("IsDeleted"))
                        End If
                        ' Marks the object as backed by a stored row.
                        _IsNew = False
                    Else
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        _OperationKind = "C"
                        _UserSignature = ""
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
                    ' The reader is closed before the connection; the Finally block closes the
                    ' connection again in any case.
                    rdr.Close()
                    sqlConnection.Close()
                Catch ex As Exception
                    ' The error is shown rather than thrown, so construction still completes.
                    ' Fields assigned before the failure keep the values read so far, and the rest
                    ' keep their type defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both success and failure. Closing an already closed SqlConnection is
                    ' allowed, so the second Close after the one in the Try is harmless.
                    sqlConnection.Close()
                End Try
            End If
        Else
            ' An empty stamp means a new record, so a fresh GUID is created just as in the first
            ' constructor.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
            _OperationKind = "C"
            _UserSignature = ""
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
    ''' Does the same work as the third constructor, but on an existing object, so one instance can
    ''' be reloaded or pointed at another row. The stamp and connection string are stored before any
    ''' query runs.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        If ItemStamp <> "" Then
            Dim cmd As SqlCommand
            Dim rdr As SqlDataReader
            Dim strSQL As String
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string, only the stamp and connection string change. Every
            ' other field keeps the value it had before the call, so the object can mix the new
            ' stamp with old data.
            If _ConnectionString <> "" Then
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    rdr = cmd.ExecuteReader()
                    ' A match fills every field from the row, using the same null defaults as the
                    ' third constructor.
                    If rdr.Read Then
                        If rdr.Item("DRItemItemStamp") Is System.DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = rdr.Item("DRItemItemStamp").ToString
                        End If
                        If rdr.Item("DRNumber") Is System.DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = rdr.Item("DRNumber").ToString
                        End If
                        If rdr.Item("DRItemType") Is System.DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = rdr.Item("DRItemType").ToString
                        End If
                        If rdr.Item("OwnerVoyageNumber") Is System.DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = rdr.Item("OwnerVoyageNumber").ToString
                        End If
                        If rdr.Item("ChartererVoyageNumber") Is System.DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = rdr.Item("ChartererVoyageNumber").ToString
                        End If
                        If rdr.Item("OperationDate") Is System.DBNull.Value Then
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            _OperationDate = CDate(rdr.Item("OperationDate"))
                        End If
                        If rdr.Item("OperationKind") Is System.DBNull.Value Then
                            _OperationKind = "C"
                        Else
                            _OperationKind = rdr.Item("OperationKind").ToString
                        End If
                        If rdr.Item("UserSignature") Is System.DBNull.Value Then
                            _UserSignature = ""
                        Else
                            _UserSignature = rdr.Item("UserSignature").ToString
                        End If
                        If rdr.Item("FuelName") Is System.DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = rdr.Item("FuelName").ToString
                        End If
                        If rdr.Item("DeviceName") Is System.DBNull.Value Then
                            _DeviceName = ""
                        Else
                            _DeviceName = rdr.Item("DeviceName").ToString
                        End If
                        If rdr.Item("Quantity") Is System.DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = CSng(rdr.Item("Quantity"))
                        End If
                        If rdr.Item("RunHours") Is System.DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = CSng(rdr.Item("RunHours"))
                        End If
                        If rdr.Item("FuelIndex") Is System.DBNull.Value Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = CSng(rdr.Item("FuelIndex"))
                        End If
                        If rdr.Item("Revolutions") Is System.DBNull.Value Then
                            _Revolutions = 0
                        Else
                            _Revolutions = CSng(rdr.Item("Revolutions"))
                        End If
                        If rdr.Item("Slip") Is System.DBNull.Value Then
                            _Slip = 0
                        Else
                            _Slip = CSng(rdr.Item("Slip"))
                        End If
                        If rdr.Item("PowerConsumption") Is System.DBNull.Value Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = CSng(rdr.Item("PowerConsumption"))
                        End If
                        If rdr.Item("DeliveryNote") Is System.DBNull.Value Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = rdr.Item("DeliveryNote").ToString
                        End If
                        If rdr.Item("DeliveryPlace") Is System.DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = rdr.Item("DeliveryPlace").ToString
                        End If
                        If rdr.Item("DelivererName") Is System.DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = rdr.Item("DelivererName").ToString
                        End If
                        If rdr.Item("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdr.Item("Comments").ToString
                        End If
                        If rdr.Item("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(rdr.Item("IsDeleted"))
                        End If
                        ' Marks the object as backed by a stored row.
                        _IsNew = False
                    Else
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        _OperationKind = "C"
                        _UserSignature = ""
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
                    ' The reader is closed before the connection; the Finally block repeats the
                    ' connection close.
                    rdr.Close()
                    sqlConnection.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' OperationKind is cleared so no write method stores the mixed values.
                    _OperationKind = ""
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            ' An empty stamp discards the current data and starts a new record with a fresh GUID.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
            _OperationKind = "C"
            _UserSignature = ""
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
    ''' Inserts the current field values as a new row. It returns 1 when one row was inserted, -1
    ''' when the stamp already exists, and -4 without a connection string. When OperationKind is
    ''' empty or an exception is caught, execution reaches the end and returns 0, the Integer
    ''' default.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            'Creating New Record
            If _OperationKind <> "" Then
                ' The existence check and the insert run as two separate statements over the same
                ' connection.
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                Dim cmd As SqlCommand
                Dim reader As SqlDataReader
                Dim strSQL As String
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    ' The reader must be closed before the next command runs on this connection.
                    ' Without multiple active result sets, a SqlConnection allows only one open
                    ' reader at a time.
                    If Not reader.Read Then
                        reader.Close()
                        ' VALUES has no column list, so the values map to the table's columns by
                        ' position. DeliveryNote is deliberately last here, after IsDeleted,
                        ' unlike its place among the fields.
                        strSQL = "INSERT INTO DRFuelOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @FuelName, @DeviceName, @Quantity, @RunHours, @FuelIndex, @Revolutions, @Slip, @PowerConsumption, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted, @DeliveryNote)"
                        cmd = New SqlCommand(strSQL, sqlConnection)
                        ' Parameters bind by name, so adding them in a different order from the
                        ' VALUES list has no effect on which column gets which value.
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        ' AddWithValue infers the SQL type from the .NET value: Date becomes
                        ' DateTime, Single becomes Real and Boolean becomes Bit.
                        cmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmd.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmd.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        cmd.Parameters.AddWithValue("@FuelName", _FuelName)
                        cmd.Parameters.AddWithValue("@DeviceName", _DeviceName)
                        cmd.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmd.Parameters.AddWithValue("@RunHours", _RunHours)
                        cmd.Parameters.AddWithValue("@FuelIndex", _FuelIndex)
                        cmd.Parameters.AddWithValue("@Revolutions", _Revolutions)
                        cmd.Parameters.AddWithValue("@Slip", _Slip)
                        cmd.Parameters.AddWithValue("@PowerConsumption", _PowerConsumption)
                        cmd.Parameters.AddWithValue("@DeliveryNote", _DeliveryNote)
                        cmd.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        cmd.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        cmd.Parameters.AddWithValue("@Comments", _Comments)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim iReturnValue As Integer
                        ' ExecuteNonQuery returns the number of rows the statement changed, and
                        ' that count becomes the function's result.
                        iReturnValue = cmd.ExecuteNonQuery()
                        sqlConnection.Close()
                        ' Logging happens only when exactly one row changed, so a failed or empty
                        ' insert leaves no log entry.
                        If iReturnValue = 1 Then
                            ' The logger receives the "_clsExFuelOperation" tag, this stamp,
                            ' action code "N", the DBSystem value from frmZALVINIA.ZALVINIA, the
                            ' connection string, "FC", the caller's SyncFileName and an empty
                            ' string. It then records the entry, passing IsFromExport through.
                            Dim xLog As New clsExportLogger("_clsExFuelOperation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FC", SyncFileName, "")
                            xLog.UpdateNewEntry(IsFromExport)
                        End If
                        Return iReturnValue
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        ' The row already exists, so nothing is written and nothing is logged.
                        Return -1 'This record already exists
                    End If
                Catch ex As Exception
                    ' The message is shown and the exception is swallowed. Finally then closes the
                    ' connection, and the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            ' Reached only when the connection string is empty.
            Return -4 ' -4 means that there is no connection string
        End If
    End Function
    ''' <summary>
    ''' Overwrites every stored column except IsDeleted with the current field values. It returns
    ''' the changed row count, -2 when the stamp is not in the table, and -4 without a connection
    ''' string. When OperationKind is empty or an exception is caught, it returns 0.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            'Editing existing record
            If _OperationKind <> "" Then
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                Dim cmd As SqlCommand
                Dim reader As SqlDataReader
                Dim strSQL As String
                ' The update runs only if a row with this stamp is found, which lets the caller
                ' tell a missing row (-2) apart from a failed write.
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    If reader.Read Then
                        ' The reader is closed first because the UPDATE reuses the same
                        ' connection.
                        reader.Close()
                        ' ItemStamp is set to its own value, so the key never changes. IsDeleted
                        ' is left out, so an edit keeps the stored delete state whatever the
                        ' in-memory flag says.
                        strSQL = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, FuelName=@FuelName, DeviceName=@DeviceName, Quantity=@Quantity, RunHours=@RunHours, FuelIndex=@FuelIndex, Revolutions=@Revolutions, Slip=@Slip, PowerConsumption=@PowerConsumption, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments, DeliveryNote=@DeliveryNote WHERE ItemStamp=@ItemStamp"
                        cmd = New SqlCommand(strSQL, sqlConnection)
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        cmd.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        cmd.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        cmd.Parameters.AddWithValue("@FuelName", _FuelName)
                        cmd.Parameters.AddWithValue("@DeviceName", _DeviceName)
                        cmd.Parameters.AddWithValue("@Quantity", _Quantity)
                        cmd.Parameters.AddWithValue("@RunHours", _RunHours)
                        cmd.Parameters.AddWithValue("@FuelIndex", _FuelIndex)
                        cmd.Parameters.AddWithValue("@Revolutions", _Revolutions)
                        cmd.Parameters.AddWithValue("@Slip", _Slip)
                        cmd.Parameters.AddWithValue("@PowerConsumption", _PowerConsumption)
                        cmd.Parameters.AddWithValue("@DeliveryNote", _DeliveryNote)
                        cmd.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        cmd.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        cmd.Parameters.AddWithValue("@Comments", _Comments)
                        Dim iReturnValue As Integer
                        ' ExecuteNonQuery returns the number of rows the UPDATE matched. A value
                        ' other than 1 skips logging and is returned as is.
                        iReturnValue = cmd.ExecuteNonQuery()
                        sqlConnection.Close()
                        If iReturnValue = 1 Then
                            ' Same logger call as in UpdateNew, but with action code "E".
                            Dim xLog As New clsExportLogger("_clsExFuelOperation", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FC", SyncFileName, "")
                            xLog.UpdateNewEntry(IsFromExport)
                        End If
                        Return iReturnValue
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        ' No row under this stamp, so nothing is written and nothing is logged.
                        Return -2 'This record does not exist
                    End If
                Catch ex As Exception
                    ' The exception is shown and swallowed, and the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            Return -4 ' -4 means that there is no connection string
        End If
    End Function
    ''' <summary>
    ''' Updates only the header-level columns: the delivery run link, the voyage numbers and the
    ''' operation date. Quantities, device data, texts and the delete flag stay as stored. Its
    ''' return values follow UpdateEdit.
    ''' </summary>
    Public Function UpdateEditMaster(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            'Editing existing record
            If _OperationKind <> "" Then
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                Dim cmd As SqlCommand
                Dim reader As SqlDataReader
                Dim strSQL As String
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    If reader.Read Then
                        reader.Close()
                        ' Only seven columns appear in SET, and ItemStamp is set to itself. Every
                        ' other column keeps its stored value even if the matching field was
                        ' changed in memory.
                        strSQL = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate WHERE ItemStamp=@ItemStamp"
                        cmd = New SqlCommand(strSQL, sqlConnection)
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        cmd.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        cmd.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        cmd.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        cmd.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        cmd.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        Dim iReturnValue As Integer
                        iReturnValue = cmd.ExecuteNonQuery()
                        sqlConnection.Close()
                        If iReturnValue = 1 Then
                            ' Logs with action code "E", the same code UpdateEdit uses, so log
                            ' entries do not tell a full edit from a header-only edit.
                            Dim xLog As New clsExportLogger("_clsExFuelOperation", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FC", SyncFileName, "")
                            xLog.UpdateNewEntry(IsFromExport)
                        End If
                        Return iReturnValue
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        ' No row under this stamp, so nothing is written and nothing is logged.
                        Return -2 'This record does not exist
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            Return -4 ' -4 means that there is no connection string
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to True. It returns the changed row count, -3 when
    ''' the stamp is not in the table, and -4 without a connection string. When OperationKind is
    ''' empty or an exception is caught, it returns 0.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            'Editing existing record
            If _OperationKind <> "" Then
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                Dim cmd As SqlCommand
                Dim reader As SqlDataReader
                Dim strSQL As String
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    If reader.Read Then
                        reader.Close()
                        ' Only the flag column is written; every other stored value stays
                        ' untouched.
                        strSQL = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        cmd = New SqlCommand(strSQL, sqlConnection)
                        ' The in-memory flag changes before the statement runs, so it reads True
                        ' even if ExecuteNonQuery then throws.
                        _IsDeleted = True
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim iReturnValue As Integer
                        iReturnValue = cmd.ExecuteNonQuery()
                        sqlConnection.Close()
                        If iReturnValue = 1 Then
                            ' Logs with action code "D" once exactly one row was flagged.
                            Dim xLog As New clsExportLogger("_clsExFuelOperation", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FC", SyncFileName, "")
                            xLog.UpdateNewEntry(IsFromExport)
                        End If
                        Return iReturnValue
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        ' The row was never saved, so there is nothing to flag.
                        Return -3 'This record does not exist  - in case of deletion, tried to delete something that is not yet saved
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            Return -4 ' -4 means that there is no connection string
        End If
    End Function
    ''' <summary>
    ''' Mirror of UpdateDelete that sets IsDeleted back to False, with the same return codes.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            'Editing existing record
            If _OperationKind <> "" Then
                Dim connectionString = _ConnectionString
                Dim sqlConnection As New SqlConnection(connectionString)
                Dim cmd As SqlCommand
                Dim reader As SqlDataReader
                Dim strSQL As String
                strSQL = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                cmd = New SqlCommand(strSQL, sqlConnection)
                cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    sqlConnection.Open()
                    reader = cmd.ExecuteReader()
                    If reader.Read Then
                        reader.Close()
                        strSQL = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        cmd = New SqlCommand(strSQL, sqlConnection)
                        ' As in UpdateDelete, the in-memory flag changes before the statement
                        ' runs, so it reads False even if ExecuteNonQuery then throws.
                        _IsDeleted = False
                        cmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        cmd.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim iReturnValue As Integer
                        iReturnValue = cmd.ExecuteNonQuery()
                        sqlConnection.Close()
                        If iReturnValue = 1 Then
                            ' Logs with action code "U" once exactly one row was restored.
                            Dim xLog As New clsExportLogger("_clsExFuelOperation", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FC", SyncFileName, "")
                            xLog.UpdateNewEntry(IsFromExport)
                        End If
                        Return iReturnValue
                    Else
                        reader.Close()
                        sqlConnection.Close()
                        ' The row was never saved, so there is nothing to restore.
                        Return -3 'This record does not exist - in case of un deletion, tried to un-delete something that is not yet saved 
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    sqlConnection.Close()
                End Try
            End If
        Else
            Return -4 ' -4 means that there is no connection string
        End If
    End Function
    ''' <summary>
    ''' Creates a log entry with action code "N" for the current stamp without reading or writing
    ''' DRFuelOperation. It uses an empty sync file name and passes False for IsFromExport. This
    ''' lets an existing row be queued for logging as if it had just been inserted.
    ''' </summary>
    Public Sub ExportAsNew()
        Dim xLog As New clsExportLogger("_clsExFuelOperation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FC", "", "")
        xLog.UpdateNewEntry(False)
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Guards against running the disposal body twice.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, because the object keeps no connection, reader or other
        ' disposable member between calls.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set after both branches, so repeated Dispose calls do nothing more.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no Finalize, so this call only completes the standard dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
