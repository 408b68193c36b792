''' <summary>
''' Maps one row of the Economizer table, found by its ECO_ItemStamp, to an object that can be read,
''' inserted or updated. The one-argument constructor makes a new item with a fresh GUID stamp and
''' the next ECO_Count. The two-argument constructor and Load read an existing row by stamp.
''' UpdateNew inserts only when the stamp is absent, and UpdateEdit updates only when it is present.
''' Each of these methods opens and closes its own SqlConnection. Database errors go to a DevExpress
''' message box instead of being thrown, so callers must check return codes and field values.
''' </summary>
Public Class clsECODataMatrixItem
    Implements IDisposable
    ''' <summary>
    ''' This is the row key used in every WHERE clause. It is a GUID string for new items, or the
    ''' caller's stamp for loaded ones.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' For a new item this is MAX(ECO_Count)+1 at construction time. For a loaded item it is the
    ''' stored ECO_Count.
    ''' </summary>
    Private _Count As Integer
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property

    Private _ValueDescription As String
    Public Property ValueDescription As String
        Get
            Return _ValueDescription
        End Get
        Set(value As String)
            _ValueDescription = value
        End Set
    End Property

    Private _ColumnAddressCSV As String
    Public Property ColumnAddressCSV As String
        Get
            Return _ColumnAddressCSV
        End Get
        Set(value As String)
            _ColumnAddressCSV = value
        End Set
    End Property

    Private _ColumnTitleCSV As String
    Public Property ColumnTitleCSV As String
        Get
            Return _ColumnTitleCSV
        End Get
        Set(value As String)
            _ColumnTitleCSV = value
        End Set
    End Property

    ''' <summary>
    ''' Read from and written to the ECO_ColumnTitleDAT column, not a column named after this
    ''' property.
    ''' </summary>
    Private _AlternativeSesonalConsumption As String
    Public Property AlternativeSesonalConsumption As String
        Get
            Return _AlternativeSesonalConsumption
        End Get
        Set(value As String)
            _AlternativeSesonalConsumption = value
        End Set
    End Property

    Private _AlternativeConsumption As Double
    Public Property AlternativeConsumption As Double
        Get
            Return _AlternativeConsumption
        End Get
        Set(value As Double)
            _AlternativeConsumption = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value turns off all database access. Constructors and Load then fall back to
    ''' defaults, and both Update methods return -4.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' _ConnectionString must be set before GetCount runs, because GetCount reads it. Swapping
    ''' these lines would always give Count 0.
    ''' </summary>
    Sub New(ByVal nConnectionString As String)
        _ConnectionString = nConnectionString
        ' A new GUID gives a stamp that will not match an existing row, so a later UpdateNew
        ' inserts instead of returning -1.
        _ItemStamp = Guid.NewGuid().ToString()
        ' The number is only reserved when UpdateNew inserts the row. Two items built before
        ' either is saved get the same Count; with MAX 7, both get 8.
        _Count = GetCount()
        _ValueDescription = ""
        _ColumnAddressCSV = ""
        _ColumnTitleCSV = ""
        _AlternativeSesonalConsumption = ""
        _AlternativeConsumption = 0
    End Sub

    ''' <summary>
    ''' A non-empty stamp loads that row. An empty stamp behaves like the one-argument constructor
    ''' and creates a new stamp and count.
    ''' </summary>
    Sub New(ByVal nItemStamp As String, ByVal nConnectionString As String)
        If nItemStamp <> "" Then
            _ItemStamp = nItemStamp
            _ConnectionString = nConnectionString
            If ConnectionString <> "" Then
                ' This local shadows the property but holds the same value just assigned from
                ' nConnectionString.
                Dim ConnectionString As String = Me.ConnectionString
                Dim connection As New SqlClient.SqlConnection(ConnectionString)
                Dim query As String = "SELECT * FROM Economizer WHERE ECO_ItemStamp=@ECO_ItemStamp"
                Dim command As New SqlClient.SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ECO_ItemStamp", _ItemStamp)
                '
                Try
                    connection.Open()
                    Dim DTRead As SqlClient.SqlDataReader = command.ExecuteReader
                    ' If no row matches, the fields keep their type defaults: Count 0,
                    ' AlternativeConsumption 0, and Nothing for the strings. The other branches
                    ' use empty strings instead.
                    If DTRead.Read = True Then
                        ' CInt and CDbl throw on a DBNull column and jump to the Catch. Fields
                        ' assigned earlier in this block keep their new values. ToString on DBNull
                        ' gives an empty string.
                        _Count = CInt(DTRead("ECO_Count"))
                        _ValueDescription = DTRead("ECO_ValueDescription").ToString()
                        _ColumnAddressCSV = DTRead("ECO_ColumnAddressCSV").ToString()
                        _ColumnTitleCSV = DTRead("ECO_ColumnTitleCSV").ToString()
                        _AlternativeSesonalConsumption = DTRead("ECO_ColumnTitleDAT").ToString()
                        _AlternativeConsumption = CDbl(DTRead("ECO_AlternativeConsumption"))
                    End If
                    DTRead.Close()
                    connection.Close()
                Catch ex As Exception
                    connection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsECODataMatrixItem-New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
            Else
                ' Without a connection string the given stamp is kept, but Count becomes 0 instead
                ' of a next number, because GetCount is not called.
                _Count = 0
                _ValueDescription = ""
                _ColumnAddressCSV = ""
                _ColumnTitleCSV = ""
                _AlternativeSesonalConsumption = ""
                _AlternativeConsumption = 0
                Exit Sub
            End If
        Else
            ' This is the same setup as the one-argument constructor, so the two paths must be
            ' changed together.
            _ConnectionString = nConnectionString
            _ItemStamp = Guid.NewGuid().ToString()
            _Count = GetCount()
            _ValueDescription = ""
            _ColumnAddressCSV = ""
            _ColumnTitleCSV = ""
            _AlternativeSesonalConsumption = ""
            _AlternativeConsumption = 0
        End If
    End Sub

    ''' <summary>
    ''' Reuses the existing ConnectionString. If no row matches, only ItemStamp changes and the
    ''' other fields keep their previous values. Loading a missing stamp into a filled item leaves
    ''' stale data under the new key.
    ''' </summary>
    Public Sub Load(ByVal nItemStamp As String)
        If nItemStamp <> "" Then
            _ItemStamp = nItemStamp
            ' The check reads the property and the next line reads the field. Both return the same
            ' stored value.
            If ConnectionString <> "" Then
                Dim ConnectionString As String = Me._ConnectionString
                Dim connection As New SqlClient.SqlConnection(ConnectionString)
                Dim query As String = "SELECT * FROM Economizer WHERE ECO_ItemStamp=@ECO_ItemStamp"
                Dim command As New SqlClient.SqlCommand(query, connection)
                command.Parameters.AddWithValue("@ECO_ItemStamp", _ItemStamp)
                '
                Try
                    connection.Open()
                    Dim DTRead As SqlClient.SqlDataReader = command.ExecuteReader
                    If DTRead.Read = True Then
                        _Count = CInt(DTRead("ECO_Count"))
                        _ValueDescription = DTRead("ECO_ValueDescription").ToString()
                        _ColumnAddressCSV = DTRead("ECO_ColumnAddressCSV").ToString()
                        _ColumnTitleCSV = DTRead("ECO_ColumnTitleCSV").ToString()
                        _AlternativeSesonalConsumption = DTRead("ECO_ColumnTitleDAT").ToString()
                        _AlternativeConsumption = CDbl(DTRead("ECO_AlternativeConsumption"))
                    End If
                    DTRead.Close()
                    connection.Close()
                Catch ex As Exception
                    connection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsECODataMatrixItem-Load", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
            Else
                _Count = 0
                _ValueDescription = ""
                _ColumnAddressCSV = ""
                _ColumnTitleCSV = ""
                _AlternativeSesonalConsumption = ""
                _AlternativeConsumption = 0
                Exit Sub
            End If
        Else
            ' An empty stamp makes this a new item: a fresh GUID and the next count.
            ' ConnectionString stays as it was.
            _ItemStamp = Guid.NewGuid().ToString()
            _Count = GetCount()
            _ValueDescription = ""
            _ColumnAddressCSV = ""
            _ColumnTitleCSV = ""
            _AlternativeSesonalConsumption = ""
            _AlternativeConsumption = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the rows inserted (1 on success), -1 if the stamp already exists, and -4 with no
    ''' connection string. After an exception result was never assigned, so it returns 0.
    ''' IsFromExport and SyncFileName are not read.
    ''' </summary>
    Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim result As Integer
        '
        If ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim Connection As New SqlClient.SqlConnection(ConnectionString)
            Dim Query As String = "SELECT * FROM Economizer WHERE ECO_ItemStamp=@ECO_ItemStamp"
            Dim command As New SqlClient.SqlCommand(Query, Connection)
            command.Parameters.AddWithValue("@ECO_ItemStamp", _ItemStamp)
            '
            Try
                Connection.Open()
                Dim DTRead As SqlClient.SqlDataReader = command.ExecuteReader
                ' The reader must be closed before the INSERT runs on the same connection, because
                ' a SqlConnection allows only one open reader by default.
                If DTRead.Read = False Then
                    DTRead.Close()
                    ' The INSERT names no columns. The table's column order must match this
                    ' parameter order exactly: stamp, count, description, address CSV, title CSV,
                    ' the DAT column, then alternative consumption.
                    Query = "INSERT INTO Economizer VALUES (@ECO_ItemStamp, @ECO_Count, @ECO_ValueDescription, @ECO_ColumnAddressCSV, @ECO_ColumnTitleCSV, @ECO_ColumnTitleDAT, @ECO_AlternativeConsumption)"
                    Dim InsCommand As New SqlClient.SqlCommand(Query, Connection)
                    InsCommand.Parameters.AddWithValue("@ECO_ItemStamp", _ItemStamp)
                    InsCommand.Parameters.AddWithValue("@ECO_Count", _Count)
                    InsCommand.Parameters.AddWithValue("@ECO_ValueDescription", _ValueDescription)
                    InsCommand.Parameters.AddWithValue("@ECO_ColumnAddressCSV", _ColumnAddressCSV)
                    InsCommand.Parameters.AddWithValue("@ECO_ColumnTitleCSV", _ColumnTitleCSV)
                    InsCommand.Parameters.AddWithValue("@ECO_ColumnTitleDAT", _AlternativeSesonalConsumption)
                    InsCommand.Parameters.AddWithValue("@ECO_AlternativeConsumption", _AlternativeConsumption)
                    '
                    result = InsCommand.ExecuteNonQuery()
                    Connection.Close()
                Else
                    Connection.Close()
                    ' The existing row is left untouched. Callers wanting an overwrite must call
                    ' UpdateEdit.
                    result = -1 ' Esiste già!
                End If
            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsECODataMatrixItem-UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            result = -4 ' Database non accessibile!
        End If
        '
        Return result
    End Function

    ''' <summary>
    ''' Returns the rows updated (normally 1), -2 when no row has this stamp, -4 with no connection
    ''' string, and 0 after an exception.
    ''' </summary>
    Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim result As Integer
        '
        If ConnectionString <> "" Then
            Dim ConnectionString As String = Me.ConnectionString
            Dim Connection As New SqlClient.SqlConnection(ConnectionString)
            Dim Query As String = "SELECT * FROM Economizer WHERE ECO_ItemStamp=@ECO_ItemStamp"
            Dim command As New SqlClient.SqlCommand(Query, Connection)
            command.Parameters.AddWithValue("@ECO_ItemStamp", _ItemStamp)
            '
            Try
                Connection.Open()
                Dim DTRead As SqlClient.SqlDataReader = command.ExecuteReader
                If DTRead.Read = True Then
                    ' The reader is closed before the UPDATE for the same
                    ' one-reader-per-connection reason as in UpdateNew.
                    DTRead.Close()
                    ' The row is found by the current _ItemStamp. Changing ItemStamp before this
                    ' call targets another row, or returns -2, rather than renaming the stored
                    ' one.
                    Query = "UPDATE Economizer SET ECO_ItemStamp=@ECO_ItemStamp, ECO_Count=@ECO_Count, ECO_ValueDescription=@ECO_ValueDescription, ECO_ColumnAddressCSV=@ECO_ColumnAddressCSV, ECO_ColumnTitleCSV=@ECO_ColumnTitleCSV, ECO_ColumnTitleDAT=@ECO_ColumnTitleDAT, ECO_AlternativeConsumption=@ECO_AlternativeConsumption WHERE ECO_ItemStamp=@ECO_ItemStamp"
                    Dim UpdCommand As New SqlClient.SqlCommand(Query, Connection)
                    UpdCommand.Parameters.AddWithValue("@ECO_ItemStamp", _ItemStamp)
                    UpdCommand.Parameters.AddWithValue("@ECO_Count", _Count)
                    UpdCommand.Parameters.AddWithValue("@ECO_ValueDescription", _ValueDescription)
                    UpdCommand.Parameters.AddWithValue("@ECO_ColumnAddressCSV", _ColumnAddressCSV)
                    UpdCommand.Parameters.AddWithValue("@ECO_ColumnTitleCSV", _ColumnTitleCSV)
                    UpdCommand.Parameters.AddWithValue("@ECO_ColumnTitleDAT", _AlternativeSesonalConsumption)
                    UpdCommand.Parameters.AddWithValue("@ECO_AlternativeConsumption", _AlternativeConsumption)
                    '
                    result = UpdCommand.ExecuteNonQuery()
                    Connection.Close()
                Else
                    Connection.Close()
                    result = -2 ' Non esiste!
                End If
            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsECODataMatrixItem-UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        Else
            result = -4 ' Database non accessibile!
        End If
        '
        Return result
    End Function
    '
    Private Function GetCount() As Integer
        ' Starts at 0, and that is what comes back when there is no connection string or the query
        ' fails. A new item then gets Count 0.
        Dim resVal As Integer = 0
        If _ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim connection As New SqlClient.SqlConnection(ConnectionString)
            ' The next number is MAX plus one across the whole table. With counts 1, 2 and 5
            ' stored, the next item gets 6, so gaps are not reused.
            Dim query As String = "SELECT MAX(ECO_Count) as MAXCount FROM Economizer"
            Dim command As New SqlClient.SqlCommand(query, connection)
            Try
                connection.Open()
                Dim DTRead As SqlClient.SqlDataReader = command.ExecuteReader
                If DTRead.Read = True Then
                    ' MAX over an empty table returns a single NULL row, so the first item ever
                    ' created gets 1.
                    If DTRead("MAXCount") Is DBNull.Value Then
                        resVal = 1
                    Else
                        resVal = CInt(DTRead("MAXCount")) + 1
                    End If
                Else
                    resVal = 1
                End If
                DTRead.Close()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                ' resVal is still 0 here, so a failed lookup gives Count 0 rather than a next
                ' number.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsECODataMatrixItem-GetCount", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            End Try
        End If
        Return resVal
    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' Only marks disposal. Every connection is already closed inside the method that opened it.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
