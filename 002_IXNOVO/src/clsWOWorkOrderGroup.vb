' Maps rows of the WOWorkOrderGroups table to objects keyed by the WOG_ItemStamp text, and loads
' the non-deleted rows into a bindable list. A single group is filled by the stamp-taking
' constructor or by LoadByItemStamp, which both read the row by stamp and turn NULL columns into
' False or empty text. UpdateNew, UpdateEdit and UpdateDelete write the object back through the
' connection string it holds, each checking the row first and then recording the change with
' clsExportLogger under the letter N, E or D. Deleting only sets WOG_IsDeleted, and the list and
' name lookups hide such rows by filtering on 'False'. Database errors are shown in a message box
' and swallowed rather than thrown.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Holds one group's values in memory only; no connection is kept, as each method opens and closes
''' its own SqlConnection built from _ConnectionString.
''' </summary>
Public Class clsWOWorkOrderGroup : Implements IDisposable


    ''' <summary>
    ''' Key for every lookup, update and soft delete, and the id handed to the export logger; a new
    ''' group gets a fresh GUID string.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Soft-delete flag; UpdateNew writes it on insert and UpdateDelete sets it, while UpdateEdit
    ''' never writes it, so an edit cannot restore a deleted group.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _GroupTitle As String
    Private _Remarks As String
    ''' <summary>
    ''' When empty, every Update method returns -4 and the loaders skip the database entirely.
    ''' </summary>
    Private _ConnectionString As String

#Region "Properties"

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property GroupTitle() As String
        Get
            Return _GroupTitle
        End Get
        Set(value As String)
            _GroupTitle = value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Builds a new, unsaved group with a fresh stamp and empty text; nothing is read, and the list
    ''' constructor uses this and then overwrites each property from its row.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
        _GroupTitle = ""
        _Remarks = ""
    End Sub

    ''' <summary>
    ''' With a non-empty stamp and connection string, loads that row; with an empty stamp it behaves
    ''' like the first constructor. With a stamp but no connection string only the stamp and
    ''' connection string are set, leaving title and remarks as Nothing rather than "".
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim DatabaseConnectionString As String = _ConnectionString
                Dim sqlConn As New SqlConnection(DatabaseConnectionString)
                ' Only the first returned row is read, so the stamp is treated as unique.
                Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, sqlConn)
                myCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim reader As SqlDataReader = myCommand.ExecuteReader()
                    If reader.Read Then
                        ' Each nullable column falls back to False or "" so the properties never
                        ' hold DBNull.
                        If reader("WOG_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Assigns the raw column value and relies on Visual Basic's implicit
                            ' conversion of the bit value to Boolean.
                            _IsDeleted = reader("WOG_IsDeleted")
                        End If
                        If reader("WOG_GroupTitle") Is DBNull.Value Then
                            _GroupTitle = ""
                        Else
                            _GroupTitle = reader("WOG_GroupTitle").ToString
                        End If
                        If reader("WOG_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("WOG_Remarks").ToString
                        End If
                    Else
                        ' No row for the stamp: fields are reset but the given stamp is kept, so a
                        ' later UpdateNew inserts a row under that same stamp.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _GroupTitle = ""
                        _Remarks = ""
                    End If
                    reader.Close()
                    sqlConn.Close()
                Catch myerror As Exception
                    sqlConn.Close()
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _GroupTitle = ""
            _Remarks = ""
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Reloads this same instance using the connection string it already holds; unlike the
    ''' constructor it never changes _ConnectionString, and an empty stamp just gives the object a
    ''' fresh GUID and cleared text.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            If _ConnectionString <> "" Then
                Dim DatabaseConnectionString As String = _ConnectionString
                Dim sqlConn As New SqlConnection(DatabaseConnectionString)
                Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
                Dim myCommand As New SqlCommand(SQL, sqlConn)
                myCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                Try
                    sqlConn.Open()
                    Dim reader As SqlDataReader = myCommand.ExecuteReader()
                    If reader.Read Then
                        If reader("WOG_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("WOG_IsDeleted")
                        End If
                        If reader("WOG_GroupTitle") Is DBNull.Value Then
                            _GroupTitle = ""
                        Else
                            _GroupTitle = reader("WOG_GroupTitle").ToString
                        End If
                        If reader("WOG_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("WOG_Remarks").ToString
                        End If
                    Else
                        _IsDeleted = False
                        _GroupTitle = ""
                        _Remarks = ""
                    End If
                    reader.Close()
                    sqlConn.Close()
                Catch myerror As Exception
                    sqlConn.Close()
                    XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _GroupTitle = ""
            _Remarks = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one non-deleted row has exactly this title; it queries the passed
    ''' connection string, not the object's own, and any error is swallowed and yields False. The
    ''' loop sets True for every row, so one match and many matches give the same result.
    ''' </summary>
    Public Function IsWorkOrderGroup(WorkOrderGroupName As String, DatabaseConnectionString As String) As Boolean

        Dim ConnectionString As String = DatabaseConnectionString

        IsWorkOrderGroup = False
        If ConnectionString <> "" Then
            Dim sqlConn As New SqlConnection(ConnectionString)
            ' SQL Server converts the string 'False' to bit 0 here; rows whose flag is NULL don't
            ' match, so they count as neither present nor deleted.
            Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_GroupTitle=@WOG_GroupTitle AND WOG_IsDeleted='False'"
            Dim myCommand As New SqlCommand(SQL, sqlConn)
            myCommand.Parameters.AddWithValue("@WOG_GroupTitle", WorkOrderGroupName)
            Try
                sqlConn.Open()
                Dim reader As SqlDataReader = myCommand.ExecuteReader()
                While reader.Read
                    IsWorkOrderGroup = True
                End While
                reader.Close()
                sqlConn.Close()
            Catch myerror As Exception
                sqlConn.Close()
            End Try
        End If

    End Function

#End Region

    ''' <summary>
    ''' Inserts the group unless some row already has the same title. That check includes
    ''' soft-deleted rows, so a title held only by a deleted group returns -1 here even though
    ''' IsWorkOrderGroup reports it as free.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim DatabaseConnectionString As String = _ConnectionString
            Dim sqlConn As New SqlConnection(DatabaseConnectionString)
            Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_GroupTitle=@WOG_GroupTitle"
            Dim myCommand As New SqlCommand(SQL, sqlConn)
            myCommand.Parameters.AddWithValue("@WOG_GroupTitle", _GroupTitle)
            Try
                sqlConn.Open()
                Dim reader As SqlDataReader = myCommand.ExecuteReader()
                ' The reader is closed before the INSERT runs because the same connection cannot
                ' execute another command while a reader is still open on it.
                If reader.Read = False Then
                    reader.Close()
                    ' Has no column list, so the values must follow the table's column order:
                    ' stamp, deleted flag, title, remarks.
                    SQL = "INSERT INTO WOWorkOrderGroups VALUES (@WOG_ItemStamp, @WOG_IsDeleted, @WOG_GroupTitle, @WOG_Remarks)"
                    Dim NewCommand As New SqlCommand(SQL, sqlConn)
                    NewCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                    NewCommand.Parameters.AddWithValue("@WOG_IsDeleted", _IsDeleted)
                    NewCommand.Parameters.AddWithValue("@WOG_GroupTitle", _GroupTitle)
                    NewCommand.Parameters.AddWithValue("@WOG_Remarks", _Remarks)
                    ' The connection is closed before logging; the logger gets the connection
                    ' string and does its own database access.
                    Dim NewExecute As Integer = NewCommand.ExecuteNonQuery
                    sqlConn.Close()
                    'updating the logger table
                    Dim myLogger As clsExportLogger
                    ' "N" marks an insert for the export log, which is written only after the
                    ' insert itself has succeeded.
                    myLogger = New clsExportLogger("_clsExWOWorkOrderGroup", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myLogger.UpdateNewEntry(IsFromExport)
                    '-1 = record exist
                    '0 - exception error
                    '1>= success
                    Return NewExecute
                Else
                    'record exist
                    sqlConn.Close()
                    Return -1
                End If
            Catch myerror As Exception
                sqlConn.Close()
                XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 means no connection string, and nothing was touched.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Needs an existing row with this stamp (-2 if none) and rewrites only title and remarks.
    ''' Unlike UpdateNew, it does not check whether another group already uses the new title.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim DatabaseConnectionString As String = _ConnectionString
            Dim sqlConn As New SqlConnection(DatabaseConnectionString)
            Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
            Dim myCommand As New SqlCommand(SQL, sqlConn)
            myCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
            Try
                sqlConn.Open()
                Dim reader As SqlDataReader = myCommand.ExecuteReader()
                If reader.Read = True Then
                    reader.Close()
                    SQL = "UPDATE WOWorkOrderGroups SET WOG_ItemStamp=@WOG_ItemStamp, WOG_GroupTitle=@WOG_GroupTitle, WOG_Remarks=@WOG_Remarks WHERE WOG_ItemStamp=@WOG_ItemStamp"
                    Dim EditCommand As New SqlCommand(SQL, sqlConn)
                    EditCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                    EditCommand.Parameters.AddWithValue("@WOG_GroupTitle", _GroupTitle)
                    EditCommand.Parameters.AddWithValue("@WOG_Remarks", _Remarks)
                    Dim EditExecute As Integer = EditCommand.ExecuteNonQuery
                    sqlConn.Close()
                    'updating the logger table
                    Dim myLogger As clsExportLogger
                    ' Logged as "E" only after the UPDATE ran; the logger gets the same connection
                    ' string through the ConnectionString property.
                    myLogger = New clsExportLogger("_clsExWOWorkOrderGroup", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myLogger.UpdateNewEntry(IsFromExport)
                    '0 - exception error
                    '1>= success
                    Return EditExecute
                Else
                    '-2 = record not exist
                    sqlConn.Close()
                    Return -2
                End If
            Catch myerror As Exception
                sqlConn.Close()
                XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays and only its flag becomes True, which hides it from the list and
    ''' from IsWorkOrderGroup.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim DatabaseConnectionString As String = _ConnectionString
            Dim sqlConn As New SqlConnection(DatabaseConnectionString)
            Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_ItemStamp=@WOG_ItemStamp"
            Dim myCommand As New SqlCommand(SQL, sqlConn)
            myCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
            Try
                sqlConn.Open()
                Dim reader As SqlDataReader = myCommand.ExecuteReader()
                If reader.Read = True Then
                    reader.Close()
                    SQL = "UPDATE WOWorkOrderGroups SET WOG_IsDeleted=@WOG_IsDeleted WHERE WOG_ItemStamp=@WOG_ItemStamp"
                    Dim DeleteCommand As New SqlCommand(SQL, sqlConn)
                    ' The in-memory flag is set before the UPDATE executes, so if that write
                    ' throws, the object reads as deleted while the row does not.
                    _IsDeleted = True
                    DeleteCommand.Parameters.AddWithValue("@WOG_ItemStamp", _ItemStamp)
                    DeleteCommand.Parameters.AddWithValue("@WOG_IsDeleted", _IsDeleted)
                    Dim DeleteExecute As Integer = DeleteCommand.ExecuteNonQuery
                    sqlConn.Close()
                    'updating the logger table
                    Dim myLogger As clsExportLogger
                    ' Logged as "D" once the flag update has run.
                    myLogger = New clsExportLogger("_clsExWOWorkOrderGroup", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    myLogger.UpdateNewEntry(IsFromExport)
                    '0 - exception error
                    '1>= success
                    Return DeleteExecute
                Else
                    '-3 = record not exist
                    sqlConn.Close()
                    ' -3 is kept apart from UpdateEdit's -2 so a caller can tell which operation
                    ' found no row.
                    Return -3
                End If
            Catch myerror As Exception
                sqlConn.Close()
                XtraMessageBox.Show(myerror.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call; the class owns no resources, so disposing only flips this
    ''' flag and repeated calls do nothing more.
    ''' </summary>
    Private disposedValue As Boolean = False

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

''' <summary>
''' A BindingList of groups, so it can be bound to list and grid controls; creating it loads every
''' non-deleted group, sorted by title.
''' </summary>
Public Class clsWOWorkOrderGroupList : Inherits System.ComponentModel.BindingList(Of clsWOWorkOrderGroup) : Implements IDisposable

    Public Sub New(DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim sqlConn As New SqlConnection(DatabaseConnectionString)
            Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_IsDeleted='False' ORDER BY WOG_GroupTitle ASC"
            Dim myCommand As New SqlCommand(SQL, sqlConn)
            Try
                sqlConn.Open()
                Dim reader As SqlDataReader = myCommand.ExecuteReader()
                While reader.Read
                    ' Each item carries the list's connection string, so it can be edited or
                    ' deleted directly through its own Update methods.
                    Dim vWOWorkOrderGroup As New clsWOWorkOrderGroup(DatabaseConnectionString)
                    vWOWorkOrderGroup.ItemStamp = reader("WOG_ItemStamp").ToString
                    ' No DBNull check is needed here, since the filter drops rows with a NULL
                    ' flag; a NULL title or remarks becomes "" because DBNull.ToString returns an
                    ' empty string.
                    vWOWorkOrderGroup.IsDeleted = reader("WOG_IsDeleted")
                    vWOWorkOrderGroup.GroupTitle = reader("WOG_GroupTitle").ToString
                    vWOWorkOrderGroup.Remarks = reader("WOG_Remarks").ToString
                    Me.Add(vWOWorkOrderGroup)
                End While
                reader.Close()
                sqlConn.Close()
            Catch myerror As Exception
                ' Items added before a failure stay in the list, so after an error it may hold
                ' only part of the rows.
                sqlConn.Close()
                XtraMessageBox.Show(myerror.Message.ToString, "clsWOWorkOrderGroupList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Same database lookup as the group class's version; it ignores the items already in this list
    ''' and queries the given connection string.
    ''' </summary>
    Public Function IsWorkOrderGroup(WorkOrderGroupName As String, DatabaseConnectionString As String) As Boolean

        Dim ConnectionString As String = DatabaseConnectionString

        IsWorkOrderGroup = False
        If ConnectionString <> "" Then
            Dim sqlConn As New SqlConnection(ConnectionString)
            Dim SQL As String = "SELECT * FROM WOWorkOrderGroups WHERE WOG_GroupTitle=@WOG_GroupTitle AND WOG_IsDeleted='False'"
            Dim myCommand As New SqlCommand(SQL, sqlConn)
            myCommand.Parameters.AddWithValue("@WOG_GroupTitle", WorkOrderGroupName)
            Try
                sqlConn.Open()
                Dim reader As SqlDataReader = myCommand.ExecuteReader()
                While reader.Read
                    IsWorkOrderGroup = True
                End While
                reader.Close()
                sqlConn.Close()
            Catch myerror As Exception
                sqlConn.Close()
            End Try
        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' The list holds no unmanaged resources; this flag only records that Dispose has already run.
    ''' </summary>
    Private disposedValue As Boolean = False

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
