' Models one remote command stored as a row of RCRemoteCommands, keyed by a GUID string in
' RCR_ItemStamp. A new command takes its DB system from frmZALVINIA.ZALVINIA and numbers itself
' through SetCounter, one above the highest count stored for that system. A copy takes a parent's
' fields but gets a new stamp, and a third constructor loads an existing row by stamp. UpdateNew
' inserts the fields only when no row has the stamp, and UpdateEdit rewrites them only when one
' does, so the caller picks the method by whether the row exists, which IsInDatabase reports.
' Database errors are shown in a message box, not thrown.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsRCRemoteCommand
    Implements IDisposable

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Pour détecter les appels redondants

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is held by this class, so only the flag is set.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code a été ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' GUID string that every lookup, insert and update below uses as the key.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Sequence value from SetCounter for the DB system; a new command also uses it as its number.
    ''' </summary>
    Private _CommandCount As Integer
    Private _CommandDate As Date
    ''' <summary>
    ''' Filter used by SetCounter, so it must hold the DB system before the counter is read.
    ''' </summary>
    Private _CommandDBSystem As String
    Private _CommandNumber As Integer
    Private _CommandName As String
    Private _CommandReceiver As String
    Private _CommandStation As String
    Private _CommandScriptFile As String
    Private _ConnectionString As String

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property CommandCount As Integer
        Get
            Return _CommandCount
        End Get
        Set(value As Integer)
            _CommandCount = value
        End Set
    End Property

    Public Property CommandDate As Date
        Get
            Return _CommandDate
        End Get
        Set(value As Date)
            _CommandDate = value
        End Set
    End Property

    Public Property CommandDBSystem As String
        Get
            Return _CommandDBSystem
        End Get
        Set(value As String)
            _CommandDBSystem = value
        End Set
    End Property

    Public Property CommandNumber As Integer
        Get
            Return _CommandNumber
        End Get
        Set(value As Integer)
            _CommandNumber = value
        End Set
    End Property

    Public Property CommandName As String
        Get
            Return _CommandName
        End Get
        Set(value As String)
            _CommandName = value
        End Set
    End Property

    Public Property CommandReceiver As String
        Get
            Return _CommandReceiver
        End Get
        Set(value As String)
            _CommandReceiver = value
        End Set
    End Property

    Public Property CommandStation As String
        Get
            Return _CommandStation
        End Get
        Set(value As String)
            _CommandStation = value
        End Set
    End Property

    Public Property CommandScriptFile As String
        Get
            Return _CommandScriptFile
        End Get
        Set(value As String)
            _CommandScriptFile = value
        End Set
    End Property

    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ' Constructors --------------------------------------------------------------------------------------------------------
    Public Sub New(VesselConnectionString As String)
        ' _ConnectionString and _CommandDBSystem are set before SetCounter runs because it reads
        ' both; with an empty connection string the count and number are 0.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _CommandDBSystem = frmZALVINIA.ZALVINIA.DBSystem
        ' Example: if the highest stored count for this DB system is 41, both _CommandCount and
        ' _CommandNumber become 42.
        _CommandCount = SetCounter()
        _CommandDate = Date.Today
        _CommandNumber = _CommandCount
        _CommandName = ""
        _CommandReceiver = ""
        _CommandStation = ""
        _CommandScriptFile = ""

    End Sub

    ''' <summary>
    ''' The copy keeps the parent's count, number, date, name, receiver and script file but gets a
    ''' new stamp, so UpdateNew stores it as a separate row.
    ''' </summary>
    Public Sub New(ParentCommand As clsRCRemoteCommand, VesselConnectionString As String)

        With Me
            ' The leading dot refers to Me through the With block; the other lines set the same
            ' object's fields directly.
            ._ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString

            With ParentCommand
                _CommandDBSystem = .CommandDBSystem
                _CommandCount = .CommandCount
                _CommandDate = .CommandDate
                _CommandNumber = .CommandNumber
                _CommandName = .CommandName
                _CommandReceiver = .CommandReceiver
                ' The station is not copied from the parent; it comes from
                ' frmZALVINIA.ZALVINIA.VoyagerStation.StationNumber.
                _CommandStation = frmZALVINIA.ZALVINIA.VoyagerStation.StationNumber
                _CommandScriptFile = .CommandScriptFile
            End With

        End With

    End Sub

    ''' <summary>
    ''' Loads the row with this stamp. If none is found, or the stamp or connection string is empty,
    ''' the object gets a new GUID and blank-command defaults, so it no longer refers to the
    ''' requested row.
    ''' </summary>
    Public Sub New(CommandItemStamp As String, VesselConnectionString As String)

        _ItemStamp = CommandItemStamp
        _ConnectionString = VesselConnectionString

        If _ConnectionString <> "" And _ItemStamp <> "" Then
            Dim sqlConnect As New SqlConnection(_ConnectionString)
            Dim sqlString As String = "SELECT * FROM RCRemoteCommands WHERE RCR_ItemStamp=@RCR_ItemStamp"
            Dim sqlCommand As New SqlCommand(sqlString, sqlConnect)
            Dim sqlReader As SqlDataReader

            sqlCommand.Parameters.AddWithValue("@RCR_ItemStamp", _ItemStamp)

            Try
                sqlConnect.Open()
                sqlReader = sqlCommand.ExecuteReader
                If sqlReader.Read Then
                    ' Each column is checked for DBNull; a missing value falls back to a new GUID,
                    ' 0, today's date, the global DB system or an empty string.
                    If sqlReader("RCR_ItemStamp") Is DBNull.Value Then
                        _ItemStamp = Guid.NewGuid.ToString
                    Else
                        _ItemStamp = sqlReader("RCR_ItemStamp").ToString
                    End If

                    If sqlReader("RCR_CommandCount") Is DBNull.Value Then
                        _CommandCount = 0
                    Else
                        ' Late-bound conversion; a non-numeric value raises an error that the
                        ' Catch handles.
                        _CommandCount = sqlReader("RCR_CommandCount")
                    End If

                    If sqlReader("RCR_CommandDate") Is DBNull.Value Then
                        _CommandDate = Date.Today
                    Else
                        _CommandDate = CType(sqlReader("RCR_CommandDate"), Date)
                    End If

                    If sqlReader("RCR_CommandDBSystem") Is DBNull.Value Then
                        _CommandDBSystem = frmZALVINIA.ZALVINIA.DBSystem
                    Else
                        _CommandDBSystem = sqlReader("RCR_CommandDBSystem").ToString
                    End If

                    If sqlReader("RCR_CommandNumber") Is DBNull.Value Then
                        _CommandNumber = 0
                    Else
                        _CommandNumber = sqlReader("RCR_CommandNumber")
                    End If

                    If sqlReader("RCR_CommandName") Is DBNull.Value Then
                        _CommandName = ""
                    Else
                        _CommandName = sqlReader("RCR_CommandName").ToString
                    End If

                    If sqlReader("RCR_CommandReceiver") Is DBNull.Value Then
                        _CommandReceiver = ""
                    Else
                        _CommandReceiver = sqlReader("RCR_CommandReceiver").ToString
                    End If

                    If sqlReader("RCR_CommandStation") Is DBNull.Value Then
                        _CommandStation = ""
                    Else
                        _CommandStation = sqlReader("RCR_CommandStation").ToString
                    End If

                    If sqlReader("RCR_CommandScriptFile") Is DBNull.Value Then
                        _CommandScriptFile = ""
                    Else
                        _CommandScriptFile = sqlReader("RCR_CommandScriptFile").ToString
                    End If

                Else
                    ' No row has this stamp, so a fresh identity replaces the one passed in.
                    _ItemStamp = Guid.NewGuid.ToString
                    _CommandDBSystem = frmZALVINIA.ZALVINIA.DBSystem
                    _CommandCount = 0
                    _CommandDate = Date.Today
                    _CommandNumber = 0
                    _CommandName = ""
                    _CommandReceiver = ""
                    _CommandStation = ""
                    _CommandScriptFile = ""
                End If
                sqlReader.Close()
                sqlConnect.Close()
            Catch ex As Exception
                ' On error, fields read so far are kept, the rest stay at their type defaults, and
                ' _ItemStamp still equals the stamp passed in.
                XtraMessageBox.Show(ex.Message.ToString, "clsRCRemoteCommands", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally closes the connection on every path; the earlier Close inside the Try
                ' does no harm because closing twice is allowed.
                sqlConnect.Close()
            End Try
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _CommandDBSystem = frmZALVINIA.ZALVINIA.DBSystem
            _CommandCount = 0
            _CommandDate = Date.Today
            _CommandNumber = 0
            _CommandName = ""
            _CommandReceiver = ""
            _CommandStation = ""
            _CommandScriptFile = ""
            ' Cleared even when only the stamp was empty, so UpdateNew and UpdateEdit then return
            ' -4 and SetCounter gives 0.
            _ConnectionString = ""
        End If

    End Sub
    ' Functions -------------------------------------------------------------------------------------------------------
    Public Function SetCounter() As Integer
        ' Computes MAX(RCR_CommandCount)+1 over the rows of _CommandDBSystem; stored counts 3, 7
        ' and 5 give 8. No matching row makes MAX return NULL, so the result is 1.
        Dim CommandCount As Integer = 0

        If _ConnectionString <> "" Then
            Dim sqlConnect As New SqlConnection(_ConnectionString)
            Dim sqlString As String = "SELECT MAX(RCR_CommandCount) AS CommandCount FROM RCRemoteCommands WHERE RCR_CommandDBSystem=@RCR_CommandDBSystem"
            Dim sqlCommand As New SqlCommand(sqlString, sqlConnect)
            Dim sqlReader As SqlDataReader

            sqlCommand.Parameters.AddWithValue("@RCR_CommandDBSystem", _CommandDBSystem)

            Try
                sqlConnect.Open()
                sqlReader = sqlCommand.ExecuteReader
                If sqlReader.Read Then
                    If sqlReader("CommandCount") Is DBNull.Value Then
                        CommandCount = 1
                    Else
                        CommandCount = CType(sqlReader("CommandCount"), Integer) + 1
                    End If
                Else
                    CommandCount = 1
                End If
                sqlReader.Close()
                sqlConnect.Close()

            Catch ex As Exception
                ' A query error gives 0, the same value as the case with no connection string.
                CommandCount = 0
            Finally
                sqlConnect.Close()
            End Try

        Else
            CommandCount = 0
        End If

        Return CommandCount

    End Function

    ''' <summary>
    ''' True when a row with the stamp exists, and also when the stamp or connection string is empty
    ''' or the query fails; False only when the query runs and finds no row.
    ''' </summary>
    Public Function IsInDatabase(CommandItemStamp As String) As Boolean
        Dim Answer As Boolean = True

        If _ConnectionString <> "" And CommandItemStamp <> "" Then
            Dim sqlConnnect As New SqlConnection(_ConnectionString)
            Dim sqlString As String = "SELECT RCR_ItemStamp FROM RCRemoteCommands WHERE RCR_ItemStamp=@RCR_ItemStamp"
            Dim sqlCommand As New SqlCommand(sqlString, sqlConnnect)
            Dim sqlReader As SqlDataReader

            sqlCommand.Parameters.AddWithValue("@RCR_ItemStamp", CommandItemStamp)

            Try
                sqlConnnect.Open()
                sqlReader = sqlCommand.ExecuteReader
                If sqlReader.Read Then
                    Answer = True
                Else
                    Answer = False
                End If
                sqlReader.Close()
                sqlConnnect.Close()
            Catch ex As Exception
                Answer = True
            Finally
                sqlConnnect.Close()
            End Try
        Else
            Answer = True
        End If

        Return Answer

    End Function

    ''' <summary>
    ''' Inserts this command as a new row. It returns the rows inserted, -2 when the stamp already
    ''' exists, -4 without a connection string, and 0 after an error, because the Catch ends without
    ''' a Return.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(ConnectionString)
            Dim SQLString As String
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader

            SQLString = "SELECT * FROM RCRemoteCommands WHERE RCR_ItemStamp=@RCR_ItemStamp"
            SQLCommand = New SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@RCR_ItemStamp", _ItemStamp)

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                ' The existence check and the INSERT share one connection, so the reader is closed
                ' first; a connection can have only one open reader by default.
                If Not SQLReader.Read Then
                    SQLReader.Close()
                    ' The VALUES list is positional with no column names, so the nine values must
                    ' follow the table's column order exactly; adding or reordering a column in
                    ' RCRemoteCommands breaks this insert.
                    SQLString = "INSERT INTO RCRemoteCommands VALUES (@RCR_ItemStamp, @RCR_CommandCount, @RCR_CommandDate, @RCR_CommandDBSystem, @RCR_CommandNumber, @RCR_CommandName, @RCR_CommandReceiver, @RCR_CommandStation, @RCR_CommandScriptFile)"
                    SQLCommand = New SqlCommand(SQLString, SQLConnect)
                    SQLCommand.Parameters.AddWithValue("@RCR_ItemStamp", _ItemStamp)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandCount", _CommandCount)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandDate", _CommandDate)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandDBSystem", _CommandDBSystem)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandNumber", _CommandNumber)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandName", _CommandName)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandReceiver", _CommandReceiver)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandStation", _CommandStation)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandScriptFile", _CommandScriptFile)
                    Dim nResult As Integer = SQLCommand.ExecuteNonQuery()
                    SQLConnect.Close()
                    Return nResult
                Else
                    SQLReader.Close()
                    SQLConnect.Close()
                    Return -2
                End If
            Catch ex As Exception
                ' The error is shown and not rethrown, and Finally still closes the connection.
                XtraMessageBox.Show(ex.Message.ToString, "clsRCCounter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLConnect.Close()
            End Try
        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Rewrites every field of the row with this stamp. It returns rows changed, -2 when no row has
    ''' the stamp, -4 without a connection string, and 0 after an error.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            Dim SQLConnect As New SqlConnection(ConnectionString)
            Dim SQLString As String
            Dim SQLCommand As SqlCommand
            Dim SQLReader As SqlDataReader

            SQLString = "SELECT * FROM RCRemoteCommands WHERE RCR_ItemStamp=@RCR_ItemStamp"
            SQLCommand = New SqlCommand(SQLString, SQLConnect)
            SQLCommand.Parameters.AddWithValue("@RCR_ItemStamp", _ItemStamp)

            Try
                SQLConnect.Open()
                SQLReader = SQLCommand.ExecuteReader
                If SQLReader.Read Then
                    SQLReader.Close()
                    ' The stamp appears only in the WHERE clause, so the row's key never changes
                    ' here.
                    SQLString = "UPDATE RCRemoteCommands SET RCR_CommandCount=@RCR_CommandCount, RCR_CommandDate=@RCR_CommandDate, RCR_CommandDBSystem=@RCR_CommandDBSystem, RCR_CommandNumber=@RCR_CommandNumber, RCR_CommandName=@RCR_CommandName, RCR_CommandReceiver=@RCR_CommandReceiver, RCR_CommandStation=@RCR_CommandStation, RCR_CommandScriptFile=@RCR_CommandScriptFile WHERE RCR_ItemStamp=@RCR_ItemStamp"
                    SQLCommand = New SqlCommand(SQLString, SQLConnect)
                    SQLCommand.Parameters.AddWithValue("@RCR_ItemStamp", _ItemStamp)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandCount", _CommandCount)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandDate", _CommandDate)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandDBSystem", _CommandDBSystem)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandNumber", _CommandNumber)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandName", _CommandName)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandReceiver", _CommandReceiver)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandStation", _CommandStation)
                    SQLCommand.Parameters.AddWithValue("@RCR_CommandScriptFile", _CommandScriptFile)
                    Dim nResult As Integer = SQLCommand.ExecuteNonQuery()
                    SQLConnect.Close()
                    Return nResult
                Else
                    SQLReader.Close()
                    SQLConnect.Close()
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "clsRCCounter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLConnect.Close()
            End Try
        Else
            Return -4
        End If

    End Function

End Class
