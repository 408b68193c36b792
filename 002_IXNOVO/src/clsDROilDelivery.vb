' Represents one oil delivery operation row in the DROilOperation table and moves it between
' memory and a vessel SQL Server database. Each of the three constructors or Load fills the
' private fields, either with defaults or from a DROilOperation row found by ItemStamp, and
' ChangeOil or the second constructor copy name, group and description from the Oils table. The
' Update functions then check whether the ItemStamp row exists before inserting, updating or
' soft-deleting it, and return a row count or a negative code. After each successful write they
' record the change through clsExportLogger. Errors are shown to the user in a DevExpress message
' box rather than thrown.
Imports DevExpress.XtraEditors

''' <summary>
''' Holds no connection between calls: every database method opens its own SqlConnection from
''' _ConnectionString or a passed string and closes it before returning.
''' </summary>
Public Class clsDROilDelivery
    Implements IDisposable
    ''' <summary>
    ''' GUID text made by the constructors or Load when no stamp is given, otherwise the stamp the
    ''' caller supplied; every SELECT, UPDATE and soft delete matches on it.
    ''' </summary>
    Private _ItemStamp As String
    Private _DRItemItemStamp As String
    Private _DRNumber As String
    Private _DRItemType As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' Defaults to noon of the current day; see the constructor for how that value is built.
    ''' </summary>
    Private _OperationDate As Date
    ''' <summary>
    ''' Defaults to "D". Every Update function skips all work when this is empty, so keep it
    ''' non-empty before saving.
    ''' </summary>
    Private _OperationKind As String
    ''' <summary>
    ''' Defaults to the signature of the user held by frmZALVINIA.ZALVINIA.User at the time the
    ''' object is built or reset.
    ''' </summary>
    Private _UserSignature As String
    Private _OilName As String
    Private _OilGroup As String
    Private _OilDescription As String
    ''' <summary>
    ''' Stored as Single and written back through AddWithValue as that type; a DBNull Quantity
    ''' column reads back as 0.
    ''' </summary>
    Private _Quantity As Single
    Private _DeliveryPlace As String
    Private _DelivererName As String
    Private _Comments As String
    ''' <summary>
    ''' Written to the database only by UpdateNew, UpdateDelete and UpdateUnDelete; UpdateEdit and
    ''' UpdateEditMaster leave the IsDeleted column alone.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Every constructor and Load set this to True, including when an existing row is read, and no
    ''' method in this class reads it.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' An empty value makes every Update function return -4 and makes the constructors and Load
    ''' skip the database entirely.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ItemStamp As String 'Primary Key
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

    Public Property OilName As String
        Get
            Return _OilName
        End Get
        Set(value As String)
            _OilName = value
        End Set
    End Property

    Public Property OilGroup As String
        Get
            Return _OilGroup
        End Get
        Set(value As String)
            _OilGroup = value
        End Set
    End Property

    Public Property OilDescription As String
        Get
            Return _OilDescription
        End Get
        Set(value As String)
            _OilDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Plain pass-through to _Quantity; no range check is made here, so negative or zero quantities
    ''' reach the database unchanged.
    ''' </summary>
    Public Property Quantity As Single
        Get
            Return _Quantity
        End Get
        Set(value As Single)
            _Quantity = value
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

    ''' <summary>
    ''' Setting this only changes memory; use UpdateDelete or UpdateUnDelete to change the stored
    ''' flag, because the edit updates do not write it.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after construction redirects every later Update call, since they all read
    ''' _ConnectionString rather than a parameter.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a blank record that exists only in memory until UpdateNew inserts it; no database
    ''' access happens here even though the connection string is kept.
    ''' </summary>
    Sub New(ByVal VesselConnectionString As String)
        ' A fresh GUID means UpdateNew will normally find no existing row and insert instead of
        ' returning -1.
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Subtracting today's elapsed time gives midnight, then 12 hours are added: at 17:45 now,
        ' 17:45 is removed to reach 00:00 and the result is 12:00 the same day.
        _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
        _OperationKind = "D"
        ' Reads the current user from the main form's shared state, so the form must have a
        ' logged-in user before any record is constructed.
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
    ''' Builds a new record linked to a DR item and pre-fills oil name, description and group by
    ''' looking OilName up in the Oils table; the OilName argument is only the lookup key.
    ''' </summary>
    Sub New(ByVal OilName As String, ByVal DRItemItemStamp As String, ByVal DRNumber As String, ByVal DRItemType As String, ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = DRItemItemStamp
        _DRNumber = DRNumber
        _DRItemType = DRItemType
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
        _OperationKind = "D"
        _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature

        _ConnectionString = VesselConnectionString
        ' With an empty connection string the lookup is skipped, and _OilName, _OilDescription and
        ' _OilGroup stay Nothing rather than "".
        If ConnectionString <> "" Then
            Dim VoyConnectionString As String = _ConnectionString
            Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
            Dim VoySQLQuery As String = "SELECT * FROM Oils WHERE OilName=@OilName"
            Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
            ' The name goes in as a parameter, so quotes or other SQL characters in it are treated
            ' as data.
            VoySQLCmd.Parameters.AddWithValue("@OilName", OilName)
            Try
                VoySQLcnn.Open()
                Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                ' Only the first matching Oils row is used; if several share the name, the rest
                ' are ignored in whatever order the server returns them.
                If VoySQLReader.Read Then
                    If VoySQLReader("OilName") Is DBNull.Value Then
                        _OilName = ""
                    Else
                        _OilName = VoySQLReader("OilName").ToString
                    End If
                    If VoySQLReader("OilDescription") Is DBNull.Value Then
                        _OilDescription = ""
                    Else
                        _OilDescription = VoySQLReader("OilDescription").ToString
                    End If
                    If VoySQLReader("OilGroup") Is DBNull.Value Then
                        _OilGroup = ""
                    Else
                        _OilGroup = VoySQLReader("OilGroup").ToString
                    End If

                Else
                    ' An unknown oil name blanks all three oil fields, so the record ends up with
                    ' an empty OilName, not the name that was passed in.
                    _OilName = ""
                    _OilDescription = ""
                    _OilGroup = ""
                End If
                VoySQLReader.Close()
                VoySQLcnn.Close()
            Catch ex As Exception
                ' On a failure the error is shown and construction continues, so the oil fields
                ' may be Nothing or partly filled while the remaining fields below still get their
                ' defaults.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        _Quantity = 0
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True

    End Sub
    ''' <summary>
    ''' Loads an existing DROilOperation row by ItemStamp, or builds a blank record when ItemStamp
    ''' is empty. IsFromExport is accepted but the body never reads it.
    ''' </summary>
    Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        ' A non-empty stamp is kept even when no row matches it, so a later UpdateNew inserts the
        ' record under the stamp the caller chose.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' If the connection string is empty, only _ItemStamp and _ConnectionString are set;
            ' every other field keeps its type default (Nothing strings, 0, False and
            ' Date.MinValue for the date).
            If ConnectionString <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    ' Each column is read by name, so the DROilOperation table must contain every
                    ' one of these column names or the indexer throws and the catch below reports
                    ' it.
                    If VoySQLReader.Read Then
                        If VoySQLReader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = VoySQLReader("DRItemItemStamp").ToString
                        End If
                        If VoySQLReader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = VoySQLReader("DRNumber").ToString
                        End If
                        If VoySQLReader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = VoySQLReader("DRItemType").ToString
                        End If
                        If VoySQLReader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = VoySQLReader("OwnerVoyageNumber").ToString
                        End If
                        If VoySQLReader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = VoySQLReader("ChartererVoyageNumber").ToString
                        End If
                        If VoySQLReader("OperationDate") Is DBNull.Value Then
                            ' A NULL date falls back to the same noon-of-today default the blank
                            ' constructors use.
                            _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
                        Else
                            ' Assigned straight from the reader, so the column must hold a value
                            ' convertible to Date; anything else throws and is reported in the
                            ' catch.
                            _OperationDate = VoySQLReader("OperationDate")
                        End If
                        If VoySQLReader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "D"
                        Else
                            _OperationKind = VoySQLReader("OperationKind").ToString
                        End If
                        If VoySQLReader("UserSignature") Is DBNull.Value Then
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = VoySQLReader("UserSignature").ToString
                        End If
                        If VoySQLReader("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = VoySQLReader("OilName").ToString
                        End If
                        If VoySQLReader("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = VoySQLReader("OilGroup").ToString
                        End If

                        If VoySQLReader("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = VoySQLReader("OilDescription").ToString
                        End If
                        If VoySQLReader("Quantity") Is DBNull.Value Then
                            _Quantity = 0
                        Else
                            ' A non-null Quantity is converted from the column's type to Single,
                            ' which can round values that need more precision than Single holds.
                            _Quantity = VoySQLReader("Quantity")
                        End If
                        If VoySQLReader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = VoySQLReader("DeliveryPlace").ToString
                        End If
                        If VoySQLReader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = VoySQLReader("DelivererName").ToString
                        End If
                        If VoySQLReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = VoySQLReader("Comments").ToString
                        End If
                        If VoySQLReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = VoySQLReader("IsDeleted")
                        End If

                        ' Set to True even though the row was found in the database.
                        _IsNew = True
                    Else
                        ' No row for this stamp: the requested stamp is kept and every other field
                        ' is reset to the blank-record defaults.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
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
                        ' Redundant with the assignment above but keeps the reset block identical
                        ' to the one used when no stamp is given.
                        _ConnectionString = VesselConnectionString
                    End If
                    VoySQLReader.Close()
                    VoySQLcnn.Close()
                Catch ex As Exception
                    ' Fields read before the failing column keep their loaded values and the rest
                    ' stay at type defaults, so check the object before saving after an error.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Else
            ' An empty stamp produces the same blank record as the single-argument constructor,
            ' with a new GUID.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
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
    ''' Reloads this existing instance in place, with the same logic and defaults as the stamp-based
    ''' constructor, so a caller can reuse one object for several rows.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ' An empty stamp discards the current data and replaces it with a blank record under a new
        ' GUID.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string only _ItemStamp and _ConnectionString change, and
            ' every other field keeps the value from the previous load.
            If ConnectionString <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    ' Every field is overwritten from the row, so nothing from the previous
                    ' contents survives a successful read.
                    If VoySQLReader.Read Then
                        If VoySQLReader("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = VoySQLReader("DRItemItemStamp").ToString
                        End If
                        If VoySQLReader("DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = VoySQLReader("DRNumber").ToString
                        End If
                        If VoySQLReader("DRItemType") Is DBNull.Value Then
                            _DRItemType = ""
                        Else
                            _DRItemType = VoySQLReader("DRItemType").ToString
                        End If
                        If VoySQLReader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = VoySQLReader("OwnerVoyageNumber").ToString
                        End If
                        If VoySQLReader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = VoySQLReader("ChartererVoyageNumber").ToString
                        End If
                        If VoySQLReader("OperationDate") Is DBNull.Value Then
                            _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
                        Else
                            _OperationDate = VoySQLReader("OperationDate")
                        End If
                        If VoySQLReader("OperationKind") Is DBNull.Value Then
                            _OperationKind = "D"
                        Else
                            _OperationKind = VoySQLReader("OperationKind").ToString
                        End If
                        If VoySQLReader("UserSignature") Is DBNull.Value Then
                            _UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _UserSignature = VoySQLReader("UserSignature").ToString
                        End If
                        If VoySQLReader("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = VoySQLReader("OilName").ToString
                        End If
                        If VoySQLReader("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = VoySQLReader("OilGroup").ToString
                        End If

                        If VoySQLReader("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = VoySQLReader("OilDescription").ToString
                        End If
                        If VoySQLReader("Quantity") Is DBNull.Value Then
                            _Quantity = 0
                        Else
                            _Quantity = VoySQLReader("Quantity")
                        End If
                        If VoySQLReader("DeliveryPlace") Is DBNull.Value Then
                            _DeliveryPlace = ""
                        Else
                            _DeliveryPlace = VoySQLReader("DeliveryPlace").ToString
                        End If
                        If VoySQLReader("DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = VoySQLReader("DelivererName").ToString
                        End If
                        If VoySQLReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = VoySQLReader("Comments").ToString
                        End If
                        If VoySQLReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = VoySQLReader("IsDeleted")
                        End If

                        _IsNew = True
                    Else
                        ' The stamp just assigned is kept here too, so Load on an unknown stamp
                        ' leaves a blank record ready for UpdateNew under that stamp.
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _DRItemType = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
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
                    VoySQLReader.Close()
                    VoySQLcnn.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _DRItemType = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _OperationDate = Date.Now.Subtract(Date.Now.TimeOfDay).AddHours(12)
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
    ''' Replaces only the oil name, description and group from the Oils table; quantity and the
    ''' other fields are untouched, and the passed connection string is used only for this lookup
    ''' and is not stored.
    ''' </summary>
    Public Sub ChangeOil(ByVal OilName As String, ByVal VesselConnectionString As String)
        ' An empty connection string makes the call do nothing, leaving the old oil fields in
        ' place.
        If VesselConnectionString <> "" Then
            Dim VoyConnectionString As String = VesselConnectionString
            Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
            Dim VoySQLQuery As String = "SELECT * FROM Oils WHERE OilName=@OilName"
            Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
            VoySQLCmd.Parameters.AddWithValue("@OilName", OilName)
            Try
                VoySQLcnn.Open()
                Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                ' If the name matches a row, all three fields come from that row; a NULL column
                ' becomes "".
                If VoySQLReader.Read Then
                    If VoySQLReader("OilName") Is DBNull.Value Then
                        _OilName = ""
                    Else
                        _OilName = VoySQLReader("OilName").ToString
                    End If
                    If VoySQLReader("OilDescription") Is DBNull.Value Then
                        _OilDescription = ""
                    Else
                        _OilDescription = VoySQLReader("OilDescription").ToString
                    End If
                    If VoySQLReader("OilGroup") Is DBNull.Value Then
                        _OilGroup = ""
                    Else
                        _OilGroup = VoySQLReader("OilGroup").ToString
                    End If
                Else
                    ' A name missing from Oils clears the three fields instead of keeping the
                    ' previous oil.
                    _OilName = ""
                    _OilDescription = ""
                    _OilGroup = ""
                End If
                VoySQLReader.Close()
                VoySQLcnn.Close()
            Catch ex As Exception
                ' After a failure the oil fields can be partly updated, for example a new name
                ' with the old group.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts this record as a new DROilOperation row and logs it for export with action "N".
    ''' Returns the rows affected, -1 if the stamp already exists, or -4 with no connection string.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Checked before any connection is made, so -4 means no database work was attempted.
        If _ConnectionString <> "" Then
            ' With an empty OperationKind, or when an exception is caught, no Return runs and the
            ' function yields 0, the Integer default.
            If _OperationKind <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    ' The existence check and the insert are separate statements on one connection
                    ' with no transaction, so they do not lock the stamp between the check and the
                    ' insert.
                    If VoySQLReader.Read Then
                        VoySQLReader.Close()
                        VoySQLcnn.Close()
                        ' A duplicate stamp leaves the database and the export log untouched.
                        Return -1
                    Else
                        VoySQLReader.Close()
                        ' The INSERT lists no column names, so its seventeen values must match the
                        ' number and order of DROilOperation's columns exactly.
                        VoySQLQuery = "INSERT INTO DROilOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @OilName, @OilGroup, @OilDescription, @Quantity, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted)"
                        Dim VoySQLCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                        VoySQLCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        VoySQLCmd2.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        VoySQLCmd2.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        VoySQLCmd2.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        VoySQLCmd2.Parameters.AddWithValue("@OilName", _OilName)
                        VoySQLCmd2.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        VoySQLCmd2.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        VoySQLCmd2.Parameters.AddWithValue("@Quantity", _Quantity)
                        VoySQLCmd2.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        VoySQLCmd2.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        VoySQLCmd2.Parameters.AddWithValue("@Comments", _Comments)
                        VoySQLCmd2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        ' Normally 1; this is the value returned to the caller when no exception
                        ' occurs.
                        Dim Res As Integer = VoySQLCmd2.ExecuteNonQuery
                        VoySQLcnn.Close()
                        ' Logged only after the insert has run, so a failed insert produces no
                        ' export entry; "OD" and the "N" action tag are passed with the stamp and
                        ' the current DBSystem.
                        Dim ExportLogger As clsExportLogger = New clsExportLogger("_clsExOilDelivery", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OD", SyncFileName, "")
                        Call ExportLogger.UpdateNewEntry(IsFromExport)
                        Return Res
                    End If
                Catch ex As Exception
                    ' The connection is closed here because the close inside the Try is skipped
                    ' when an exception is raised before it.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    VoySQLcnn.Close()
                End Try
            End If
        Else
            ' The only path that returns -4; the empty-OperationKind check above has no Else.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every column except IsDeleted for an existing row and logs the change with action
    ''' "E". Returns rows affected, -2 if the stamp is not found, or -4 with no connection string.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    ' Editing requires the row to exist, the opposite of UpdateNew's check.
                    If VoySQLReader.Read Then
                        VoySQLReader.Close()
                        ' ItemStamp is set to its own value and also used in WHERE, so the key
                        ' cannot be changed through this method.
                        VoySQLQuery = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature, OilName=@OilName, OilGroup=@OilGroup, OilDescription=@OilDescription, Quantity=@Quantity, DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments WHERE ItemStamp=@ItemStamp"
                        Dim VoySQLCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                        VoySQLCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        VoySQLCmd2.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        VoySQLCmd2.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        VoySQLCmd2.Parameters.AddWithValue("@UserSignature", _UserSignature)
                        VoySQLCmd2.Parameters.AddWithValue("@OilName", _OilName)
                        VoySQLCmd2.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        VoySQLCmd2.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        VoySQLCmd2.Parameters.AddWithValue("@Quantity", _Quantity)
                        VoySQLCmd2.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        VoySQLCmd2.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        VoySQLCmd2.Parameters.AddWithValue("@Comments", _Comments)
                        Dim Res As Integer = VoySQLCmd2.ExecuteNonQuery
                        VoySQLcnn.Close()
                        Dim ExportLogger As clsExportLogger = New clsExportLogger("_clsExOilDelivery", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OD", SyncFileName, "")
                        Call ExportLogger.UpdateNewEntry(IsFromExport)
                        Return Res
                    Else
                        VoySQLReader.Close()
                        VoySQLcnn.Close()
                        ' A missing row leaves the database and export log unchanged.
                        Return -2
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    VoySQLcnn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Updates only the DR link, DR number, DR item type, both voyage numbers and the operation
    ''' date, leaving oil, quantity, place, deliverer, comments and signature as stored. Return
    ''' codes match UpdateEdit.
    ''' </summary>
    Public Function UpdateEditMaster(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    If VoySQLReader.Read Then
                        VoySQLReader.Close()
                        ' Fewer columns than UpdateEdit, so in-memory changes to the oil or
                        ' quantity fields are not saved by this call.
                        VoySQLQuery = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate WHERE ItemStamp=@ItemStamp"
                        Dim VoySQLCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                        VoySQLCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@DRItemType", _DRItemType)
                        VoySQLCmd2.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        VoySQLCmd2.Parameters.AddWithValue("@OperationDate", _OperationDate)
                        Dim Res As Integer = VoySQLCmd2.ExecuteNonQuery
                        VoySQLcnn.Close()

                        ' Logged with the same "E" action as a full edit, so the export entry does
                        ' not distinguish which columns changed.
                        Dim ExportLogger As clsExportLogger = New clsExportLogger("_clsExOilDelivery", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OD", SyncFileName, "")
                        Call ExportLogger.UpdateNewEntry(IsFromExport)
                        Return Res
                    Else
                        VoySQLReader.Close()
                        VoySQLcnn.Close()
                        Return -2
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    VoySQLcnn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to True and logs action "D". Returns rows
    ''' affected, -3 if the stamp is not found, or -4 with no connection string; the row itself is
    ''' never removed.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    If VoySQLReader.Read Then
                        VoySQLReader.Close()
                        ' Only IsDeleted is written, so any other unsaved in-memory changes are
                        ' not persisted by this call.
                        VoySQLQuery = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim VoySQLCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                        ' The flag is set in memory before the UPDATE runs, so if the UPDATE
                        ' throws the object reports deleted while the stored row does not.
                        _IsDeleted = True
                        VoySQLCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim Res As Integer = VoySQLCmd2.ExecuteNonQuery
                        VoySQLcnn.Close()
                        Dim ExportLogger As clsExportLogger = New clsExportLogger("_clsExOilDelivery", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OD", SyncFileName, "")
                        Call ExportLogger.UpdateNewEntry(IsFromExport)
                        Return Res
                    Else
                        VoySQLReader.Close()
                        VoySQLcnn.Close()
                        ' Same -3 code as UpdateUnDelete, so callers cannot tell from the code
                        ' alone which of the two failed.
                        Return -3
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    VoySQLcnn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Reverses UpdateDelete by setting IsDeleted back to False and logs action "U"; the checks and
    ''' return codes are the same as UpdateDelete.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then
                Dim VoyConnectionString As String = _ConnectionString
                Dim VoySQLcnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(VoyConnectionString)
                Dim VoySQLQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim VoySQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                VoySQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VoySQLcnn.Open()
                    Dim VoySQLReader As SqlClient.SqlDataReader = VoySQLCmd.ExecuteReader
                    If VoySQLReader.Read Then
                        VoySQLReader.Close()
                        VoySQLQuery = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim VoySQLCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand(VoySQLQuery, VoySQLcnn)
                        ' Changed in memory before execution, as in UpdateDelete.
                        _IsDeleted = False
                        VoySQLCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        VoySQLCmd2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim Res As Integer = VoySQLCmd2.ExecuteNonQuery
                        VoySQLcnn.Close()
                        ' The "U" action distinguishes an undelete from an edit in the export log.
                        Dim ExportLogger As clsExportLogger = New clsExportLogger("_clsExOilDelivery", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OD", SyncFileName, "")
                        Call ExportLogger.UpdateNewEntry(IsFromExport)
                        Return Res
                    Else
                        VoySQLReader.Close()
                        VoySQLcnn.Close()
                        Return -3
                    End If
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    VoySQLcnn.Close()
                End Try
            End If
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Records an "N" export entry for the current stamp without touching DROilOperation, with an
    ''' empty sync file name and IsFromExport False, so the row must already be stored for the entry
    ''' to point at real data.
    ''' </summary>
    Public Sub ExportAsNew()
        Dim ExportLogger As clsExportLogger = New clsExportLogger("_clsExOilDelivery", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OD", "", "")
        Call ExportLogger.UpdateNewEntry(False)
    End Sub
#Region "IDisposable Support"
    ''' <summary>
    ''' True after the first Dispose call, so later calls skip the disposing branch.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no open connections or readers between calls, so there is nothing to
        ' release and the disposing branch is empty.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub


    ''' <summary>
    ''' Suppresses finalization even though the class declares no finalizer, so derived classes that
    ''' add one are covered.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
