''' <summary>
''' Holds one row of the Fuels table, keyed by a GUID text stamp, and writes it back to the database
''' for a sync file, recording each outcome in a companion export logger. The first constructor
''' makes a fresh record with a new stamp. The second loads an existing row by stamp, or gives blank
''' values when the stamp is empty or no row matches. UpdateNew inserts only when the stamp is
''' absent and UpdateEdit updates only when it is present, so a caller picks one by whether the row
''' should already exist. Both use the connection string set at construction and return the affected
''' row count or a negative code.
''' </summary>
Public Class _clsExFuel
    Implements IDisposable

#Region "Properties"
    ''' <summary>
    ''' Stamp handed to the export logger at construction; it is kept separately from ItemStamp,
    ''' which identifies the fuel row itself.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Created by each constructor from the logger stamp and connection string. UpdateNew and
    ''' UpdateEdit set its Synchronized, SyncError and SyncFileName values and then call
    ''' UpdateEditEntry(False) on every path except a caught exception.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Key of the Fuels row; every SELECT, INSERT and UPDATE in this class filters or writes by
    ''' this value.
    ''' </summary>
    Private _ItemStamp As String
    Private _FuelName As String
    Private _MERefers As Boolean
    Private _AERefers As Boolean
    Private _BoilerRefers As Boolean
    Private _IncineratorRefers As Boolean
    Private _OtherRefers As Boolean

    ''' <summary>
    ''' Read from and written to the Fuels_CoalCoeficient column; it is 0 when the column is null,
    ''' cannot convert to Single, or the row is missing.
    ''' </summary>
    Private _CF As Single

    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property
#End Region

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property FuelName() As String
        Get
            Return _FuelName
        End Get
        Set(ByVal value As String)
            _FuelName = value
        End Set
    End Property
    Public Property MERefers() As Boolean
        Get
            Return _MERefers
        End Get
        Set(ByVal value As Boolean)
            _MERefers = value
        End Set
    End Property
    Public Property AERefers() As Boolean
        Get
            Return _AERefers
        End Get
        Set(ByVal value As Boolean)
            _AERefers = value
        End Set
    End Property
    Public Property BoilerRefers() As Boolean
        Get
            Return _BoilerRefers
        End Get
        Set(ByVal value As Boolean)
            _BoilerRefers = value
        End Set
    End Property
    Public Property IncineratorRefers() As Boolean
        Get
            Return _IncineratorRefers
        End Get
        Set(ByVal value As Boolean)
            _IncineratorRefers = value
        End Set
    End Property
    Public Property OtherRefers() As Boolean
        Get
            Return _OtherRefers
        End Get
        Set(ByVal value As Boolean)
            _OtherRefers = value
        End Set
    End Property

    Public Property CF() As Single
        Get
            Return _CF
        End Get
        Set(ByVal value As Single)
            _CF = value
        End Set
    End Property

    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a blank record that is not yet in the database; the fresh GUID stamp means UpdateNew
    ''' should find no matching row and insert it.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString
        _FuelName = ""
        _MERefers = False
        _AERefers = False
        _BoilerRefers = False
        _IncineratorRefers = False
        _OtherRefers = False

        _CF = 0

        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the row whose stamp matches ItemStamp; an empty ItemStamp behaves like the
    ''' two-argument constructor and yields a blank record with a new GUID.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        Dim myConnection As SqlClient.SqlConnection
        Dim myConnectionString As String
        Dim myCommand As SqlClient.SqlCommand
        Dim mySQL As String
        Dim myReader As SqlClient.SqlDataReader = Nothing

        ' The logger is created before the stamp check, so every path through this constructor
        ' ends with a logger, including the empty connection string path.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string no query runs and only the stamps and connection
            ' string are set, so FuelName stays Nothing rather than an empty string, and the flags
            ' and CF keep their defaults of False and 0.
            If ConnectionString <> "" Then
                myConnectionString = _ConnectionString
                myConnection = New SqlClient.SqlConnection(myConnectionString)
                ' Columns are read below by name, so their order in the table does not matter when
                ' loading.
                mySQL = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
                myCommand = New SqlClient.SqlCommand(mySQL, myConnection)
                myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    myConnection.Open()
                    myReader = myCommand.ExecuteReader
                    ' Only the first matching row is read; each null column falls back to an empty
                    ' string, False or 0.
                    If myReader.Read = True Then
                        If myReader.Item("FuelName") Is DBNull.Value Then
                            _FuelName = ""
                        Else
                            _FuelName = myReader.Item("FuelName").ToString
                        End If
                        If myReader.Item("MERefers") Is DBNull.Value Then
                            _MERefers = False
                        Else
                            _MERefers = CBool(myReader.Item("MERefers"))
                        End If
                        If myReader.Item("AERefers") Is DBNull.Value Then
                            _AERefers = False
                        Else
                            _AERefers = CBool(myReader.Item("AERefers"))
                        End If
                        If myReader.Item("BoilerRefers") Is DBNull.Value Then
                            _BoilerRefers = False
                        Else
                            _BoilerRefers = CBool(myReader.Item("BoilerRefers"))
                        End If
                        If myReader.Item("IncineratorRefers") Is DBNull.Value Then
                            _IncineratorRefers = False
                        Else
                            _IncineratorRefers = CBool(myReader.Item("IncineratorRefers"))
                        End If
                        If myReader.Item("OtherRefers") Is DBNull.Value Then
                            _OtherRefers = False
                        Else
                            _OtherRefers = CBool(myReader.Item("OtherRefers"))
                        End If
                        ' The inner Try means a value that cannot convert to Single resets only CF
                        ' to 0. The fields already read stay intact, and control does not jump to
                        ' the outer message box.
                        Try
                            If myReader.Item("Fuels_CoalCoeficient") Is DBNull.Value Then
                                _CF = 0
                            Else
                                _CF = CSng(myReader.Item("Fuels_CoalCoeficient"))
                            End If
                        Catch ex As Exception
                            _CF = 0
                        End Try

                    Else
                        ' No row has this stamp: the record stays blank but keeps the requested
                        ' stamp, so a later UpdateNew would insert it under that stamp.
                        _FuelName = ""
                        _MERefers = False
                        _AERefers = False
                        _BoilerRefers = False
                        _IncineratorRefers = False
                        _OtherRefers = False

                        _CF = 0

                        _ConnectionString = VesselConnectionString
                    End If
                    ' Closing here and again in Finally is harmless, because Close may be called
                    ' on a reader or connection that is already closed.
                    myReader.Close()
                    myConnection.Close()
                Catch ex As Exception
                    ' Errors are shown to the user and swallowed, so the object is still
                    ' constructed, holding whatever fields were set before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuel_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    If myReader IsNot Nothing Then myReader.Close()
                    myConnection.Close()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _FuelName = ""
            _MERefers = False
            _AERefers = False
            _BoilerRefers = False
            _IncineratorRefers = False
            _OtherRefers = False

            _CF = 0

            _ConnectionString = VesselConnectionString
        End If
    End Sub


    ''' <summary>
    ''' Inserts the record only if no row with its stamp exists yet. It returns the inserted row
    ''' count (1 for one row) on success, -1 if the stamp is already present, -4 if the connection
    ''' string is empty, and 0 after a caught exception, because the function then falls through to
    ''' the default Integer result.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        'Resume after deletion
        Dim myConnection As SqlClient.SqlConnection
        Dim myConnectionString As String
        Dim myCommand As SqlClient.SqlCommand
        Dim mySQL As String
        Dim myReader As SqlClient.SqlDataReader = Nothing

        If ConnectionString <> "" Then
            myConnectionString = ConnectionString
            myConnection = New SqlClient.SqlConnection(myConnectionString)
            mySQL = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
            myCommand = New SqlClient.SqlCommand(mySQL, myConnection)
            myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader

                If myReader.Read = False Then
                    ' The reader must be closed before the INSERT runs on the same connection,
                    ' because a SqlConnection allows only one open reader unless multiple active
                    ' result sets are enabled.
                    myReader.Close()
                    ' No column list is given, so this insert relies on the Fuels table having
                    ' exactly these eight columns in this order. The UPDATE in UpdateEdit names
                    ' its columns and does not depend on order.
                    mySQL = "INSERT INTO Fuels VALUES (@ItemStamp, @FuelName, @MERefers, @AERefers, @BoilerRefers, @IncineratorRefers, @OtherRefers, @Fuels_CoalCoeficient)"
                    myCommand = New SqlClient.SqlCommand(mySQL, myConnection)
                    myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    myCommand.Parameters.AddWithValue("@FuelName", _FuelName)
                    myCommand.Parameters.AddWithValue("@MERefers", _MERefers)
                    myCommand.Parameters.AddWithValue("@AERefers", _AERefers)
                    myCommand.Parameters.AddWithValue("@BoilerRefers", _BoilerRefers)
                    myCommand.Parameters.AddWithValue("@IncineratorRefers", _IncineratorRefers)
                    myCommand.Parameters.AddWithValue("@OtherRefers", _OtherRefers)
                    myCommand.Parameters.AddWithValue("@Fuels_CoalCoeficient", _CF)

                    ' ExecuteNonQuery returns the number of rows inserted, which becomes the
                    ' function result after the logger is marked as synchronised.
                    Dim myOutcome As Integer = myCommand.ExecuteNonQuery
                    myConnection.Close()
                    ' The connection is already closed at this point, so the logger records
                    ' success with Synchronized set to Y only after the database work has
                    ' finished.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return myOutcome

                Else
                    myReader.Close()
                    myConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' A row with this stamp already exists, so nothing is written, and error code
                    ' -1 is both logged and returned.
                    ExportLogger.SyncError = CStr(-1) 'Item Resurrect Error
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If

            Catch ex As Exception
                ' On an exception the logger is not updated, and execution continues past End Try,
                ' so the function returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuel_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

            Finally
                If myReader IsNot Nothing Then myReader.Close()
                myConnection.Close()
            End Try
        Else
            ' With no connection string nothing is queried, and code -4 is both logged and
            ' returned.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4) 'Empty Connection String (Wrong Connection Details)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the existing row with the current field values. It returns the updated row count
    ''' on success, -2 when no row has the stamp, -4 for an empty connection string, and 0 after a
    ''' caught exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        'Update after edit
        Dim myConnection As SqlClient.SqlConnection
        Dim myConnectionString As String
        Dim myCommand As SqlClient.SqlCommand
        Dim mySQL As String
        Dim myReader As SqlClient.SqlDataReader = Nothing

        If ConnectionString <> "" Then
            myConnectionString = ConnectionString
            myConnection = New SqlClient.SqlConnection(myConnectionString)
            mySQL = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"
            myCommand = New SqlClient.SqlCommand(mySQL, myConnection)
            myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                myConnection.Open()
                myReader = myCommand.ExecuteReader
                ' The existence check makes an edit of a missing row report -2, rather than
                ' silently updating zero rows and returning 0.
                If myReader.Read = True Then 'Item exists, so update record
                    myReader.Close()
                    ' ItemStamp is set to its own value, so the key never changes; every other
                    ' column takes the current property values.
                    mySQL = "UPDATE Fuels SET ItemStamp=@ItemStamp, FuelName=@FuelName, MERefers=@MERefers, AERefers=@AERefers, BoilerRefers=@BoilerRefers, IncineratorRefers=@IncineratorRefers, OtherRefers=@OtherRefers, Fuels_CoalCoeficient=@Fuels_CoalCoeficient WHERE ItemStamp=@ItemStamp"
                    myCommand = New SqlClient.SqlCommand(mySQL, myConnection)
                    myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    myCommand.Parameters.AddWithValue("@FuelName", _FuelName)
                    myCommand.Parameters.AddWithValue("@MERefers", _MERefers)
                    myCommand.Parameters.AddWithValue("@AERefers", _AERefers)
                    myCommand.Parameters.AddWithValue("@BoilerRefers", _BoilerRefers)
                    myCommand.Parameters.AddWithValue("@IncineratorRefers", _IncineratorRefers)
                    myCommand.Parameters.AddWithValue("@OtherRefers", _OtherRefers)
                    myCommand.Parameters.AddWithValue("@Fuels_CoalCoeficient", _CF)

                    Dim myOutcome As Integer = myCommand.ExecuteNonQuery
                    myConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return myOutcome
                Else
                    ' The row is absent, so nothing is written, and code -2 is both logged and
                    ' returned.
                    myReader.Close()
                    myConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-2) 'Item does not exist (Delete or Wrong SyncFile)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2 'Orphaned Record
                End If

            Catch ex As Exception
                ' As in UpdateNew, the error is shown, the logger is left untouched and the
                ' function falls through to return 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExFuel_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                If myReader IsNot Nothing Then myReader.Close()
                myConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4) 'Empty Connection String (Wrong Connection Details)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Set by Dispose(Boolean); the class keeps no connection or reader in its fields, because each
    ''' method opens and closes its own.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Suppressing finalization has no effect on cleanup here, because the class declares no
        ' finalizer.
        GC.SuppressFinalize(Me)
    End Sub
End Class
