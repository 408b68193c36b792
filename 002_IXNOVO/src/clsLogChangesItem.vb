' Holds one row of the LogChanges table in memory, keyed by a string stamp, and moves it to and
' from SQL Server. An instance is either built fresh with a new GUID stamp, or filled from the row
' whose ItemStamp matches, by the loading constructor or by Load. When no row matches,
' ResetElementFields supplies the defaults. UpdateNew inserts the fields as a new row only when no
' row has the stamp, UpdateEdit rewrites an existing row, and after each successful write a
' clsExportLogger is created with a change code and the stamp. Every database step opens its own
' connection from ConnectionString, and that string must be non-empty for any query to run.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsLogChangesItem
    Implements IDisposable

    'Class Property Variables
    Private _ItemStamp As String
    Private _ElementItemStamp As String
    Private _ElementNumber As String
    Private _ElementDescription As String
    Private _LogDateTime As DateTime
    Private _LogUserName As String
    Private _LogUserPosition As String
    Private _FromValue As String
    Private _ToValue As String
    Private _LogPicture As String
    ''' <summary>
    ''' Read at each call to open a new connection; an empty value makes the loading paths skip the
    ''' database and makes both write methods return -4.
    ''' </summary>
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
    Public Property ElementItemStamp As String
        Get
            Return _ElementItemStamp
        End Get
        Set(ByVal value As String)
            _ElementItemStamp = value
        End Set
    End Property
    Public Property ElementNumber As String
        Get
            Return _ElementNumber
        End Get
        Set(ByVal value As String)
            _ElementNumber = value
        End Set
    End Property
    Public Property ElementDescription As String
        Get
            Return _ElementDescription
        End Get
        Set(ByVal value As String)
            _ElementDescription = value
        End Set
    End Property
    Public Property LogDateTime As Date
        Get
            Return _LogDateTime
        End Get
        Set(ByVal value As Date)
            _LogDateTime = value
        End Set
    End Property
    Public Property LogUserName As String
        Get
            Return _LogUserName
        End Get
        Set(ByVal value As String)
            _LogUserName = value
        End Set
    End Property
    Public Property LogUserPosition As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property
    Public Property FromValue As String
        Get
            Return _FromValue
        End Get
        Set(ByVal value As String)
            _FromValue = value
        End Set
    End Property
    Public Property ToValue As String
        Get
            Return _ToValue
        End Get
        Set(ByVal value As String)
            _ToValue = value
        End Set
    End Property
    Public Property LogPicture As String
        Get
            Return _LogPicture
        End Get
        Set(ByVal value As String)
            _LogPicture = value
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
        ' A fresh GUID string means no row has this stamp yet, so a later UpdateNew takes the
        ' insert branch.
        _ItemStamp = Guid.NewGuid.ToString
        ResetElementFields()
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Calls with two arguments land here. An empty stamp gives a new record just like the
    ''' one-argument constructor. A non-empty stamp is kept even when no row matches, so a later
    ''' UpdateNew would insert under that stamp.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False) ' Load if exists
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With an empty connection string nothing is read, and the other fields stay at their
            ' type defaults (Nothing for the strings), not at the values ResetElementFields gives.
            If Not ConnectionString = "" Then
                Dim VesselSQLConnection As New SqlConnection(_ConnectionString)
                Dim VesselSQLCommand As SqlCommand
                Dim VesselSQLString As String
                VesselSQLString = "SELECT * FROM LogChanges WHERE ItemStamp=@ItemStamp"
                VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
                VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselSQLConnection.Open()
                    Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                    ' Each column gets its own DBNull check, so a NULL text column becomes "" and
                    ' a NULL LogDateTime becomes the current local time; a row with no date
                    ' therefore reads as if logged at load time.
                    If VesselReader.Read = True Then
                        If VesselReader.Item("ElementItemStamp") Is DBNull.Value Then
                            _ElementItemStamp = ""
                        Else
                            _ElementItemStamp = VesselReader.Item("ElementItemStamp").ToString
                        End If
                        If VesselReader.Item("ElementNumber") Is DBNull.Value Then
                            _ElementNumber = ""
                        Else
                            _ElementNumber = VesselReader.Item("ElementNumber").ToString
                        End If
                        If VesselReader.Item("ElementDescription") Is DBNull.Value Then
                            _ElementDescription = ""
                        Else
                            _ElementDescription = VesselReader.Item("ElementDescription").ToString
                        End If
                        If VesselReader.Item("LogDateTime") Is DBNull.Value Then
                            _LogDateTime = Date.Now
                        Else
                            ' The column value is converted to Date implicitly, so a value that
                            ' cannot convert raises an exception and reaches the Catch below.
                            _LogDateTime = VesselReader.Item("LogDateTime")
                        End If
                        If VesselReader.Item("LogUserName") Is DBNull.Value Then
                            _LogUserName = ""
                        Else
                            _LogUserName = VesselReader.Item("LogUserName").ToString
                        End If
                        If VesselReader.Item("LogUserPosition") Is DBNull.Value Then
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = VesselReader.Item("LogUserPosition").ToString
                        End If
                        If VesselReader.Item("FromValue") Is DBNull.Value Then
                            _FromValue = ""
                        Else
                            _FromValue = VesselReader.Item("FromValue").ToString
                        End If
                        If VesselReader.Item("ToValue") Is DBNull.Value Then
                            _ToValue = ""
                        Else
                            _ToValue = VesselReader.Item("ToValue").ToString
                        End If
                        If VesselReader.Item("LogPicture") Is DBNull.Value Then
                            _LogPicture = ""
                        Else
                            _LogPicture = VesselReader.Item("LogPicture").ToString
                        End If
                    Else
                        ' No row for the stamp: the fields take the ResetElementFields defaults
                        ' while the given stamp is kept. For example, a stamp "abc" with no match
                        ' yields an unsaved record "abc" with LogPicture "0".
                        ResetElementFields()
                        _ConnectionString = VesselConnectionString
                    End If
                    VesselReader.Close()
                    VesselSQLConnection.Close()
                Catch ex As Exception
                    VesselSQLConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            ResetElementFields()
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Refills this existing instance the same way as the loading constructor, with one difference:
    ''' a failed query resets the fields through ResetElementFields instead of leaving partly read
    ''' values.
    ''' </summary>
    Public Shadows Sub Load(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            If Not ConnectionString = "" Then
                Dim VesselSQLConnection As New SqlConnection(ConnectionString)
                Dim VesselSQLCommand As SqlCommand
                Dim VesselSQLString As String
                VesselSQLString = "SELECT * FROM LogChanges WHERE ItemStamp = @ItemStamp"
                VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
                VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselSQLConnection.Open()
                    Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                    If VesselReader.Read = True Then
                        If VesselReader.Item("ElementItemStamp") Is DBNull.Value Then
                            _ElementItemStamp = ""
                        Else
                            _ElementItemStamp = VesselReader.Item("ElementItemStamp").ToString
                        End If
                        If VesselReader.Item("ElementNumber") Is DBNull.Value Then
                            _ElementNumber = ""
                        Else
                            _ElementNumber = VesselReader.Item("ElementNumber").ToString
                        End If
                        If VesselReader.Item("ElementDescription") Is DBNull.Value Then
                            _ElementDescription = ""
                        Else
                            _ElementDescription = VesselReader.Item("ElementDescription").ToString
                        End If
                        If VesselReader.Item("LogDateTime") Is DBNull.Value Then
                            _LogDateTime = Date.Now
                        Else
                            _LogDateTime = VesselReader.Item("LogDateTime")
                        End If
                        If VesselReader.Item("LogUserName") Is DBNull.Value Then
                            _LogUserName = ""
                        Else
                            _LogUserName = VesselReader.Item("LogUserName").ToString
                        End If
                        If VesselReader.Item("LogUserPosition") Is DBNull.Value Then
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = VesselReader.Item("LogUserPosition").ToString
                        End If
                        If VesselReader.Item("FromValue") Is DBNull.Value Then
                            _FromValue = ""
                        Else
                            _FromValue = VesselReader.Item("FromValue").ToString
                        End If
                        If VesselReader.Item("ToValue") Is DBNull.Value Then
                            _ToValue = ""
                        Else
                            _ToValue = VesselReader.Item("ToValue").ToString
                        End If
                        If VesselReader.Item("LogPicture") Is DBNull.Value Then
                            _LogPicture = ""
                        Else
                            _LogPicture = VesselReader.Item("LogPicture").ToString
                        End If
                    Else
                        ResetElementFields()
                        _ConnectionString = VesselConnectionString
                    End If
                    VesselReader.Close()
                    VesselSQLConnection.Close()
                Catch ex As Exception
                    VesselSQLConnection.Close()
                    ' Clears whatever was set before the error, whether read from this row or kept
                    ' from an earlier load, so the instance does not mix two records.
                    ResetElementFields()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            ResetElementFields()
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Clears every field of the record but its stamp and connection string, as for a stamp with no row.
    ''' </summary>
    Private Sub ResetElementFields()
        _ElementItemStamp = ""
        _ElementNumber = ""
        _ElementDescription = ""
        ' The default date is the moment of the reset, not a fixed value, so two resets give
        ' different times.
        _LogDateTime = Date.Now
        _LogUserName = ""
        _LogUserPosition = ""
        _FromValue = ""
        _ToValue = ""
        ' A missing row gives "0" here, while a NULL LogPicture column on load gives "".
        _LogPicture = "0"
    End Sub

    ''' <summary>
    ''' Inserts the record only when no row already has its stamp. It returns the row count from
    ''' ExecuteNonQuery (1 for a normal insert), -1 when the stamp already exists, 0 after an error
    ''' shown in a message box, and -4 when the connection string is empty. IsFromExport and
    ''' SyncFileName are only passed on to clsExportLogger.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then

            Dim VesselSQLConnection As New SqlConnection(ConnectionString)
            Dim VesselSQLCommand As SqlCommand
            Dim VesselSQLString As String

            VesselSQLString = "SELECT * FROM LogChanges WHERE ItemStamp=@ItemStamp"
            VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
            VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                VesselSQLConnection.Open()
                Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                ' The reader is closed before the INSERT runs on the same connection, because a
                ' SqlConnection without multiple active result sets allows only one open reader.
                If Not VesselReader.Read = True Then
                    VesselReader.Close()

                    ' The INSERT names no columns, so the LogChanges table must have exactly these
                    ' ten columns in this order; otherwise values land in the wrong columns or the
                    ' statement fails.
                    VesselSQLString = "INSERT INTO LogChanges VALUES (@ItemStamp, @ElementItemStamp, @ElementNumber, @ElementDescription, @LogDateTime, @LogUserName, @LogUserPosition, @FromValue, @ToValue, @LogPicture)"
                    Dim VesselSQLCom As New SqlCommand(VesselSQLString, VesselSQLConnection)
                    VesselSQLCom.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@ElementItemStamp", _ElementItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@ElementNumber", _ElementNumber)
                    VesselSQLCom.Parameters.AddWithValue("@ElementDescription", _ElementDescription)
                    VesselSQLCom.Parameters.AddWithValue("@LogDateTime", _LogDateTime)
                    VesselSQLCom.Parameters.AddWithValue("@LogUserName", _LogUserName)
                    VesselSQLCom.Parameters.AddWithValue("@LogUserPosition", _LogUserPosition)
                    VesselSQLCom.Parameters.AddWithValue("@FromValue", _FromValue)
                    VesselSQLCom.Parameters.AddWithValue("@ToValue", _ToValue)
                    VesselSQLCom.Parameters.AddWithValue("@LogPicture", _LogPicture)

                    ' ExecuteNonQuery returns the number of affected rows, so this holds 1 after a
                    ' single-row insert, not a key value.
                    Dim idOfInsertedRecord As Integer = VesselSQLCom.ExecuteNonQuery()
                    VesselSQLConnection.Close()

                    ' The logger is created only after the insert ran and the connection closed,
                    ' with code "N" and the stamp; an exception from the insert skips it.
                    Dim clsExpLogger As New clsExportLogger("_clsExLogChangesItems", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    clsExpLogger.UpdateNewEntry(IsFromExport)

                    Return idOfInsertedRecord
                End If
                VesselReader.Close()
                VesselSQLConnection.Close()

                ' Reached when a row with this stamp already exists; nothing is written and
                ' nothing is logged.
                Return -1
            Catch ex As Exception
                VesselSQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every column of the existing row with this stamp. It returns the rows affected (1
    ''' when one row matches), -2 when no row has the stamp, 0 after an error shown in a message
    ''' box, and -4 when the connection string is empty.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then

            Dim VesselSQLConnection As New SqlConnection(ConnectionString)
            Dim VesselSQLCommand As SqlCommand
            Dim VesselSQLString As String

            VesselSQLString = "SELECT * FROM LogChanges WHERE ItemStamp=@ItemStamp"
            VesselSQLCommand = New SqlCommand(VesselSQLString, VesselSQLConnection)
            VesselSQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                VesselSQLConnection.Open()
                Dim VesselReader As SqlDataReader = VesselSQLCommand.ExecuteReader
                If VesselReader.Read = True Then
                    VesselReader.Close()

                    ' ItemStamp is set to the same value it is matched on, so the key keeps its
                    ' value through this statement.
                    VesselSQLString = "UPDATE LogChanges SET ItemStamp=@ItemStamp, ElementItemStamp=@ElementItemStamp, ElementNumber=@ElementNumber, ElementDescription=@ElementDescription, LogDateTime=@LogDateTime, LogUserName=@LogUserName, LogUserPosition=@LogUserPosition, FromValue=@FromValue, ToValue=@ToValue, LogPicture=@LogPicture WHERE ItemStamp=@ItemStamp"
                    Dim VesselSQLCom As New SqlCommand(VesselSQLString, VesselSQLConnection)
                    VesselSQLCom.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@ElementItemStamp", _ElementItemStamp)
                    VesselSQLCom.Parameters.AddWithValue("@ElementNumber", _ElementNumber)
                    VesselSQLCom.Parameters.AddWithValue("@ElementDescription", _ElementDescription)
                    VesselSQLCom.Parameters.AddWithValue("@LogDateTime", _LogDateTime)
                    VesselSQLCom.Parameters.AddWithValue("@LogUserName", _LogUserName)
                    VesselSQLCom.Parameters.AddWithValue("@LogUserPosition", _LogUserPosition)
                    VesselSQLCom.Parameters.AddWithValue("@FromValue", _FromValue)
                    VesselSQLCom.Parameters.AddWithValue("@ToValue", _ToValue)
                    VesselSQLCom.Parameters.AddWithValue("@LogPicture", _LogPicture)
                    Dim NumberOfRowsAffected As Integer = VesselSQLCom.ExecuteNonQuery
                    VesselSQLConnection.Close()

                    ' Created only after the update ran, with code "E"; an exception here also
                    ' leads to a return of 0.
                    Dim clsExpLogger As New clsExportLogger("_clsExLogChangesItems", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    clsExpLogger.UpdateNewEntry(IsFromExport)

                    Return NumberOfRowsAffected
                End If
                VesselReader.Close()
                VesselSQLConnection.Close()

                Return -2
            Catch ex As Exception
                VesselSQLConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Only sets disposedValue. The fields are plain strings and a date, and every method opens its
    ''' own connection, so there is nothing further to release here.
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
