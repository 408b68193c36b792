' Keeps rows of the MATransferLocations SQL Server table in step with in-memory objects: a single
' location object and a bindable list of them. A location is loaded by its item stamp, changed
' through its properties, and written back through one of four update methods: insert, edit, soft
' delete or physical delete. Every database call opens and closes its own connection from the
' connection string the object or caller holds. The update methods first SELECT by stamp to decide
' whether the write applies, then return either the ExecuteNonQuery row count or a negative status
' code. The list constructors build one location per row and give each the connection string, so
' any item can be saved on its own later.
Imports System.ComponentModel
Imports DevExpress.Data.Helpers
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

''' <summary>
''' One row of MATransferLocations, keyed by ItemStamp. Its fields mirror the TRL_ columns one to
''' one, and VesselsConnectionString is the only state that is not stored in the table.
''' </summary>
Public Class clsMATransferLocation
    Implements IDisposable

    ''' <summary>
    ''' Row key matched against TRL_ItemStamp by every SELECT, UPDATE and DELETE below. New objects
    ''' get a GUID string, so two unsaved objects never share a key.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Soft-delete flag. The list queries and IsTransferLocation filter on the matching column
    ''' being 'False', so a location flagged here drops out of them while its row stays in the
    ''' table.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Private _LocationVesselName As String
    Public Property LocationVesselName() As String
        Get
            Return _LocationVesselName
        End Get
        Set(ByVal value As String)
            _LocationVesselName = value
        End Set
    End Property

    Private _LocationVesselDepartment As String
    Public Property LocationVesselDepartment() As String
        Get
            Return _LocationVesselDepartment
        End Get
        Set(ByVal value As String)
            _LocationVesselDepartment = value
        End Set
    End Property

    Private _Remarks As String
    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property

    Private _DateModified As Date
    Public Property DateModified() As Date
        Get
            Return _DateModified
        End Get
        Set(ByVal value As Date)
            _DateModified = value
        End Set
    End Property

    ''' <summary>
    ''' Every database method returns early or does nothing when this is empty. UpdateNew,
    ''' UpdateEdit, UpdateDelete and UpdateRemove report that case as -4.
    ''' </summary>
    Private _VesselsConnectionString As String
    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an unsaved location with a fresh stamp and blank text fields. The list constructors
    ''' also call it and then overwrite every field from the reader.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        _IsDeleted = False
        _LocationVesselName = ""
        _LocationVesselDepartment = ""
        _Remarks = ""
        _DateModified = DateTime.Now
        ' Only the whole-millisecond part is subtracted, so the value is rounded down toward the
        ' second. Example: 10:15:30.456 becomes 10:15:30.000, though sub-millisecond ticks of
        ' Date.Now are left in place.
        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
        _VesselsConnectionString = VesselsConnectionString
    End Sub

    ''' <summary>
    ''' Loads a location by stamp. An empty stamp makes a new unsaved location with a GUID. A stamp
    ''' with no matching row, or an empty connection string, keeps the given stamp with blank
    ''' fields, so a later UpdateNew inserts under exactly that stamp.
    ''' </summary>
    Public Sub New(ByVal LocationItemStamp As String, ByVal VesselsConnectionString As String)
        If LocationItemStamp <> "" Then
            _ItemStamp = LocationItemStamp
            _VesselsConnectionString = VesselsConnectionString
            ' Without a connection string no lookup is attempted, and the object falls to the
            ' blank-field branch near the end of this block.
            If _VesselsConnectionString <> "" Then
                Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
                Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
                cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
                Try
                    cnVSL.Open()
                    Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                    ' Only the first matching row is read. Each column is checked for DBNull so
                    ' that text fields become "" and the flag becomes False rather than failing
                    ' the conversion.
                    If drVSL.Read = True Then
                        If drVSL("TRL_ItemStamp") Is System.DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = drVSL("TRL_ItemStamp").ToString
                        End If
                        If drVSL("TRL_IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' The column value is assigned straight to the Boolean field. This
                            ' relies on the column holding a bit or another value VB can convert
                            ' implicitly.
                            _IsDeleted = drVSL("TRL_IsDeleted")
                        End If
                        If drVSL("TRL_LocationVesselName") Is System.DBNull.Value Then
                            _LocationVesselName = ""
                        Else
                            _LocationVesselName = drVSL("TRL_LocationVesselName").ToString
                        End If
                        If drVSL("TRL_LocationVesselDepartment") Is System.DBNull.Value Then
                            _LocationVesselDepartment = ""
                        Else
                            _LocationVesselDepartment = drVSL("TRL_LocationVesselDepartment").ToString
                        End If
                        If drVSL("TRL_Remarks") Is System.DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = drVSL("TRL_Remarks").ToString
                        End If
                        ' A NULL modification date is replaced by the current time, rounded down
                        ' to the second in the same way as in the other constructor.
                        If drVSL("TRL_DateModified") Is System.DBNull.Value Then
                            _DateModified = Date.Now
                            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                        Else
                            _DateModified = drVSL("TRL_DateModified")
                        End If
                    Else
                        ' No row has this stamp: the stamp is kept and the remaining fields are
                        ' blanked, just as for a brand-new object.
                        _IsDeleted = False
                        _LocationVesselName = ""
                        _LocationVesselDepartment = ""
                        _Remarks = ""
                        _DateModified = Date.Now
                        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    End If
                    ' The reader is closed before the connection. On the success path nothing else
                    ' releases either of them.
                    drVSL.Close()
                    cnVSL.Close()
                Catch ex As Exception
                    ' On any error the connection is closed and the message is shown, but the
                    ' constructor still completes. Fields assigned before the failure keep their
                    ' values, and the rest keep their type defaults, such as Nothing for strings.
                    cnVSL.Close()
                    Global.DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATransferLocation_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' No connection string was given, so the object is built from the stamp alone with
                ' blank values.
                _IsDeleted = False
                _LocationVesselName = ""
                _LocationVesselDepartment = ""
                _Remarks = ""
                _DateModified = Date.Now
                _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
            End If
        Else
            ' Empty stamp: the result behaves like the single-argument constructor, with a fresh
            ' GUID and the current time.
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _LocationVesselName = ""
            _LocationVesselDepartment = ""
            _Remarks = ""
            _DateModified = Date.Now
            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
            _VesselsConnectionString = VesselsConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Reloads this object in place from the row with the given stamp, using the connection string
    ''' already stored on the object rather than taking one as an argument. Branch by branch it
    ''' follows the two-argument constructor, including keeping the given stamp with blank fields
    ''' when no row matches.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal LocationItemStamp As String)
        If LocationItemStamp <> "" Then
            _ItemStamp = LocationItemStamp
            ' The lookup depends on VesselsConnectionString having been set beforehand, by a
            ' constructor or through the property.
            If _VesselsConnectionString <> "" Then
                Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
                Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
                cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
                Try
                    cnVSL.Open()
                    Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                    If drVSL.Read = True Then
                        If drVSL("TRL_ItemStamp") Is System.DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = drVSL("TRL_ItemStamp").ToString
                        End If
                        If drVSL("TRL_IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = drVSL("TRL_IsDeleted")
                        End If
                        If drVSL("TRL_LocationVesselName") Is System.DBNull.Value Then
                            _LocationVesselName = ""
                        Else
                            _LocationVesselName = drVSL("TRL_LocationVesselName").ToString
                        End If
                        If drVSL("TRL_LocationVesselDepartment") Is System.DBNull.Value Then
                            _LocationVesselDepartment = ""
                        Else
                            _LocationVesselDepartment = drVSL("TRL_LocationVesselDepartment").ToString
                        End If
                        If drVSL("TRL_Remarks") Is System.DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = drVSL("TRL_Remarks").ToString
                        End If
                        If drVSL("TRL_DateModified") Is System.DBNull.Value Then
                            _DateModified = Date.Now
                            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                        Else
                            _DateModified = drVSL("TRL_DateModified")
                        End If
                    Else
                        _IsDeleted = False
                        _LocationVesselName = ""
                        _LocationVesselDepartment = ""
                        _Remarks = ""
                        _DateModified = Date.Now
                        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    End If
                    drVSL.Close()
                    cnVSL.Close()
                Catch ex As Exception
                    cnVSL.Close()
                    Global.DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATransferLocation_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                _IsDeleted = False
                _LocationVesselName = ""
                _LocationVesselDepartment = ""
                _Remarks = ""
                _DateModified = Date.Now
                _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                _VesselsConnectionString = VesselsConnectionString
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _LocationVesselName = ""
            _LocationVesselDepartment = ""
            _Remarks = ""
            _DateModified = Date.Now
            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
            _VesselsConnectionString = VesselsConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Reports whether any non-deleted row has the same vessel name and department as this object.
    ''' The item stamp is ignored, so a match may be this very row once it has been saved.
    ''' </summary>
    Public Function IsTransferLocation() As Boolean
        Dim Status As Boolean = False
        If _VesselsConnectionString <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
            ' TRL_IsDeleted is compared with the string 'False', which SQL Server converts when
            ' the column is bit.
            Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_LocationVesselName=@TRL_LocationVesselName AND TRL_LocationVesselDepartment=@TRL_LocationVesselDepartment AND TRL_IsDeleted='False'", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_LocationVesselName", _LocationVesselName)
            cmVSL.Parameters.AddWithValue("@TRL_LocationVesselDepartment", _LocationVesselDepartment)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                ' Any number of matching rows, whether one or more, gives True, and zero rows
                ' leave False.
                Do While drVSL.Read
                    Status = True
                Loop
                drVSL.Close()
                cnVSL.Close()
            Catch ex As Exception
                ' Errors are swallowed: a failed query reads as "not a transfer location", and no
                ' message is shown.
                cnVSL.Close()
            End Try
        End If
        Return Status
    End Function

    ''' <summary>
    ''' Inserts this object as a new row. The return value is the ExecuteNonQuery count, normally 1;
    ''' -1 means a row with this stamp already exists, and -4 means there is no connection string.
    ''' </summary>
    Public Function UpdateNew() As Integer

        If _VesselsConnectionString <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
            Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                ' The existence check and the INSERT are two separate commands on one connection,
                ' and no transaction spans them.
                If drVSL.Read = False Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, unless multiple active result sets are enabled.
                    drVSL.Close()
                    ' VALUES is positional, so the table's columns must be exactly these six, in
                    ' this order.
                    cmVSL = New SqlClient.SqlCommand("INSERT INTO MATransferLocations VALUES (@TRL_ItemStamp, @TRL_IsDeleted, @TRL_LocationVesselName, @TRL_LocationVesselDepartment, @TRL_Remarks, @TRL_DateModified)", cnVSL)
                    cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
                    cmVSL.Parameters.AddWithValue("@TRL_IsDeleted", _IsDeleted)
                    cmVSL.Parameters.AddWithValue("@TRL_LocationVesselName", _LocationVesselName)
                    cmVSL.Parameters.AddWithValue("@TRL_LocationVesselDepartment", _LocationVesselDepartment)
                    cmVSL.Parameters.AddWithValue("@TRL_Remarks", _Remarks)
                    ' The stored date is rounded down to the whole second before it is written, so
                    ' the in-memory value matches what is saved.
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    cmVSL.Parameters.AddWithValue("@TRL_DateModified", _DateModified)
                    Dim ReturnedCode As Integer = cmVSL.ExecuteNonQuery
                    cnVSL.Close()
                    Return ReturnedCode
                Else
                    cnVSL.Close()
                    Return -1
                End If
            Catch ex As Exception
                cnVSL.Close()
                Global.DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATransferLocation_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If


    End Function

    ''' <summary>
    ''' Writes the name, department, remarks and date of an existing row. The return is the affected
    ''' row count, -2 when the stamp is not found, and -4 without a connection string.
    ''' </summary>
    Public Function UpdateEdit() As Integer
        If _VesselsConnectionString <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
            Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                If drVSL.Read = True Then
                    drVSL.Close()
                    ' TRL_IsDeleted is not part of this SET list, so editing never changes the
                    ' deleted state; only UpdateDelete does that.
                    cmVSL = New SqlClient.SqlCommand("UPDATE MATransferLocations SET TRL_ItemStamp=@TRL_ItemStamp, TRL_LocationVesselName=@TRL_LocationVesselName, TRL_LocationVesselDepartment=@TRL_LocationVesselDepartment, TRL_Remarks=@TRL_Remarks, TRL_DateModified=@TRL_DateModified WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
                    cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
                    cmVSL.Parameters.AddWithValue("@TRL_LocationVesselName", _LocationVesselName)
                    cmVSL.Parameters.AddWithValue("@TRL_LocationVesselDepartment", _LocationVesselDepartment)
                    cmVSL.Parameters.AddWithValue("@TRL_Remarks", _Remarks)
                    ' DateModified is written as it stands after rounding and is not refreshed
                    ' here. Callers that want the current time must set the property before
                    ' calling.
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    cmVSL.Parameters.AddWithValue("@TRL_DateModified", _DateModified)
                    Dim ReturnedCode As Integer = cmVSL.ExecuteNonQuery
                    cnVSL.Close()
                    Return ReturnedCode
                Else
                    cnVSL.Close()
                    Return -2
                End If
            Catch ex As Exception
                cnVSL.Close()
                Global.DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATransferLocation_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: sets the row's deleted flag to True and writes DateModified, leaving the row in
    ''' the table. The return is the affected row count, -3 when the stamp is not found, and -4
    ''' without a connection string.
    ''' </summary>
    Public Function UpdateDelete() As Integer
        If _VesselsConnectionString <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
            Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                If drVSL.Read = True Then
                    drVSL.Close()
                    cmVSL = New SqlClient.SqlCommand("UPDATE MATransferLocations SET TRL_IsDeleted=@TRL_IsDeleted, TRL_DateModified=@TRL_DateModified WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
                    ' The in-memory flag is set only after the UPDATE has run.
                    cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
                    ' The literal True is sent regardless of the current value of IsDeleted.
                    cmVSL.Parameters.AddWithValue("@TRL_IsDeleted", True)
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    cmVSL.Parameters.AddWithValue("@TRL_DateModified", _DateModified)
                    Dim ReturnedCode As Integer = cmVSL.ExecuteNonQuery
                    _IsDeleted = True
                    cnVSL.Close()
                    Return ReturnedCode
                Else
                    cnVSL.Close()
                    Return -3
                End If
            Catch ex As Exception
                cnVSL.Close()
                Global.DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATransferLocation_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Physically deletes the row with this stamp. The return is the affected row count, -3 when
    ''' the stamp is not found (the same code UpdateDelete uses), and -4 without a connection
    ''' string. The in-memory object is left unchanged.
    ''' </summary>
    Public Function UpdateRemove() As Integer
        If _VesselsConnectionString <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(_VesselsConnectionString)
            Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                If drVSL.Read = True Then
                    drVSL.Close()
                    ' DELETE without FROM is accepted by SQL Server, and the statement removes
                    ' every row sharing this stamp.
                    cmVSL = New SqlClient.SqlCommand("DELETE MATransferLocations WHERE TRL_ItemStamp=@TRL_ItemStamp", cnVSL)
                    cmVSL.Parameters.AddWithValue("@TRL_ItemStamp", _ItemStamp)
                    Dim ReturnedCode As Integer = cmVSL.ExecuteNonQuery
                    cnVSL.Close()
                    Return ReturnedCode
                Else
                    cnVSL.Close()
                    Return -3
                End If
            Catch ex As Exception
                cnVSL.Close()
                Global.DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATransferLocations_UpdateRemove", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that disposal happened. The class holds no connection or reader between
        ' calls, so there is nothing else to release.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ''' <summary>
    ''' Part of the standard dispose pattern. Because there is no finalizer, SuppressFinalize has no
    ''' further effect here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

''' <summary>
''' Bindable collection of locations, filled by its constructors. Because it derives from
''' BindingList, list-change notifications are raised as items are added and removed.
''' </summary>
Public Class clsMATransferLocationList
    Inherits BindingList(Of clsMATransferLocation)
    Implements IDisposable

    ''' <summary>
    ''' Empty list with no database access. Items can be added by hand.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loads every location ordered by vessel name and then department. With WithDeleted True,
    ''' soft-deleted rows are included; with False, only rows whose flag is 'False' are loaded.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String, ByVal WithDeleted As Boolean)
        Dim OpenStatus As Boolean = True
        If VesselsConnectionString <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(VesselsConnectionString)
            Dim SQL As String = ""
            Select Case WithDeleted
                Case True
                    If WithDeleted = OpenStatus Then
                        SQL = "SELECT * FROM MATransferLocations ORDER BY TRL_LocationVesselName ASC, TRL_LocationVesselDepartment ASC"
                    End If
                Case False
                    SQL = "SELECT * FROM MATransferLocations WHERE TRL_IsDeleted='False' ORDER BY TRL_LocationVesselName ASC, TRL_LocationVesselDepartment ASC"
            End Select
            ' With an empty connection string no query runs and the list stays empty.
            Dim cmVSL As New SqlClient.SqlCommand(SQL, cnVSL)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                Do While drVSL.Read
                    ' Each item is built with the connection string first, so its Update methods
                    ' work afterwards. Its generated stamp and date are then replaced by the row's
                    ' values.
                    Dim LocationItem As New clsMATransferLocation(VesselsConnectionString)
                    LocationItem.ItemStamp = drVSL("TRL_ItemStamp").ToString
                    ' Unlike the single-row loader, these assignments have no DBNull checks.
                    LocationItem.IsDeleted = drVSL("TRL_IsDeleted")
                    LocationItem.LocationVesselName = drVSL("TRL_LocationVesselName").ToString
                    LocationItem.LocationVesselDepartment = drVSL("TRL_LocationVesselDepartment").ToString
                    LocationItem.Remarks = drVSL("TRL_Remarks").ToString
                    LocationItem.DateModified = drVSL("TRL_DateModified")
                    ' Rows are added in query order, so the list keeps the name-then-department
                    ' sort.
                    Me.Add(LocationItem)
                Loop
                drVSL.Close()
                cnVSL.Close()
            Catch ex As Exception
                ' Any error stops loading silently. Rows read before the failure stay in the list,
                ' and no message is shown.
                cnVSL.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads only the non-deleted locations of one vessel, ordered by department. It needs both a
    ''' connection string and a non-empty vessel name, and otherwise leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String, ByVal ForVesselName As String)
        If VesselsConnectionString <> "" AndAlso ForVesselName <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(VesselsConnectionString)
            Dim cmVSL As New SqlClient.SqlCommand("SELECT * FROM MATransferLocations WHERE TRL_LocationVesselName=@TRL_LocationVesselName AND TRL_IsDeleted='False' ORDER BY TRL_LocationVesselName ASC, TRL_LocationVesselDepartment ASC", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_LocationVesselName", ForVesselName)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                Do While drVSL.Read
                    Dim LocationItem As New clsMATransferLocation(VesselsConnectionString)
                    LocationItem.ItemStamp = drVSL("TRL_ItemStamp").ToString
                    LocationItem.IsDeleted = drVSL("TRL_IsDeleted")
                    LocationItem.LocationVesselName = drVSL("TRL_LocationVesselName").ToString
                    LocationItem.LocationVesselDepartment = drVSL("TRL_LocationVesselDepartment").ToString
                    LocationItem.Remarks = drVSL("TRL_Remarks").ToString
                    LocationItem.DateModified = drVSL("TRL_DateModified")
                    Me.Add(LocationItem)
                Loop
                drVSL.Close()
                cnVSL.Close()
            Catch ex As Exception
                cnVSL.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the distinct names of vessels that have at least one non-deleted location, sorted
    ''' and excluding ExceptVesselName. It does not read the list's own items, and it returns an
    ''' empty ArrayList when DistinctVessels is False, the connection string is empty, or the query
    ''' fails.
    ''' </summary>
    Public Function GetVesselsNames(ByVal DistinctVessels As Boolean, ByVal ExceptVesselName As String, ByVal VesselsConnectionString As String) As ArrayList
        Dim ConstraintsList As New ArrayList
        If VesselsConnectionString <> "" AndAlso DistinctVessels = True Then
            Dim cnVSL As New SqlClient.SqlConnection(VesselsConnectionString)
            ' DISTINCT collapses a vessel with several departments into one entry. For example,
            ' rows (A, Deck), (A, Engine) and (B, Deck) with ExceptVesselName B give the list [A].
            Dim cmVSL As New SqlClient.SqlCommand("SELECT DISTINCT TRL_LocationVesselName FROM MATransferLocations WHERE TRL_IsDeleted='False' AND TRL_LocationVesselName<>@TRL_LocationVesselName ORDER BY TRL_LocationVesselName ASC", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_LocationVesselName", ExceptVesselName)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                Do While drVSL.Read
                    ConstraintsList.Add(drVSL("TRL_LocationVesselName").ToString)
                Loop
                drVSL.Close()
                cnVSL.Close()
            Catch ex As Exception
                cnVSL.Close()
            End Try
        End If
        Return ConstraintsList
    End Function

    ''' <summary>
    ''' Returns the department names of one vessel's non-deleted locations, sorted. There is no
    ''' DISTINCT, so repeated department values are returned as often as they occur. Failures and
    ''' empty inputs give an empty ArrayList.
    ''' </summary>
    Public Function GetDepartmentsNames(ByVal VesselsConnectionString As String, ByVal ForVesselName As String) As ArrayList
        Dim ConstraintsList As New ArrayList
        If VesselsConnectionString <> "" AndAlso ForVesselName <> "" Then
            Dim cnVSL As New SqlClient.SqlConnection(VesselsConnectionString)
            Dim cmVSL As New SqlClient.SqlCommand("SELECT TRL_LocationVesselDepartment FROM MATransferLocations WHERE TRL_LocationVesselName=@TRL_LocationVesselName AND TRL_IsDeleted='False' ORDER BY TRL_LocationVesselName ASC, TRL_LocationVesselDepartment ASC", cnVSL)
            cmVSL.Parameters.AddWithValue("@TRL_LocationVesselName", ForVesselName)
            Try
                cnVSL.Open()
                Dim drVSL As SqlClient.SqlDataReader = cmVSL.ExecuteReader
                Do While drVSL.Read
                    ConstraintsList.Add(drVSL("TRL_LocationVesselDepartment").ToString)
                Loop
                drVSL.Close()
                cnVSL.Close()
            Catch ex As Exception
                cnVSL.Close()
            End Try
        End If
        Return ConstraintsList
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Like the item class, this only sets the flag. Items already in the list are not
        ' disposed.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
