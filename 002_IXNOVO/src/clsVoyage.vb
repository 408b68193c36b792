' Maps one row of the Voyages table to an object and writes it back. The ItemStamp constructor,
' LoadByItemStamp and LoadByNumber each run a parameterized SELECT and copy the first row into the
' private fields, replacing null columns with the same defaults the parameterless constructor
' uses. UpdateNew, UpdateEdit and UpdateDelete each first check for a matching row, then insert,
' update or set IsDeleted, and after the write build a clsExportLogger tagged N, E or D. Database
' errors are shown in a message box instead of thrown, so callers learn of failure only through
' the return codes.
Imports System.Data.SqlClient
Imports DevExpress.Utils.Behaviors.Common

Public Class clsVoyage : Implements IDisposable

    ''' <summary>
    ''' _ItemStamp is the key used by every ItemStamp lookup and by UpdateEdit and UpdateDelete, and
    ''' it is the identifier handed to the export logger.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            ItemStamp = _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' VoyageNo and VoyageOwner together form the lookup for LoadByNumber and the duplicate check
    ''' in UpdateNew; "Owner" is the owner used whenever no value is known.
    ''' </summary>
    Private _VoyageNo As String
    Public Property VoyageNo() As String
        Get
            VoyageNo = _VoyageNo
        End Get
        Set(value As String)
            _VoyageNo = value
        End Set
    End Property

    Private _VoyageOwner As String
    Public Property VoyageOwner() As String
        Get
            VoyageOwner = _VoyageOwner
        End Get
        Set(value As String)
            _VoyageOwner = value
        End Set
    End Property

    Private _DateBegin As Date
    Public Property DateBegin() As Date
        Get
            DateBegin = _DateBegin
        End Get
        Set(value As Date)
            _DateBegin = value
        End Set
    End Property

    Private _DateEnd As Date
    Public Property DateEnd() As Date
        Get
            DateEnd = _DateEnd
        End Get
        Set(value As Date)
            _DateEnd = value
        End Set
    End Property

    ''' <summary>
    ''' HourBegin and HourEnd are kept as text, read with ToString and written back as given, so
    ''' their format is whatever the column and callers use; nothing here combines them with
    ''' DateBegin or DateEnd.
    ''' </summary>
    Private _HourBegin As String
    Public Property HourBegin() As String
        Get
            HourBegin = _HourBegin
        End Get
        Set(value As String)
            _HourBegin = value
        End Set
    End Property

    Private _HourEnd As String
    Public Property HourEnd() As String
        Get
            HourEnd = _HourEnd
        End Get
        Set(value As String)
            _HourEnd = value
        End Set
    End Property

    Private _PlaceBegin As String
    Public Property PlaceBegin() As String
        Get
            PlaceBegin = _PlaceBegin
        End Get
        Set(value As String)
            _PlaceBegin = value
        End Set
    End Property

    Private _PlaceEnd As String
    Public Property PlaceEnd() As String
        Get
            PlaceEnd = _PlaceEnd
        End Get
        Set(value As String)
            _PlaceEnd = value
        End Set
    End Property

    Private _Remarks As String
    Public Property Remarks() As String
        Get
            Remarks = _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property

    ''' <summary>
    ''' IsDeleted marks a soft delete: UpdateDelete sets it in the row, and UpdateEdit does not
    ''' write it, so an edit never clears it in the table.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Each database method opens its own SqlConnection from this string; an empty string makes the
    ''' loaders skip the query and the Update functions return -4.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            ConnectionString = _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new voyage in memory: a fresh GUID string as ItemStamp, today's date for both
    ''' dates, empty texts and "Owner" as owner. This constructor touches no database.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _VoyageNo = ""
        _VoyageOwner = "Owner"
        _DateBegin = Date.Today
        _DateEnd = Date.Today
        _HourBegin = ""
        _HourEnd = ""
        _PlaceBegin = ""
        _PlaceEnd = ""
        _Remarks = ""
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the voyage whose ItemStamp matches. An empty ItemStamp gives the same defaults and new
    ''' GUID as the one-argument constructor. With an empty connection string only ItemStamp and
    ''' ConnectionString are set, and the other fields keep their type defaults (Nothing for
    ''' strings, False, Date's zero value) rather than the defaults used elsewhere.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim MyConnToVoyage As String = ConnectionString
                ' A fresh connection for each call; it is closed on every path that leaves the
                ' Try, including the Catch.
                Dim MyConnectionToVoyage As New SqlConnection(MyConnToVoyage)
                Dim MySelectQueryToVoyage As String = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
                Dim MySqlCommandToVoyage As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
                ' The key is sent as a parameter, so its text is matched as a value and not
                ' spliced into the SQL.
                MySqlCommandToVoyage.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    MyConnectionToVoyage.Open()
                    Dim MyReaderToVoyage As SqlDataReader = MySqlCommandToVoyage.ExecuteReader
                    ' Only the first row returned is read; any further rows with the same
                    ' ItemStamp are ignored.
                    If MyReaderToVoyage.Read Then
                        ' Each column is tested against DBNull before conversion because CDate and
                        ' CBool cannot convert a database null; for example a null VoyageOwner
                        ' becomes "Owner" and a null DateBegin becomes today.
                        If MyReaderToVoyage("VoyageNo") Is DBNull.Value Then
                            _VoyageNo = ""
                        Else
                            _VoyageNo = MyReaderToVoyage("VoyageNo").ToString
                        End If
                        If MyReaderToVoyage("VoyageOwner") Is DBNull.Value Then
                            _VoyageOwner = "Owner"
                        Else
                            _VoyageOwner = MyReaderToVoyage("VoyageOwner").ToString
                        End If
                        If MyReaderToVoyage("DateBegin") Is DBNull.Value Then
                            _DateBegin = Date.Today
                        Else
                            ' A value that CDate cannot convert raises an exception, which the
                            ' Catch shows as a message, leaving the fields read before it already
                            ' set.
                            _DateBegin = CDate(MyReaderToVoyage("DateBegin"))
                        End If
                        If MyReaderToVoyage("DateEnd") Is DBNull.Value Then
                            _DateEnd = Date.Today
                        Else
                            _DateEnd = CDate(MyReaderToVoyage("DateEnd"))
                        End If
                        If MyReaderToVoyage("HourBegin") Is DBNull.Value Then
                            _HourBegin = ""
                        Else
                            _HourBegin = MyReaderToVoyage("HourBegin").ToString
                        End If
                        If MyReaderToVoyage("HourEnd") Is DBNull.Value Then
                            _HourEnd = ""
                        Else
                            _HourEnd = MyReaderToVoyage("HourEnd").ToString
                        End If
                        If MyReaderToVoyage("PlaceBegin") Is DBNull.Value Then
                            _PlaceBegin = ""
                        Else
                            _PlaceBegin = MyReaderToVoyage("PlaceBegin").ToString
                        End If
                        If MyReaderToVoyage("PlaceEnd") Is DBNull.Value Then
                            _PlaceEnd = ""
                        Else
                            _PlaceEnd = MyReaderToVoyage("PlaceEnd").ToString
                        End If
                        If MyReaderToVoyage("Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = MyReaderToVoyage("Remarks").ToString
                        End If
                        If MyReaderToVoyage("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' CBool turns a bit column into a Boolean, nonzero giving True.
                            _IsDeleted = CBool(MyReaderToVoyage("IsDeleted"))
                        End If
                    Else
                        ' No row has this ItemStamp: the object keeps the requested ItemStamp but
                        ' gets default values, so a later UpdateNew would insert it under that key
                        ' as long as no row has the same VoyageNo and VoyageOwner.
                        _VoyageNo = ""
                        _VoyageOwner = "Owner"
                        _DateBegin = Date.Today
                        _DateEnd = Date.Today
                        _HourBegin = ""
                        _HourEnd = ""
                        _PlaceBegin = ""
                        _PlaceEnd = ""
                        _Remarks = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    MyReaderToVoyage.Close()
                    MyConnectionToVoyage.Close()
                Catch ex As Exception
                    MyConnectionToVoyage.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty ItemStamp: acts like the one-argument constructor and creates a new GUID.
            _ItemStamp = System.Guid.NewGuid.ToString
            _VoyageNo = ""
            _VoyageOwner = "Owner"
            _DateBegin = Date.Today
            _DateEnd = Date.Today
            _HourBegin = ""
            _HourEnd = ""
            _PlaceBegin = ""
            _PlaceEnd = ""
            _Remarks = ""
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Repeats the ItemStamp constructor on an existing object, so it can reload or retarget it.
    ''' Fields a path does not touch keep their earlier values: with an empty connection string only
    ''' ItemStamp and ConnectionString change.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim MyConnToVoyage As String = _ConnectionString
                Dim MyConnectionToVoyage As New SqlConnection(MyConnToVoyage)
                Dim MySelectQueryToVoyage As String = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
                Dim MySqlCommandToVoyage As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
                MySqlCommandToVoyage.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    MyConnectionToVoyage.Open()
                    Dim MyReaderToVoyage As SqlDataReader = MySqlCommandToVoyage.ExecuteReader
                    If MyReaderToVoyage.Read Then
                        If MyReaderToVoyage("VoyageNo") Is DBNull.Value Then
                            _VoyageNo = ""
                        Else
                            _VoyageNo = MyReaderToVoyage("VoyageNo").ToString
                        End If
                        If MyReaderToVoyage("VoyageOwner") Is DBNull.Value Then
                            _VoyageOwner = "Owner"
                        Else
                            _VoyageOwner = MyReaderToVoyage("VoyageOwner").ToString
                        End If
                        If MyReaderToVoyage("DateBegin") Is DBNull.Value Then
                            _DateBegin = Date.Today
                        Else
                            _DateBegin = CDate(MyReaderToVoyage("DateBegin"))
                        End If
                        If MyReaderToVoyage("DateEnd") Is DBNull.Value Then
                            _DateEnd = Date.Today
                        Else
                            _DateEnd = CDate(MyReaderToVoyage("DateEnd"))
                        End If
                        If MyReaderToVoyage("HourBegin") Is DBNull.Value Then
                            _HourBegin = ""
                        Else
                            _HourBegin = MyReaderToVoyage("HourBegin").ToString
                        End If
                        If MyReaderToVoyage("HourEnd") Is DBNull.Value Then
                            _HourEnd = ""
                        Else
                            _HourEnd = MyReaderToVoyage("HourEnd").ToString
                        End If
                        If MyReaderToVoyage("PlaceBegin") Is DBNull.Value Then
                            _PlaceBegin = ""
                        Else
                            _PlaceBegin = MyReaderToVoyage("PlaceBegin").ToString
                        End If
                        If MyReaderToVoyage("PlaceEnd") Is DBNull.Value Then
                            _PlaceEnd = ""
                        Else
                            _PlaceEnd = MyReaderToVoyage("PlaceEnd").ToString
                        End If
                        If MyReaderToVoyage("Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = MyReaderToVoyage("Remarks").ToString
                        End If
                        If MyReaderToVoyage("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(MyReaderToVoyage("IsDeleted"))
                        End If
                    Else
                        ' No match: every other field returns to its default while ItemStamp stays
                        ' as passed, so the object now stands for an unsaved voyage with that key.
                        _VoyageNo = ""
                        _VoyageOwner = "Owner"
                        _DateBegin = Date.Today
                        _DateEnd = Date.Today
                        _HourBegin = ""
                        _HourEnd = ""
                        _PlaceBegin = ""
                        _PlaceEnd = ""
                        _Remarks = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    MyReaderToVoyage.Close()
                    MyConnectionToVoyage.Close()
                Catch ex As Exception
                    MyConnectionToVoyage.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty ItemStamp discards the current identity and replaces it with a new GUID and
            ' defaults.
            _ItemStamp = System.Guid.NewGuid.ToString
            _VoyageNo = ""
            _VoyageOwner = "Owner"
            _DateBegin = Date.Today
            _DateEnd = Date.Today
            _HourBegin = ""
            _HourEnd = ""
            _PlaceBegin = ""
            _PlaceEnd = ""
            _Remarks = ""
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Loads by the pair VoyageNo and VoyageOwner instead of by key. The passed values are stored
    ''' first, so with an empty connection string the object keeps them together with its earlier
    ''' ItemStamp and other fields.
    ''' </summary>
    Public Sub LoadByNumber(VoyageNo As String, VoyageOwner As String, VesselConnectionString As String)
        If VoyageNo <> "" Then
            _VoyageNo = VoyageNo
            _VoyageOwner = VoyageOwner
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim MyConnToVoyage As String = ConnectionString
                Dim MyConnectionToVoyage As New SqlConnection(MyConnToVoyage)
                ' If several rows share the pair, only the first one the server returns is read;
                ' the query has no ORDER BY, so which row that is is not fixed.
                Dim MySelectQueryToVoyage As String = "SELECT * FROM Voyages WHERE VoyageNo=@VoyageNo AND VoyageOwner=@VoyageOwner"
                Dim MySqlCommandToVoyage As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
                MySqlCommandToVoyage.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
                MySqlCommandToVoyage.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)
                Try
                    MyConnectionToVoyage.Open()
                    Dim MyReaderToVoyage As SqlDataReader = MySqlCommandToVoyage.ExecuteReader
                    If MyReaderToVoyage.Read Then
                        ' The row's ItemStamp column is copied, so UpdateEdit and UpdateDelete act
                        ' on the key of the row that was found.
                        _ItemStamp = MyReaderToVoyage("ItemStamp").ToString
                        If MyReaderToVoyage("VoyageNo") Is DBNull.Value Then
                            _VoyageNo = ""
                        Else
                            _VoyageNo = MyReaderToVoyage("VoyageNo").ToString
                        End If
                        If MyReaderToVoyage("VoyageOwner") Is DBNull.Value Then
                            _VoyageOwner = "Owner"
                        Else
                            _VoyageOwner = MyReaderToVoyage("VoyageOwner").ToString
                        End If
                        If MyReaderToVoyage("DateBegin") Is DBNull.Value Then
                            _DateBegin = Date.Today
                        Else
                            _DateBegin = CDate(MyReaderToVoyage("DateBegin"))
                        End If
                        If MyReaderToVoyage("DateEnd") Is DBNull.Value Then
                            _DateEnd = Date.Today
                        Else
                            _DateEnd = CDate(MyReaderToVoyage("DateEnd"))
                        End If
                        If MyReaderToVoyage("HourBegin") Is DBNull.Value Then
                            _HourBegin = ""
                        Else
                            _HourBegin = MyReaderToVoyage("HourBegin").ToString
                        End If
                        If MyReaderToVoyage("HourEnd") Is DBNull.Value Then
                            _HourEnd = ""
                        Else
                            _HourEnd = MyReaderToVoyage("HourEnd").ToString
                        End If
                        If MyReaderToVoyage("PlaceBegin") Is DBNull.Value Then
                            _PlaceBegin = ""
                        Else
                            _PlaceBegin = MyReaderToVoyage("PlaceBegin").ToString
                        End If
                        If MyReaderToVoyage("PlaceEnd") Is DBNull.Value Then
                            _PlaceEnd = ""
                        Else
                            _PlaceEnd = MyReaderToVoyage("PlaceEnd").ToString
                        End If
                        If MyReaderToVoyage("Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = MyReaderToVoyage("Remarks").ToString
                        End If
                        If MyReaderToVoyage("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(MyReaderToVoyage("IsDeleted"))
                        End If
                    Else
                        ' No match: VoyageNo is reset to empty and VoyageOwner to "Owner", not to
                        ' the values searched for, and ItemStamp keeps its previous value.
                        _VoyageNo = ""
                        _VoyageOwner = "Owner"
                        _DateBegin = Date.Today
                        _DateEnd = Date.Today
                        _HourBegin = ""
                        _HourEnd = ""
                        _PlaceBegin = ""
                        _PlaceEnd = ""
                        _Remarks = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    MyReaderToVoyage.Close()
                    MyConnectionToVoyage.Close()
                Catch ex As Exception
                    MyConnectionToVoyage.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty VoyageNo: the object is reset to a new voyage with a fresh GUID, and the
            ' VoyageOwner argument is ignored.
            _ItemStamp = System.Guid.NewGuid.ToString
            _VoyageNo = ""
            _VoyageOwner = "Owner"
            _DateBegin = Date.Today
            _DateEnd = Date.Today
            _HourBegin = ""
            _HourEnd = ""
            _PlaceBegin = ""
            _PlaceEnd = ""
            _Remarks = ""
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts this voyage if no row has the same VoyageNo and VoyageOwner. Returns the row count
    ''' from the INSERT (normally 1), -1 when the pair already exists, -4 with no connection string,
    ''' and 0 after an exception, since nothing is assigned to the result on that path.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnToVoyage As String = ConnectionString
            Dim MyConnectionToVoyage As New SqlConnection(MyConnToVoyage)
            ' The duplicate check is by number and owner, not by ItemStamp, so through this method
            ' one voyage number can exist more than once only under different owners.
            Dim MySelectQueryToVoyage As String = "SELECT * FROM Voyages WHERE VoyageNo=@VoyageNo AND VoyageOwner=@VoyageOwner"
            Dim MySqlCommandToVoyage As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
            MySqlCommandToVoyage.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
            MySqlCommandToVoyage.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)
            Try
                MyConnectionToVoyage.Open()
                Dim MyReaderToVoyage As SqlDataReader = MySqlCommandToVoyage.ExecuteReader
                If Not MyReaderToVoyage.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection; a SqlConnection allows one open reader at a time unless multiple
                    ' active result sets are enabled in its connection string.
                    MyReaderToVoyage.Close()
                    ' The INSERT gives no column list, so the Voyages columns must be exactly
                    ' these eleven in this order: ItemStamp, VoyageNo, VoyageOwner, DateBegin,
                    ' DateEnd, HourBegin, HourEnd, PlaceBegin, PlaceEnd, Remarks, IsDeleted.
                    MySelectQueryToVoyage = "INSERT INTO Voyages VALUES (@ItemStamp, @VoyageNo, @VoyageOwner, @DateBegin, @DateEnd, @HourBegin, @HourEnd, @PlaceBegin, @PlaceEnd, @Remarks, @IsDeleted)"
                    Dim MySqlCommandToVoyage2 As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@PlaceBegin", _PlaceBegin)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@PlaceEnd", _PlaceEnd)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@Remarks", _Remarks)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim MyTrans As Integer = MySqlCommandToVoyage2.ExecuteNonQuery
                    ' The connection is closed before logging; the logger receives the connection
                    ' string, not this connection.
                    MyConnectionToVoyage.Close()
                    ' The log entry records this voyage's ItemStamp with code N and is built only
                    ' after the INSERT ran without an exception. An exception from the logger also
                    ' lands in the Catch, so the function would then return 0 although the row was
                    ' written. IsFromExport and SyncFileName are passed through unchanged.
                    Dim MyExportLogger As New clsExportLogger("_clsExVoyage", _ItemStamp, "N",
                                                              frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    MyExportLogger.UpdateNewEntry(IsFromExport)
                    UpdateNew = MyTrans
                    Exit Function
                Else
                    MyReaderToVoyage.Close()
                    MyConnectionToVoyage.Close()
                    ' The pair is already taken: nothing is written and no log entry is made.
                    UpdateNew = -1
                End If
            Catch ex As Exception
                MyConnectionToVoyage.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            UpdateNew = -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every column except IsDeleted in the row whose ItemStamp matches. Returns the
    ''' number of rows changed, -2 when no such row exists, -4 with no connection string, and 0
    ''' after an exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnToVoyage As String = ConnectionString
            Dim MyConnectionToVoyage As New SqlConnection(MyConnToVoyage)
            Dim MySelectQueryToVoyage As String = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
            Dim MySqlCommandToVoyage As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
            MySqlCommandToVoyage.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MyConnectionToVoyage.Open()
                Dim MyReaderToVoyage As SqlDataReader = MySqlCommandToVoyage.ExecuteReader
                If MyReaderToVoyage.Read Then
                    MyReaderToVoyage.Close()
                    ' ItemStamp appears in both SET and WHERE with the same value, so the key does
                    ' not change; unlike UpdateNew, this does not check whether another row
                    ' already has the same VoyageNo and VoyageOwner.
                    MySelectQueryToVoyage = "UPDATE Voyages SET ItemStamp=@ItemStamp, VoyageNo=@VoyageNo, VoyageOwner=@VoyageOwner, DateBegin=@DateBegin, DateEnd=@DateEnd, HourBegin=@HourBegin, HourEnd=@HourEnd, PlaceBegin=@PlaceBegin, PlaceEnd=@PlaceEnd, Remarks=@Remarks WHERE ItemStamp=@ItemStamp"
                    Dim MySqlCommandToVoyage2 As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@PlaceBegin", _PlaceBegin)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@PlaceEnd", _PlaceEnd)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@Remarks", _Remarks)
                    Dim MyTrans As Integer = MySqlCommandToVoyage2.ExecuteNonQuery
                    MyConnectionToVoyage.Close()
                    ' Logged with code E after the update, with the same key and pass-through
                    ' values as in UpdateNew.
                    Dim MyExportLogger As New clsExportLogger("_clsExVoyage", _ItemStamp, "E",
                                                              frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    MyExportLogger.UpdateNewEntry(IsFromExport)
                    UpdateEdit = MyTrans
                    Exit Function
                Else
                    MyReaderToVoyage.Close()
                    MyConnectionToVoyage.Close()
                    UpdateEdit = -2
                End If
            Catch ex As Exception
                MyConnectionToVoyage.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            UpdateEdit = -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: sets IsDeleted in the row whose ItemStamp matches and leaves the row in the
    ''' table. Returns the rows changed, -3 when no such row exists, -4 with no connection string,
    ''' and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnToVoyage As String = ConnectionString
            Dim MyConnectionToVoyage As New SqlConnection(MyConnToVoyage)
            Dim MySelectQueryToVoyage As String = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
            Dim MySqlCommandToVoyage As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
            MySqlCommandToVoyage.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MyConnectionToVoyage.Open()
                Dim MyReaderToVoyage As SqlDataReader = MySqlCommandToVoyage.ExecuteReader
                If MyReaderToVoyage.Read Then
                    MyReaderToVoyage.Close()
                    MySelectQueryToVoyage = "UPDATE Voyages SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim MySqlCommandToVoyage2 As New SqlCommand(MySelectQueryToVoyage, MyConnectionToVoyage)
                    ' The field is set to True before the command runs, so the object reads as
                    ' deleted even if the UPDATE then throws.
                    _IsDeleted = True
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MySqlCommandToVoyage2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim MyTrans As Integer = MySqlCommandToVoyage2.ExecuteNonQuery
                    MyConnectionToVoyage.Close()
                    ' Logged with code D, in the same way the other two write methods log N and E.
                    Dim MyExportLogger As New clsExportLogger("_clsExVoyage", _ItemStamp, "D",
                                                              frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    MyExportLogger.UpdateNewEntry(IsFromExport)
                    UpdateDelete = MyTrans
                    Exit Function
                Else
                    MyReaderToVoyage.Close()
                    MyConnectionToVoyage.Close()
                    ' No row has this ItemStamp, so nothing is marked and no log entry is made.
                    UpdateDelete = -3
                End If
            Catch ex As Exception
                MyConnectionToVoyage.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            UpdateDelete = -4
        End If
    End Function

    ''' <summary>
    ''' Dispose only sets this flag; connections are locals of each method, so no field holds one
    ''' for Dispose to release.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' A second call changes nothing, since Dispose(disposing) skips its body once disposedValue is
    ''' True.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
