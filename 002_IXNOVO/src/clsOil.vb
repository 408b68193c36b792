' Holds one row of the Oils table in memory, keyed by a string stamp, and reads and writes it
' through SQL Server using soft deletion. An instance is either built new with a GUID stamp, or
' filled from the matching row by the loading constructor or by Load. UpdateNew inserts only when
' no row already has the same OilName, UpdateEdit rewrites name, description, Refers and group for
' the row with the stamp, and UpdateDelete sets IsDeleted instead of removing the row. Each
' successful write creates a clsExportLogger with a change code and the stamp, and an empty
' ConnectionString stops all database access.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsOil
    Implements IDisposable

    'Class Property Variables
    Private _ItemStamp As String
    Private _OilName As String
    Private _OilDescription As String
    Private _Refers As Boolean
    Private _OilGroup As String
    ''' <summary>
    ''' Soft-delete flag. Only UpdateDelete writes it to an existing row; UpdateEdit leaves the
    ''' column unchanged.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _ConnectionString As String

    'Class Public Properties
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property OilName As String
        Get
            Return _OilName
        End Get
        Set(ByVal value As String)
            _OilName = value
        End Set
    End Property
    Public Property OilDescription As String
        Get
            Return _OilDescription
        End Get
        Set(ByVal value As String)
            _OilDescription = value
        End Set
    End Property
    Public Property Refers As Boolean
        Get
            Return _Refers
        End Get
        Set(ByVal value As Boolean)
            _Refers = value
        End Set
    End Property
    Public Property OilGroup As String
        Get
            Return _OilGroup
        End Get
        Set(ByVal value As String)
            _OilGroup = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    'Class New Sub
    Public Sub New(ByVal VesselConnectionString As String) ' New Parameter
        ' A new GUID stamp plus empty and False defaults give a record that UpdateNew can insert
        ' once a name is set.
        _ItemStamp = Guid.NewGuid.ToString
        _OilName = ""
        _OilDescription = ""
        _Refers = False
        _OilGroup = ""
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Calls with three string arguments resolve here. The record gets the given name and a newly
    ''' generated GUID stamp, ready for UpdateNew.
    ''' </summary>
    Public Sub New(ByVal OilName As String, ByVal VesselConnectionString As String, ByVal ItemStamp As String)
        _ItemStamp = Guid.NewGuid.ToString
        _OilName = OilName
        _OilDescription = ""
        _Refers = False
        _OilGroup = ""
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Calls with two arguments land here. An empty stamp gives a fresh record, while a non-empty
    ''' stamp is kept even when no row matches it.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False) ' Load if exists
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If Not ConnectionString = "" Then
                Dim VesselSQLConnection As New SqlConnection(_ConnectionString)
                Dim VesselSQLCommand As SqlCommand
                Dim VesselSQLString As String
                VesselSQLString = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
                VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
                VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselSQLConnection.Open()
                    Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                    ' NULL text columns become "" and NULL flag columns become False, so the
                    ' properties never return DBNull.
                    If VesselReader.Read = True Then
                        If VesselReader.Item("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = VesselReader.Item("OilName").ToString
                        End If
                        If VesselReader.Item("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = VesselReader.Item("OilDescription").ToString
                        End If
                        If VesselReader.Item("Refers") Is DBNull.Value Then
                            _Refers = False
                        Else
                            ' The column value is converted to Boolean implicitly; a value that
                            ' cannot convert raises an exception and reaches the Catch.
                            _Refers = VesselReader.Item("Refers")
                        End If
                        If VesselReader.Item("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = VesselReader.Item("OilGroup").ToString
                        End If
                        If VesselReader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = VesselReader.Item("IsDeleted")
                        End If
                    Else
                        ' No row for the stamp: the given stamp is kept and every other field
                        ' takes the same defaults as a new record.
                        _OilName = ""
                        _OilDescription = ""
                        _Refers = False
                        _OilGroup = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString

                    End If
                    VesselReader.Close()
                    VesselSQLConnection.Close()
                Catch ex As Exception
                    ' On an error, fields read before the failure keep their values and the rest
                    ' stay at type defaults; the caller still receives an object.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                Finally
                    ' Finally runs even after the Return in the Catch, so the connection is
                    ' disposed on the found, not-found and error paths alike.
                    VesselSQLConnection.Dispose()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _OilName = ""
            _OilDescription = ""
            _Refers = False
            _OilGroup = ""
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Refills this existing instance the same way as the loading constructor. On an error the
    ''' fields are not reset, so values from an earlier load or from the failed read can remain.
    ''' </summary>
    Public Shadows Sub Load(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If Not ConnectionString = "" Then
                Dim VesselSQLConnection As New SqlConnection(ConnectionString)
                Dim VesselSQLCommand As SqlCommand
                Dim VesselSQLString As String
                VesselSQLString = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
                VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
                VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselSQLConnection.Open()
                    Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                    If VesselReader.Read = True Then
                        If VesselReader.Item("OilName") Is DBNull.Value Then
                            _OilName = ""
                        Else
                            _OilName = VesselReader.Item("OilName").ToString
                        End If
                        If VesselReader.Item("OilDescription") Is DBNull.Value Then
                            _OilDescription = ""
                        Else
                            _OilDescription = VesselReader.Item("OilDescription").ToString
                        End If
                        If VesselReader.Item("Refers") Is DBNull.Value Then
                            _Refers = False
                        Else
                            _Refers = VesselReader.Item("Refers")
                        End If
                        If VesselReader.Item("OilGroup") Is DBNull.Value Then
                            _OilGroup = ""
                        Else
                            _OilGroup = VesselReader.Item("OilGroup").ToString
                        End If
                        If VesselReader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = VesselReader.Item("IsDeleted")
                        End If
                    Else
                        _OilName = ""
                        _OilDescription = ""
                        _Refers = False
                        _OilGroup = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    VesselReader.Close()
                    VesselSQLConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                Finally
                    VesselSQLConnection.Dispose()
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _OilName = ""
            _OilDescription = ""
            _Refers = False
            _OilGroup = ""
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts the record unless a row with the same OilName exists under any stamp. It returns the
    ''' rows affected (1 normally), -1 for a duplicate name, 0 after an error shown in a message
    ''' box, and -4 when the connection string is empty.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then

            Dim VesselSQLConnection As New SqlConnection(ConnectionString)
            Dim VesselSQLCommand As SqlCommand
            Dim VesselSQLString As String

            ' The query has no IsDeleted filter, so a name held only by a soft-deleted row still
            ' counts as taken and gives -1.
            VesselSQLString = "SELECT * FROM Oils WHERE OilName=@OilName"
            VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
            VesselSQLCommand.Parameters.AddWithValue("@OilName", _OilName)

            Try
                VesselSQLConnection.Open()
                Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                If Not VesselReader.Read = True Then
                    VesselReader.Close()

                    ' No column list is given, so the Oils table must have exactly these six
                    ' columns in this order.
                    VesselSQLString = "INSERT INTO Oils VALUES (@ItemStamp, @OilName, @OilDescription, @Refers, @OilGroup, @IsDeleted)"
                    Dim VesselSQLCom As New SqlCommand(VesselSQLString, VesselSQLConnection)
                    VesselSQLCom.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@OilName", _OilName)
                    VesselSQLCom.Parameters.AddWithValue("@OilDescription", _OilDescription)
                    VesselSQLCom.Parameters.AddWithValue("@Refers", _Refers)
                    VesselSQLCom.Parameters.AddWithValue("@OilGroup", _OilGroup)
                    VesselSQLCom.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ' ExecuteNonQuery returns the affected row count, so this is 1 after one
                    ' insert, not a key value.
                    Dim idOfInsertedRecord As Integer = VesselSQLCom.ExecuteNonQuery()
                    VesselSQLConnection.Close()

                    ' Logged with code "N" only after a successful insert; an exception from the
                    ' logger is caught below and turns the result into 0.
                    Dim clsExpLogger As New clsExportLogger("_clsExOil", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    clsExpLogger.UpdateNewEntry(IsFromExport)

                    Return idOfInsertedRecord
                End If
                VesselReader.Close()
                VesselSQLConnection.Close()

                Return -1
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            Finally
                VesselSQLConnection.Dispose()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites the editable columns of the row with this stamp. It returns the rows affected, -2
    ''' when no row has the stamp, 0 after an error, and -4 when the connection string is empty.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then

            Dim VesselSQLConnection As New SqlConnection(ConnectionString)
            Dim VesselSQLCommand As SqlCommand
            Dim VesselSQLString As String

            VesselSQLString = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
            VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
            VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                VesselSQLConnection.Open()
                Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                If VesselReader.Read = True Then
                    VesselReader.Close()

                    ' IsDeleted is absent from SET, so saving an instance whose flag is False over
                    ' a soft-deleted row leaves that row deleted.
                    VesselSQLString = "UPDATE Oils SET ItemStamp=@ItemStamp, OilName=@OilName, OilDescription=@OilDescription, Refers=@Refers, OilGroup=@OilGroup WHERE ItemStamp=@ItemStamp"
                    Dim VesselSQLCom As New SqlCommand(VesselSQLString, VesselSQLConnection)
                    VesselSQLCom.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@OilName", _OilName)
                    VesselSQLCom.Parameters.AddWithValue("@OilDescription", _OilDescription)
                    VesselSQLCom.Parameters.AddWithValue("@Refers", _Refers)
                    VesselSQLCom.Parameters.AddWithValue("@OilGroup", _OilGroup)
                    Dim NumberOfRowsAffected As Integer = VesselSQLCom.ExecuteNonQuery
                    VesselSQLConnection.Close()

                    Dim clsExpLogger As New clsExportLogger("_clsExOil", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    clsExpLogger.UpdateNewEntry(IsFromExport)

                    Return NumberOfRowsAffected
                End If
                VesselReader.Close()
                VesselSQLConnection.Close()

                Return -2
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            Finally
                VesselSQLConnection.Dispose()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row with this stamp by setting IsDeleted. It returns the rows affected, -3
    ''' when no row has the stamp, 0 after an error, and -4 when the connection string is empty.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then

            Dim VesselSQLConnection As New SqlConnection(ConnectionString)
            Dim VesselSQLCommand As SqlCommand
            Dim VesselSQLString As String

            VesselSQLString = "SELECT * FROM Oils WHERE ItemStamp=@ItemStamp"
            VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
            VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                VesselSQLConnection.Open()
                Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                If VesselReader.Read = True Then
                    VesselReader.Close()

                    VesselSQLString = "UPDATE Oils SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim VesselSQLCom As New SqlCommand(VesselSQLString, VesselSQLConnection)
                    ' The flag is set in memory before the update runs, so it stays True even if
                    ' ExecuteNonQuery then throws and 0 is returned.
                    _IsDeleted = True

                    VesselSQLCom.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    Dim NumberOfRowsAffected As Integer = VesselSQLCom.ExecuteNonQuery
                    VesselSQLConnection.Close()

                    ' Logged with code "D" only after the update ran, and before the method
                    ' returns the row count.
                    Dim clsExpLogger As New clsExportLogger("_clsExOil", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    clsExpLogger.UpdateNewEntry(IsFromExport)

                    Return NumberOfRowsAffected
                End If
                VesselReader.Close()
                VesselSQLConnection.Close()

                Return -3
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            Finally
                VesselSQLConnection.Dispose()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Only sets disposedValue. Each method opens and disposes its own connection, so no
    ''' instance-level resource is held here.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub
    Private disposedValue As Boolean = False        ' To detect redundant calls
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
