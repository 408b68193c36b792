' Keeps one row of the DRFuelOperation table in memory, writes it back and reports its writes to
' clsExportLogger. An instance starts from defaults (a new GUID stamp, today at noon, kind "D",
' the signed-in user's signature) or, through the stamp-taking constructor or Load, from the row
' whose ItemStamp matches, with each NULL column replaced by that same default. The caller edits
' properties and then calls one Update method; each opens its own connection from
' ConnectionString, checks by ItemStamp whether the row exists, and only then inserts, updates or
' flips IsDeleted, returning a row count or a negative code. Database exceptions are shown in a
' DevExpress message box, not rethrown.
Imports System.Data.SqlClient

Public Class clsDRFuelDelivery
    Implements IDisposable

    '  ============================================================
    '   Class Variables 
    '  ============================================================

    Dim _ItemStamp As String
    ''' <summary>
    ''' Filled by the four-argument constructor or from the DRItemItemStamp column. Together with
    ''' _DRNumber and _DRItemType it is one of the three header values that UpdateEditMaster
    ''' rewrites without touching the fuel figures.
    ''' </summary>
    Dim _DRItemItemStamp As String
    Dim _DRNumber As String
    Dim _DRItemType As String
    ''' <summary>
    ''' The two voyage numbers default to empty strings and belong to the header group that both
    ''' UpdateEdit and UpdateEditMaster write.
    ''' </summary>
    Dim _OwnerVoyageNumber As String
    Dim _ChartererVoyageNumber As String
    ''' <summary>
    ''' Defaults to 12:00 of the current day, both here and whenever the OperationDate column is
    ''' NULL.
    ''' </summary>
    Dim _OperationDate As Date
    ''' <summary>
    ''' Defaults to "D". All five Update methods require this to be non-empty before they touch the
    ''' database, even UpdateEditMaster, which never writes it.
    ''' </summary>
    Dim _OperationKind As String
    ''' <summary>
    ''' Taken from the signed-in user on creation. A row loaded with a NULL UserSignature is also
    ''' given the current user's signature, which the next UpdateNew or UpdateEdit then stores.
    ''' </summary>
    Dim _UserSignature As String
    Dim _FuelName As String
    Dim _DeviceName As String
    ''' <summary>
    ''' The six measurement fields are Single. AddWithValue therefore sends them as real parameters,
    ''' and values read back are converted to Single whatever the column type.
    ''' </summary>
    Dim _Quantity As Single
    Dim _RunHours As Single
    Dim _FuelIndex As Single
    Dim _Revolutions As Single
    Dim _Slip As Single
    Dim _PowerConsumption As Single
    Dim _DeliveryNote As String
    Dim _DeliveryPlace As String
    Dim _DelivererName As String
    Dim _Comments As String
    ''' <summary>
    ''' Soft-delete flag. Only UpdateNew (as part of the full row), UpdateDelete and UpdateUnDelete
    ''' write it to the table; both edit methods leave the column untouched.
    ''' </summary>
    Dim _IsDeleted As Boolean
    ''' <summary>
    ''' True after a default construction or when no row matched the stamp, and False only after a
    ''' row was actually read. No method in this class reads it: the Update methods decide between
    ''' insert and update by querying the table, not by this flag.
    ''' </summary>
    Dim _IsNew As Boolean
    ''' <summary>
    ''' Each database method builds a fresh SqlConnection from this string and closes it before
    ''' returning. When it is empty, the Update methods return -4 and the loaders read nothing.
    ''' </summary>
    Dim _ConnectionString As String

    '  ============================================================
    '   Public Properties
    '  ============================================================

    ''' <summary>
    ''' Entry ItemStamp key value (Default = new Guid string)
    ''' </summary>
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property

    Public Property DRNumber As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal value As String)
            _DRNumber = value
        End Set
    End Property

    Public Property DRItemType As String
        Get
            Return _DRItemType
        End Get
        Set(ByVal value As String)
            _DRItemType = value
        End Set
    End Property

    Public Property OwnerVoyageNumber As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(ByVal value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property

    Public Property ChartererVoyageNumber As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(ByVal value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property

    Public Property OperationDate As Date
        Get
            Return _OperationDate
        End Get
        Set(ByVal value As Date)
            _OperationDate = value
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty value lets the Update methods proceed, and an empty one makes each of them end
    ''' without a write.
    ''' </summary>
    Public Property OperationKind As String
        Get
            Return _OperationKind
        End Get
        Set(ByVal value As String)
            _OperationKind = value
        End Set
    End Property

    Public Property UserSignature As String
        Get
            Return _UserSignature
        End Get
        Set(ByVal value As String)
            _UserSignature = value
        End Set
    End Property

    Public Property FuelName As String
        Get
            Return _FuelName
        End Get
        Set(ByVal value As String)
            _FuelName = value
        End Set
    End Property

    Public Property DeviceName As String
        Get
            Return _DeviceName
        End Get
        Set(ByVal value As String)
            _DeviceName = value
        End Set
    End Property

    Public Property Quantity As Single
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Single)
            _Quantity = value
        End Set
    End Property

    Public Property RunHours As Single
        Get
            Return _RunHours
        End Get
        Set(ByVal value As Single)
            _RunHours = value
        End Set
    End Property

    Public Property FuelIndex As Single
        Get
            Return _FuelIndex
        End Get
        Set(ByVal value As Single)
            _FuelIndex = value
        End Set
    End Property

    Public Property Revolutions As Single
        Get
            Return _Revolutions
        End Get
        Set(ByVal value As Single)
            _Revolutions = value
        End Set
    End Property

    Public Property Slip As Single
        Get
            Return _Slip
        End Get
        Set(ByVal value As Single)
            _Slip = value
        End Set
    End Property

    Public Property PowerConsumption As Single
        Get
            Return _PowerConsumption
        End Get
        Set(ByVal value As Single)
            _PowerConsumption = value
        End Set
    End Property

    Public Property DeliveryNote As String
        Get
            Return _DeliveryNote
        End Get
        Set(ByVal value As String)
            _DeliveryNote = value
        End Set
    End Property

    Public Property DeliveryPlace As String
        Get
            Return _DeliveryPlace
        End Get
        Set(ByVal value As String)
            _DeliveryPlace = value
        End Set
    End Property

    Public Property DelivererName As String
        Get
            Return _DelivererName
        End Get
        Set(ByVal value As String)
            _DelivererName = value
        End Set
    End Property

    Public Property Comments As String
        Get
            Return _Comments
        End Get
        Set(ByVal value As String)
            _Comments = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property alone changes nothing in the table. UpdateDelete and UpdateUnDelete
    ''' overwrite it themselves before writing.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            _IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; an empty string is the condition every database method tests first.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    '  ============================================================
    '   Class Constructor
    '  ============================================================  
    Public Sub New(ByVal VesselConnectionString As String)
        '  ============================================================
        '   No Existing Data -> Set To Default Values
        '  ============================================================
        ItemStamp = Guid.NewGuid.ToString
        DRItemItemStamp = ""
        DRNumber = ""
        DRItemType = ""
        OwnerVoyageNumber = ""
        ChartererVoyageNumber = ""
        ' Subtracting the current TimeOfDay from Now gives midnight of today, and AddHours(12)
        ' moves it to noon. If the clock reads 14:35:20, the steps give 00:00:00 and then 12:00:00
        ' of the same day.
        OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        ' A fresh entry already has a non-empty kind, so it can pass the OperationKind check in
        ' the Update methods without the caller setting it.
        OperationKind = "D"
        ' This reads the signed-in user through frmZALVINIA.ZALVINIA.User, so that object must already be
        ' set before any entry is created.
        UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        FuelName = ""
        DeviceName = ""
        Quantity = 0
        RunHours = 0
        FuelIndex = 0
        Revolutions = 0
        Slip = 0
        PowerConsumption = 0
        DeliveryNote = ""
        DeliveryPlace = ""
        DelivererName = ""
        Comments = ""
        IsDeleted = False
        ' Marks the object as not yet stored; UpdateNew still checks the table itself before
        ' inserting.
        IsNew = True
        ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Same defaults as the one-argument constructor, but the new entry is attached from the start
    ''' to the given DR item stamp, number and type. Those three values are later written by
    ''' UpdateNew and can be rewritten by UpdateEditMaster.
    ''' </summary>
    Public Sub New(ByVal nDRItemItemStamp As String, ByVal nDRNumber As String, ByVal nDRItemType As String, ByVal VesselConnectionString As String)
        '  ============================================================
        '   No Existing Data -> Set To Default Values
        '  ============================================================
        ItemStamp = Guid.NewGuid.ToString
        ' These three parameters are stored as given, including empty strings or Nothing; nothing
        ' here checks them.
        DRItemItemStamp = nDRItemItemStamp
        DRNumber = nDRNumber
        DRItemType = nDRItemType
        OwnerVoyageNumber = ""
        ChartererVoyageNumber = ""
        ' The same noon-of-today default as the other constructors.
        OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        OperationKind = "D"
        UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        FuelName = ""
        DeviceName = ""
        Quantity = 0
        RunHours = 0
        FuelIndex = 0
        Revolutions = 0
        Slip = 0
        PowerConsumption = 0
        DeliveryNote = ""
        DeliveryPlace = ""
        DelivererName = ""
        Comments = ""
        IsDeleted = False
        IsNew = True
        ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the row whose ItemStamp equals the argument. An empty stamp instead produces a
    ''' brand-new entry with a new GUID, and a stamp that matches no row keeps that stamp but fills
    ''' in defaults, so a later UpdateNew inserts it under the caller's chosen key.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        '  ============================================================
        '   If Existing Data Exists Then Load Values
        '  ============================================================
        If ItemStamp <> "" Then
            ' The parameter ItemStamp hides the property of the same name, so Me. is needed to
            ' reach the property; without it the assignment would only change the parameter.
            Me.ItemStamp = ItemStamp
            Me.ConnectionString = VesselConnectionString

            ' With a stamp but an empty connection string, only ItemStamp and ConnectionString are
            ' set. Every other field keeps its type's default: Nothing for strings, 0 for numbers,
            ' Date's default value and False for both flags, so IsNew is False here.
            If Me.ConnectionString <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                ' The connection is created outside the Try. A connection string that
                ' SqlConnection cannot parse therefore throws from this constructor instead of
                ' reaching the message box below.
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                ' Columns are read back by name, so for reading, the table's column order does not
                ' matter.
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                ' The stamp travels as a parameter rather than being pasted into the SQL text.
                ' AddWithValue infers an nvarchar parameter from the String.
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    ' Only the first matching row is read. The stamp is treated as a unique key,
                    ' and any further rows with the same stamp are ignored.
                    If sqlReader.Read = True Then
                        ' Each column is tested against DBNull first. Strings would survive
                        ' ToString, but converting DBNull to Single, Date or Boolean throws an
                        ' InvalidCastException, and the tests keep all fields on the same defaults
                        ' a new entry gets.
                        If sqlReader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = sqlReader("DRItemItemStamp").ToString
                        End If
                        If sqlReader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = sqlReader("DRNumber").ToString
                        End If
                        If sqlReader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = sqlReader("DRItemType").ToString
                        End If
                        If sqlReader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = sqlReader("OwnerVoyageNumber").ToString
                        End If
                        If sqlReader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = sqlReader("ChartererVoyageNumber").ToString
                        End If
                        If sqlReader("OperationDate") Is DBNull.Value Then
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            ' The Object from the reader is converted implicitly to Date; a
                            ' non-date column type would throw here and land in the Catch.
                            _OperationDate = sqlReader("OperationDate")
                        End If
                        If sqlReader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "D"
                        Else
                            _OperationKind = sqlReader("OperationKind").ToString
                        End If
                        If sqlReader("UserSignature") Is DBNull.Value Then
                            ' A NULL signature falls back to whoever is signed in now, not to
                            ' anything stored in the row.
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = sqlReader("UserSignature").ToString
                        End If
                        If sqlReader("FuelName") Is DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = sqlReader("FuelName").ToString
                        End If
                        If sqlReader("DeviceName") Is DBNull.Value Then
                            _DeviceName = ""
                        Else
                            _DeviceName = sqlReader("DeviceName").ToString
                        End If
                        If sqlReader("Quantity") Is DBNull.Value Then
                            _Quantity = 0
                        Else
                            ' Whatever numeric type the column holds is narrowed to Single. A
                            ' stored value wider than about seven significant digits, such as
                            ' 1234.5678, comes back as roughly 1234.568.
                            _Quantity = sqlReader("Quantity")
                        End If
                        If sqlReader("RunHours") Is DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = sqlReader("RunHours")
                        End If
                        If sqlReader("FuelIndex") Is DBNull.Value Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = sqlReader("FuelIndex")
                        End If
                        If sqlReader("Revolutions") Is DBNull.Value Then
                            _Revolutions = 0
                        Else
                            _Revolutions = sqlReader("Revolutions")
                        End If
                        If sqlReader("Slip") Is DBNull.Value Then
                            _Slip = 0
                        Else
                            _Slip = sqlReader("Slip")
                        End If
                        If sqlReader("PowerConsumption") Is DBNull.Value Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = sqlReader("PowerConsumption")
                        End If
                        If sqlReader("DeliveryNote") Is DBNull.Value Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = sqlReader("DeliveryNote").ToString
                        End If
                        If sqlReader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = sqlReader("DeliveryPlace").ToString
                        End If
                        If sqlReader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = sqlReader("DelivererName").ToString
                        End If
                        If sqlReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = sqlReader("Comments").ToString
                        End If
                        If sqlReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Converted implicitly from the column value to Boolean; a bit column
                            ' maps directly to True or False.
                            _IsDeleted = sqlReader("IsDeleted")
                        End If
                        ' Only this path marks the object as stored.
                        _IsNew = False
                    Else
                        '  ============================================================
                        '   No Data Exists?? -> Set To Defaults
                        '  ============================================================
                        _DRItemItemStamp = ""
                        ' No row matched. The caller's stamp is kept while everything else is
                        ' reset to the defaults of a new entry, with IsNew True.
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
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
                        ' Re-assigns the same connection string that was set before the query, so
                        ' ConnectionString is the same on every branch.
                        Me.ConnectionString = VesselConnectionString
                    End If

                    ' Reached only when no exception occurred; on failure the reader stays
                    ' unclosed, and only the connection is closed in the Catch.
                    sqlReader.Close()
                    sqlCon.Close()

                Catch ex As Exception
                    ' The error is shown to the user and swallowed. Fields read before the failing
                    ' column keep their loaded values, and the rest keep whatever they held
                    ' before, which for this constructor means their type defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            '  ============================================================
            '   No Existing Data -> Set To Default Values
            '  ============================================================
            _ItemStamp = Guid.NewGuid.ToString
            ' Fields are set directly here, and a new GUID replaces the empty stamp. The
            ' connection string is stored, but nothing is read.
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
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
            Me.ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Same branching as the stamp-taking constructor, applied to an existing instance. Because the
    ''' instance is reused, an empty connection string updates only ItemStamp and ConnectionString
    ''' and leaves every other field as it was. An empty stamp resets the object to a new entry with
    ''' a fresh GUID, discarding what it held.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        '  ============================================================
        '   Load Existing Data Values
        '  ============================================================
        If ItemStamp <> "" Then
            ' Me. selects the property, since the parameter ItemStamp shadows it.
            Me.ItemStamp = ItemStamp
            Me.ConnectionString = VesselConnectionString

            ' Skipping the query here leaves the previous row's values in place under the new
            ' stamp.
            If Me.ConnectionString <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    ' Same column-by-column DBNull handling as the constructor, so a loaded
                    ' instance and a freshly built one share the same defaults for missing values.
                    If sqlReader.Read = True Then
                        If sqlReader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = sqlReader("DRItemItemStamp").ToString
                        End If
                        If sqlReader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = sqlReader("DRNumber").ToString
                        End If
                        If sqlReader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = sqlReader("DRItemType").ToString
                        End If
                        If sqlReader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = sqlReader("OwnerVoyageNumber").ToString
                        End If
                        If sqlReader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = sqlReader("ChartererVoyageNumber").ToString
                        End If
                        ' A NULL date falls back to noon of today, computed at the moment of
                        ' loading.
                        If sqlReader("OperationDate") Is DBNull.Value Then
                            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
                        Else
                            _OperationDate = sqlReader("OperationDate")
                        End If
                        If sqlReader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "D"
                        Else
                            _OperationKind = sqlReader("OperationKind").ToString
                        End If
                        ' As in the constructor, a NULL signature becomes the current user's
                        ' signature.
                        If sqlReader("UserSignature") Is DBNull.Value Then
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = sqlReader("UserSignature").ToString
                        End If
                        If sqlReader("FuelName") Is DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = sqlReader("FuelName").ToString
                        End If
                        If sqlReader("DeviceName") Is DBNull.Value Then
                            _DeviceName = ""
                        Else
                            _DeviceName = sqlReader("DeviceName").ToString
                        End If
                        ' Numeric columns are narrowed to Single, as in the constructor.
                        If sqlReader("Quantity") Is DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = sqlReader("Quantity")
                        End If
                        If sqlReader("RunHours") Is DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = sqlReader("RunHours")
                        End If
                        If sqlReader("FuelIndex") Is DBNull.Value Then
                            _FuelIndex = 0
                        Else
                            _FuelIndex = sqlReader("FuelIndex")
                        End If
                        If sqlReader("Revolutions") Is DBNull.Value Then
                            _Revolutions = 0
                        Else
                            _Revolutions = sqlReader("Revolutions")
                        End If
                        If sqlReader("Slip") Is DBNull.Value Then
                            _Slip = 0
                        Else
                            _Slip = sqlReader("Slip")
                        End If
                        If sqlReader("PowerConsumption") Is DBNull.Value Then
                            _PowerConsumption = 0
                        Else
                            _PowerConsumption = sqlReader("PowerConsumption")
                        End If
                        If sqlReader("DeliveryNote") Is DBNull.Value Then
                            _DeliveryNote = ""
                        Else
                            _DeliveryNote = sqlReader("DeliveryNote").ToString
                        End If
                        If sqlReader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = sqlReader("DeliveryPlace").ToString
                        End If
                        If sqlReader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = sqlReader("DelivererName").ToString
                        End If
                        If sqlReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = sqlReader("Comments").ToString
                        End If
                        If sqlReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = sqlReader("IsDeleted")
                        End If
                        ' A found row always ends with IsNew False, whatever the flag held before
                        ' the call.
                        _IsNew = False
                    Else
                        '  ============================================================
                        '   No Data Exists?? -> Set To Defaults
                        '  ============================================================
                        _DRItemItemStamp = ""
                        ' No row has this stamp, so the instance becomes a new entry that keeps
                        ' the requested stamp. This overwrites any values left from an earlier
                        ' load.
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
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
                        Me.ConnectionString = VesselConnectionString
                    End If

                    ' Closes the reader before the connection on the normal path; the Catch closes
                    ' only the connection.
                    sqlReader.Close()
                    sqlCon.Close()

                Catch ex As Exception
                    ' A failure mid-row leaves a mix of new and old field values on this instance.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            '  ============================================================
            '   No Existing Data -> Set To Default Values
            '  ============================================================
            _ItemStamp = Guid.NewGuid.ToString
            ' An empty stamp turns the instance into a new entry with its own GUID.
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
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
            Me.ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current values as a new row. It returns the ExecuteNonQuery count (1 when
    ''' inserted), -1 when a row with this stamp already exists and -4 without a connection string.
    ''' An empty OperationKind or a caught exception reaches End Function with no Return, so VB
    ''' returns Integer's default, 0.
    ''' </summary>
    Public Overloads Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        '  ============================================================
        '   Create New Entry In Database Table
        '  ============================================================
        If Me.ConnectionString <> "" Then
            ' An empty kind skips the whole database block, so nothing is written or logged.
            If Me.OperationKind <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                ' This existence check runs before the write, so calling UpdateNew twice on the
                ' same object inserts once and then returns -1.
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    If sqlReader.Read = False Then
                        ' The reader must be closed before a second command runs on the same
                        ' connection; SqlClient does not allow a new command while a data reader
                        ' is open on it.
                        sqlReader.Close()
                        ' The INSERT names no columns, so SQL Server assigns the 22 values by
                        ' position and they must follow the table's column order exactly. Here
                        ' DeliveryNote comes last, after IsDeleted.
                        sqlSel = "INSERT INTO DRFuelOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @FuelName, @DeviceName, @Quantity, @RunHours, @FuelIndex, @Revolutions, @Slip, @PowerConsumption, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted, @DeliveryNote)"
                        Dim sqlInsert As New SqlCommand(sqlSel, sqlCon)

                        '  ============================================================
                        '  New DRFuelDelivery Data 
                        '  ============================================================
                        sqlInsert.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                        ' The DR item stamp, number and type come straight from the properties;
                        ' empty strings are stored as they are.
                        sqlInsert.Parameters.AddWithValue("@DRItemItemStamp", Me.DRItemItemStamp)
                        sqlInsert.Parameters.AddWithValue("@DRNumber", Me.DRNumber)
                        sqlInsert.Parameters.AddWithValue("@DRItemType", Me.DRItemType)
                        sqlInsert.Parameters.AddWithValue("@OwnerVoyageNumber", Me.OwnerVoyageNumber)
                        sqlInsert.Parameters.AddWithValue("@ChartererVoyageNumber", Me.ChartererVoyageNumber)
                        sqlInsert.Parameters.AddWithValue("@OperationDate", Me.OperationDate)
                        sqlInsert.Parameters.AddWithValue("@OperationKind", Me.OperationKind)
                        sqlInsert.Parameters.AddWithValue("@UserSignature", Me.UserSignature)
                        sqlInsert.Parameters.AddWithValue("@FuelName", Me.FuelName)
                        sqlInsert.Parameters.AddWithValue("@DeviceName", Me.DeviceName)
                        ' The Single measurement values are sent as real parameters.
                        sqlInsert.Parameters.AddWithValue("@Quantity", Me.Quantity)
                        sqlInsert.Parameters.AddWithValue("@RunHours", Me.RunHours)
                        sqlInsert.Parameters.AddWithValue("@FuelIndex", Me.FuelIndex)
                        sqlInsert.Parameters.AddWithValue("@Revolutions", Me.Revolutions)
                        sqlInsert.Parameters.AddWithValue("@Slip", Me.Slip)
                        sqlInsert.Parameters.AddWithValue("@PowerConsumption", Me.PowerConsumption)
                        ' SqlClient binds parameters by name, so adding DeliveryNote here, ahead
                        ' of DeliveryPlace, does not matter even though it sits last in the VALUES
                        ' list.
                        sqlInsert.Parameters.AddWithValue("@DeliveryNote", Me.DeliveryNote)
                        sqlInsert.Parameters.AddWithValue("@DeliveryPlace", Me.DeliveryPlace)
                        sqlInsert.Parameters.AddWithValue("@DelivererName", Me.DelivererName)
                        sqlInsert.Parameters.AddWithValue("@Comments", Me.Comments)
                        ' IsDeleted is part of the new row, so an object flagged deleted before
                        ' UpdateNew is stored already deleted.
                        sqlInsert.Parameters.AddWithValue("@IsDeleted", Me.IsDeleted)

                        ' Holds the number of rows the INSERT affected.
                        Dim ieResult = sqlInsert.ExecuteNonQuery
                        ' The connection is closed before logging, and the logger receives the
                        ' connection string rather than this connection.
                        sqlCon.Close()

                        ' The write is logged only when exactly one row was affected.
                        If ieResult = 1 Then
                            ' The logger gets the log name "_clsExFuelDelivery", this stamp, the
                            ' action letter "N", the database system from frmZALVINIA.ZALVINIA,
                            ' the connection string, the tag "FD" and the sync file name. The
                            ' other methods pass "E", "D" or "U" in the same slot.
                            Dim nLogger As New clsExportLogger("_clsExFuelDelivery", Me.ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FD", SyncFileName, "")
                            ' IsFromExport is handed to the logger unchanged; this method uses it
                            ' for nothing else.
                            nLogger.UpdateNewEntry(IsFromExport)
                        End If

                        ' The raw row count is returned, so callers should test for 1 rather than
                        ' for any positive value.
                        Return ieResult
                    Else
                        sqlReader.Close()
                        sqlCon.Close()
                        ' A row with this stamp already exists, so nothing is written or logged.
                        Return -1
                    End If

                Catch ex As Exception
                    ' Failures from opening, reading, inserting or logging all end here; after the
                    ' message box the function falls through and returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            ' -4 means no connection string and is shared by all five Update methods.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites every column of the existing row except IsDeleted, taking the values from the
    ''' properties. It returns the row count (1 normally), -2 when no row has this stamp and -4
    ''' without a connection string. An empty kind or a caught exception ends the function without a
    ''' Return, which yields 0.
    ''' </summary>
    Public Overloads Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        '  ============================================================
        '   Edit Existing Entry In Database Table
        '  ============================================================
        If Me.ConnectionString <> "" Then
            ' Same gate as UpdateNew: no kind, no write.
            If Me.OperationKind <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    ' Here the existence test is the reverse of UpdateNew's: the row must already
                    ' exist.
                    If sqlReader.Read = True Then
                        sqlReader.Close()
                        ' The SET list leaves out IsDeleted, so an edit can neither delete nor
                        ' restore a row. ItemStamp is set to the value it is matched on, so the
                        ' key stays the same.
                        sqlSel = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, FuelName=@FuelName, DeviceName=@DeviceName, Quantity=@Quantity, RunHours=@RunHours, FuelIndex=@FuelIndex, Revolutions=@Revolutions, Slip=@Slip, PowerConsumption=@PowerConsumption, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments, DeliveryNote=@DeliveryNote WHERE ItemStamp=@ItemStamp"
                        Dim sqlUpdate As New SqlCommand(sqlSel, sqlCon)

                        '  ============================================================
                        '  Edit Existing DRFuelDelivery Data
                        '  ============================================================
                        sqlUpdate.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                        sqlUpdate.Parameters.AddWithValue("@DRItemItemStamp", Me.DRItemItemStamp)
                        sqlUpdate.Parameters.AddWithValue("@DRNumber", Me.DRNumber)
                        sqlUpdate.Parameters.AddWithValue("@DRItemType", Me.DRItemType)
                        sqlUpdate.Parameters.AddWithValue("@OwnerVoyageNumber", Me.OwnerVoyageNumber)
                        sqlUpdate.Parameters.AddWithValue("@ChartererVoyageNumber", Me.ChartererVoyageNumber)
                        ' Whatever OperationDate holds, including the noon default, replaces the
                        ' stored date.
                        sqlUpdate.Parameters.AddWithValue("@OperationDate", Me.OperationDate)
                        sqlUpdate.Parameters.AddWithValue("@OperationKind", Me.OperationKind)
                        sqlUpdate.Parameters.AddWithValue("@UserSignature", Me.UserSignature)
                        sqlUpdate.Parameters.AddWithValue("@FuelName", Me.FuelName)
                        sqlUpdate.Parameters.AddWithValue("@DeviceName", Me.DeviceName)
                        sqlUpdate.Parameters.AddWithValue("@Quantity", Me.Quantity)
                        sqlUpdate.Parameters.AddWithValue("@RunHours", Me.RunHours)
                        sqlUpdate.Parameters.AddWithValue("@FuelIndex", Me.FuelIndex)
                        sqlUpdate.Parameters.AddWithValue("@Revolutions", Me.Revolutions)
                        sqlUpdate.Parameters.AddWithValue("@Slip", Me.Slip)
                        sqlUpdate.Parameters.AddWithValue("@PowerConsumption", Me.PowerConsumption)
                        sqlUpdate.Parameters.AddWithValue("@DeliveryNote", Me.DeliveryNote)
                        sqlUpdate.Parameters.AddWithValue("@DeliveryPlace", Me.DeliveryPlace)
                        sqlUpdate.Parameters.AddWithValue("@DelivererName", Me.DelivererName)
                        sqlUpdate.Parameters.AddWithValue("@Comments", Me.Comments)

                        ' Holds the number of rows the UPDATE changed, which can exceed 1 if
                        ' several rows share the stamp.
                        Dim ieResult = sqlUpdate.ExecuteNonQuery
                        sqlCon.Close()

                        ' Logging happens only for a single-row change, so an update that touched
                        ' several rows goes unlogged.
                        If ieResult = 1 Then
                            ' Uses the "E" action letter, the same letter UpdateEditMaster uses.
                            Dim nLogger As New clsExportLogger("_clsExFuelDelivery", Me.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FD", SyncFileName, "")
                            nLogger.UpdateNewEntry(IsFromExport)
                        End If

                        Return ieResult
                    Else
                        sqlReader.Close()
                        sqlCon.Close()
                        ' -2 means there is no row with this stamp to edit; nothing is written or
                        ' logged.
                        Return -2
                    End If

                Catch ex As Exception
                    ' After the message box, the function returns 0.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            ' No connection string, so no query runs.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites only the header columns (DR item stamp, DR number, DR item type, both voyage
    ''' numbers and OperationDate) and keeps the stored fuel figures, names, comments, signature,
    ''' kind and delete flag. It returns the same codes as UpdateEdit, and it still requires a
    ''' non-empty OperationKind even though it does not write that column.
    ''' </summary>
    Public Overloads Function UpdateEditMaster(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        '  ============================================================
        '   Edit Existing Entry In Database Table
        '  ============================================================
        If Me.ConnectionString <> "" Then
            If Me.OperationKind <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    If sqlReader.Read = True Then
                        sqlReader.Close()
                        ' Only six columns change, so an instance loaded long ago can update the
                        ' header without overwriting newer measurement values saved by someone
                        ' else.
                        sqlSel = "UPDATE DRFuelOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate WHERE ItemStamp=@ItemStamp"
                        Dim sqlUpdate As New SqlCommand(sqlSel, sqlCon)

                        '  ============================================================
                        '  Edit Existing DRFuelDelivery Data
                        '  ============================================================
                        sqlUpdate.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                        sqlUpdate.Parameters.AddWithValue("@DRItemItemStamp", Me.DRItemItemStamp)
                        sqlUpdate.Parameters.AddWithValue("@DRNumber", Me.DRNumber)
                        sqlUpdate.Parameters.AddWithValue("@DRItemType", Me.DRItemType)
                        sqlUpdate.Parameters.AddWithValue("@OwnerVoyageNumber", Me.OwnerVoyageNumber)
                        sqlUpdate.Parameters.AddWithValue("@ChartererVoyageNumber", Me.ChartererVoyageNumber)
                        ' The only parameters are the six header values plus the stamp used in the
                        ' WHERE clause.
                        sqlUpdate.Parameters.AddWithValue("@OperationDate", Me.OperationDate)

                        Dim ieResult = sqlUpdate.ExecuteNonQuery
                        sqlCon.Close()

                        ' Logged with "E", the same letter as a full edit, and only when exactly
                        ' one row changed.
                        If ieResult = 1 Then
                            Dim nLogger As New clsExportLogger("_clsExFuelDelivery", Me.ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FD", SyncFileName, "")
                            nLogger.UpdateNewEntry(IsFromExport)
                        End If

                        Return ieResult
                    Else
                        sqlReader.Close()
                        sqlCon.Close()
                        ' -2: no row with this stamp, so nothing changes.
                        Return -2
                    End If

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table with IsDeleted set. It returns the row count, -3
    ''' when no row has the stamp and -4 without a connection string, and 0 after an empty kind or a
    ''' caught exception.
    ''' </summary>
    Public Overloads Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        '  ============================================================
        '   Send Delete To Synchronization Table
        '  ============================================================
        If Me.ConnectionString <> "" Then
            If Me.OperationKind <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    If sqlReader.Read = True Then
                        sqlReader.Close()
                        ' Only the flag column is written; the other columns keep their stored
                        ' values even if the properties were edited.
                        sqlSel = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim sqlUpdate As New SqlCommand(sqlSel, sqlCon)
                        ' The property is set before the parameter is built, so the UPDATE carries
                        ' True and the object matches the row afterwards.
                        Me.IsDeleted = True

                        sqlUpdate.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                        sqlUpdate.Parameters.AddWithValue("@IsDeleted", Me.IsDeleted)

                        ' Holds the count of rows whose flag was set.
                        Dim ieResult = sqlUpdate.ExecuteNonQuery
                        sqlCon.Close()
                        ' Unlike the insert and edit paths, "D" is logged without checking the row
                        ' count.
                        Dim nLogger As New clsExportLogger("_clsExFuelDelivery", Me.ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FD", SyncFileName, "")
                        nLogger.UpdateNewEntry(IsFromExport)

                        Return ieResult
                    Else
                        sqlReader.Close()
                        sqlCon.Close()
                        ' -3 means no row has this stamp, and it is also what UpdateUnDelete
                        ' returns in the same case.
                        Return -3
                    End If

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            ' No connection string, so neither the flag nor the table changes.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Mirror of UpdateDelete: it clears IsDeleted on the stored row, logs "U" whatever the row
    ''' count, and returns the row count, -3 when no row matches or -4 without a connection string.
    ''' </summary>
    Public Overloads Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        '  ============================================================
        '   Send Undelete To Synchronization Table
        '  ============================================================
        If Me.ConnectionString <> "" Then
            If Me.OperationKind <> "" Then
                '  ============================================================
                '   Prepare Database Connection and Start Updating . . .
                '  ============================================================
                Dim SyncSQLcon As String = Me.ConnectionString
                Dim sqlCon As New SqlConnection(SyncSQLcon)
                Dim sqlSel As String = "SELECT * FROM DRFuelOperation WHERE ItemStamp=@ItemStamp"
                Dim sqlComm As New SqlCommand(sqlSel, sqlCon)
                sqlComm.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)

                Try
                    sqlCon.Open()
                    Dim sqlReader As SqlDataReader = sqlComm.ExecuteReader

                    If sqlReader.Read = True Then
                        sqlReader.Close()
                        sqlSel = "UPDATE DRFuelOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim sqlUpdate As New SqlCommand(sqlSel, sqlCon)
                        ' Cleared before the parameter is added, so the UPDATE writes False and
                        ' the object agrees with the row.
                        Me.IsDeleted = False
                        sqlUpdate.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                        sqlUpdate.Parameters.AddWithValue("@IsDeleted", Me.IsDeleted)

                        Dim ieResult = sqlUpdate.ExecuteNonQuery
                        sqlCon.Close()
                        ' Logged with "U" even when the UPDATE changed no row.
                        Dim nLogger As New clsExportLogger("_clsExFuelDelivery", Me.ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FD", SyncFileName, "")
                        nLogger.UpdateNewEntry(IsFromExport)

                        Return ieResult
                    Else
                        sqlReader.Close()
                        sqlCon.Close()
                        ' -3: nothing to restore.
                        Return -3
                    End If

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    sqlCon.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Writes nothing to DRFuelOperation. It only hands the logger an "N" entry for the current
    ''' stamp, with an empty sync file name and IsFromExport False, so an already stored row can be
    ''' logged as new without being inserted again.
    ''' </summary>
    Public Sub ExportAsNew()
        ' Uses the same log name, letter and tag as UpdateNew, so the logger receives the same
        ' entry a successful insert would produce apart from the sync file name.
        Dim nLogger As New clsExportLogger("_clsExFuelDelivery", Me.ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, Me.ConnectionString, "FD", "", "")
        nLogger.UpdateNewEntry(False)
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Guards Dispose(disposing) against repeated calls; it is the only state disposal touches.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ''' <summary>
    ''' There is nothing to release: every database method creates and closes its own connection, so
    ''' no unmanaged or pooled resource stays on the instance between calls.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' The flag is set whether or not this is the first call, so further calls do nothing.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no Finalize, so this call only completes the standard disposable
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
