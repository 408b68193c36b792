' Keeps one row of the Ports table in memory and moves it to and from SQL Server. A new instance
' either gets a fresh GUID stamp or is filled by looking an existing stamp up. LoadByItemStamp and
' LoadByName refill an existing instance, and UpdateNew, UpdateEdit and UpdateDelete write its
' fields back. Each method that touches the database opens its own SqlConnection from
' ConnectionString, runs parameterized SQL and closes it, so no connection is kept between calls.
' Exceptions raised inside those Try blocks are not passed to the caller; they are shown in a
' DevExpress message box, and the write methods report their other outcomes as negative integer
' codes.
Imports System.Data.SqlClient

Public Class clsPortLocal
    Implements IDisposable

    ''' <summary>
    ''' Row key of Ports (PRT_ItemStamp): UpdateEdit, UpdateDelete and LoadByItemStamp all find the
    ''' row by this value, and new records get a fresh GUID string here.
    ''' </summary>
    Private _ItemStamp As String                'xxxx-xxxx
    Private _PortNameLocal As String            'GDANSK
    Private _PortCountryLocal As String         'POLAND
    Private _PortPrefixLocal As String          'GDA
    Private _IsEUPortLocal As Boolean           'True or False
    ''' <summary>
    ''' Only stored, loaded and written back; no code in this class reads it to decide whether
    ''' _EUPortToDateLocal is used.
    ''' </summary>
    Private _IsEUPortToDateLocal As Boolean           'Jak True to trzeba dac date
    ''' <summary>
    ''' Falls back to Today whenever a load finds no row or the column is NULL, so after any
    ''' completed load it holds a real date.
    ''' </summary>
    Private _EUPortToDateLocal As Date          '15.11.2024
    ''' <summary>
    ''' Read at call time by every database method, so changing the property redirects all later
    ''' loads and writes.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property PortNameLocal As String
        Get
            Return _PortNameLocal
        End Get
        Set(value As String)
            _PortNameLocal = value
        End Set
    End Property
    Public Property PortCountryLocal As String
        Get
            Return _PortCountryLocal
        End Get
        Set(value As String)
            _PortCountryLocal = value
        End Set
    End Property
    Public Property PortPrefixLocal As String
        Get
            Return _PortPrefixLocal
        End Get
        Set(value As String)
            _PortPrefixLocal = value
        End Set
    End Property
    Public Property IsEUPortLocal As Boolean
        Get
            Return _IsEUPortLocal
        End Get
        Set(value As Boolean)
            _IsEUPortLocal = value
        End Set
    End Property
    Public Property IsEUPortToDateLocal As Boolean
        Get
            Return _IsEUPortToDateLocal
        End Get
        Set(value As Boolean)
            _IsEUPortToDateLocal = value
        End Set
    End Property
    Public Property EUPortToDateLocal As Date
        Get
            Return _EUPortToDateLocal
        End Get
        Set(value As Date)
            _EUPortToDateLocal = value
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

    ''' <summary>
    ''' Builds a blank record that has no row yet; because the stamp is already a new GUID,
    ''' UpdateNew can insert it straight away.
    ''' </summary>
    Sub New(ByVal nConnectionString As String)

        _ConnectionString = nConnectionString

        _ItemStamp = Guid.NewGuid.ToString
        _PortNameLocal = ""
        _PortCountryLocal = ""
        _PortPrefixLocal = ""
        _IsEUPortLocal = False
        _IsEUPortToDateLocal = False
        _EUPortToDateLocal = Today

    End Sub

    ''' <summary>
    ''' With a non-empty stamp the fields are filled from the matching Ports row; with an empty
    ''' stamp it behaves like the first constructor.
    ''' </summary>
    Sub New(ByVal ItemStamp As String, ByVal nConnectionString As String, Optional IsFromExport As Boolean = False)

        If ItemStamp <> "" Then

            _ItemStamp = ItemStamp
            _ConnectionString = nConnectionString

            ' With an empty connection string only ItemStamp and ConnectionString are set; the
            ' rest keep .NET defaults (Nothing strings, False, Date.MinValue), not the "" and
            ' Today a blank record gets.
            If ConnectionString <> "" Then
                Dim ZALVINIAConnection As New SqlConnection(ConnectionString)
                Dim TSSSQL As String = ""

                TSSSQL = "SELECT * FROM Ports WHERE PRT_ItemStamp=@PRT_ItemStamp"

                Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
                TSSSQLCommand.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)
                Try
                    ZALVINIAConnection.Open()
                    Dim TSSSQLDataReader As SqlDataReader
                    TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                    ' Only the first row is read, so the stamp is treated as identifying one row.
                    If TSSSQLDataReader.Read Then
                        ' Each NULL column maps to "", False or Today, the same values a blank
                        ' record starts with.
                        If TSSSQLDataReader("PRT_PortName") Is DBNull.Value Then
                            _PortNameLocal = ""
                        Else
                            _PortNameLocal = TSSSQLDataReader("PRT_PortName").ToString
                        End If
                        If TSSSQLDataReader("PRT_PortCountry") Is DBNull.Value Then
                            _PortCountryLocal = ""
                        Else
                            _PortCountryLocal = TSSSQLDataReader("PRT_PortCountry").ToString
                        End If
                        If TSSSQLDataReader("PRT_PortPrefix") Is DBNull.Value Then
                            _PortPrefixLocal = ""
                        Else
                            _PortPrefixLocal = TSSSQLDataReader("PRT_PortPrefix").ToString
                        End If
                        If TSSSQLDataReader("PRT_IsEUPort") Is DBNull.Value Then
                            _IsEUPortLocal = False
                        Else
                            ' CBool converts the stored column value to Boolean; a value CBool
                            ' cannot convert raises an exception and lands in the Catch below.
                            _IsEUPortLocal = CBool(TSSSQLDataReader("PRT_IsEUPort"))
                        End If
                        If TSSSQLDataReader("PRT_IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateLocal = False
                        Else
                            _IsEUPortToDateLocal = CBool(TSSSQLDataReader("PRT_IsEUPortToDate"))
                        End If
                        If TSSSQLDataReader("PRT_EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateLocal = Today
                        Else
                            _EUPortToDateLocal = CDate(TSSSQLDataReader("PRT_EUPortToDate"))
                        End If
                    Else
                        ' No matching row: the requested stamp is kept, so a later UpdateNew
                        ' inserts the record under that same stamp.
                        _PortNameLocal = ""
                        _PortCountryLocal = ""
                        _PortPrefixLocal = ""
                        _IsEUPortLocal = False
                        _IsEUPortToDateLocal = False
                        _EUPortToDateLocal = Today
                        _ConnectionString = nConnectionString
                    End If
                    TSSSQLDataReader.Close()
                    ZALVINIAConnection.Close()
                Catch ex As Exception
                    ' Fields assigned before the exception keep their loaded values and the rest
                    ' keep defaults; the object is still constructed and returned to the caller.
                    ZALVINIAConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp is read as a request for a new, blank record.
            _ItemStamp = Guid.NewGuid.ToString
            _PortNameLocal = ""
            _PortCountryLocal = ""
            _PortPrefixLocal = ""
            _IsEUPortLocal = False
            _IsEUPortToDateLocal = False
            _EUPortToDateLocal = Today
            _ConnectionString = nConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Refills an existing instance by stamp with the same column mapping as the constructor, so
    ''' the two must be kept in step.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal nItemStamp As String)

        If nItemStamp <> "" Then

            _ItemStamp = nItemStamp

            ' With no connection string only _ItemStamp changes; every other field keeps the
            ' values of whatever record the instance held before.
            If ConnectionString <> "" Then
                Dim ZALVINIAConnection As New SqlConnection(ConnectionString)
                Dim TSSSQL As String = ""

                TSSSQL = "SELECT * FROM Ports WHERE PRT_ItemStamp=@PRT_ItemStamp"

                Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
                TSSSQLCommand.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)
                Try
                    ZALVINIAConnection.Open()
                    Dim TSSSQLDataReader As SqlDataReader
                    TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                    If TSSSQLDataReader.Read Then
                        If TSSSQLDataReader("PRT_PortName") Is DBNull.Value Then
                            _PortNameLocal = ""
                        Else
                            _PortNameLocal = TSSSQLDataReader("PRT_PortName").ToString
                        End If
                        If TSSSQLDataReader("PRT_PortCountry") Is DBNull.Value Then
                            _PortCountryLocal = ""
                        Else
                            _PortCountryLocal = TSSSQLDataReader("PRT_PortCountry").ToString
                        End If
                        If TSSSQLDataReader("PRT_PortPrefix") Is DBNull.Value Then
                            _PortPrefixLocal = ""
                        Else
                            _PortPrefixLocal = TSSSQLDataReader("PRT_PortPrefix").ToString
                        End If
                        If TSSSQLDataReader("PRT_IsEUPort") Is DBNull.Value Then
                            _IsEUPortLocal = False
                        Else
                            _IsEUPortLocal = CBool(TSSSQLDataReader("PRT_IsEUPort"))
                        End If
                        If TSSSQLDataReader("PRT_IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateLocal = False
                        Else
                            _IsEUPortToDateLocal = CBool(TSSSQLDataReader("PRT_IsEUPortToDate"))
                        End If
                        If TSSSQLDataReader("PRT_EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateLocal = Today
                        Else
                            _EUPortToDateLocal = CDate(TSSSQLDataReader("PRT_EUPortToDate"))
                        End If
                    Else
                        ' No row found: fields are reset but the requested stamp is kept.
                        _PortNameLocal = ""
                        _PortCountryLocal = ""
                        _PortPrefixLocal = ""
                        _IsEUPortLocal = False
                        _IsEUPortToDateLocal = False
                        _EUPortToDateLocal = Today
                    End If
                    TSSSQLDataReader.Close()
                    ZALVINIAConnection.Close()
                Catch ex As Exception
                    ZALVINIAConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp resets the instance to a blank record under a new GUID;
            ' ConnectionString is left as it was.
            _ItemStamp = Guid.NewGuid.ToString
            _PortNameLocal = ""
            _PortCountryLocal = ""
            _PortPrefixLocal = ""
            _IsEUPortLocal = False
            _IsEUPortToDateLocal = False
            _EUPortToDateLocal = Today

        End If

    End Sub

    ''' <summary>
    ''' Looks a port up by name instead of stamp; here the stamp is taken from the row and the name
    ''' is kept as passed in.
    ''' </summary>
    Public Sub LoadByName(ByVal nName As String)

        If nName <> "" Then

            ' Set before the query, so the name is never re-read from the row; with an empty
            ' connection string this is the only field that changes.
            _PortNameLocal = nName

            If ConnectionString <> "" Then
                Dim ZALVINIAConnection As New SqlConnection(ConnectionString)
                Dim TSSSQL As String = ""

                ' No ORDER BY: if several rows share the name, the first one the server returns
                ' wins.
                TSSSQL = "SELECT * FROM Ports WHERE PRT_PortName=@PRT_PortName"

                Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
                TSSSQLCommand.Parameters.AddWithValue("@PRT_PortName", _PortNameLocal)
                Try
                    ZALVINIAConnection.Open()
                    Dim TSSSQLDataReader As SqlDataReader
                    TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                    If TSSSQLDataReader.Read Then
                        ' A NULL stamp becomes "", and UpdateEdit or UpdateDelete would then
                        ' search for the literal empty stamp.
                        If TSSSQLDataReader("PRT_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = TSSSQLDataReader("PRT_ItemStamp").ToString
                        End If
                        If TSSSQLDataReader("PRT_PortCountry") Is DBNull.Value Then
                            _PortCountryLocal = ""
                        Else
                            _PortCountryLocal = TSSSQLDataReader("PRT_PortCountry").ToString
                        End If
                        If TSSSQLDataReader("PRT_PortPrefix") Is DBNull.Value Then
                            _PortPrefixLocal = ""
                        Else
                            _PortPrefixLocal = TSSSQLDataReader("PRT_PortPrefix").ToString
                        End If
                        If TSSSQLDataReader("PRT_IsEUPort") Is DBNull.Value Then
                            _IsEUPortLocal = False
                        Else
                            _IsEUPortLocal = CBool(TSSSQLDataReader("PRT_IsEUPort"))
                        End If
                        If TSSSQLDataReader("PRT_IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateLocal = False
                        Else
                            _IsEUPortToDateLocal = CBool(TSSSQLDataReader("PRT_IsEUPortToDate"))
                        End If
                        If TSSSQLDataReader("PRT_EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateLocal = Today
                        Else
                            _EUPortToDateLocal = CDate(TSSSQLDataReader("PRT_EUPortToDate"))
                        End If
                    Else
                        ' No row found: _ItemStamp is not touched and keeps whatever value the
                        ' instance held before this call.
                        _PortNameLocal = nName
                        _PortCountryLocal = ""
                        _PortPrefixLocal = ""
                        _IsEUPortLocal = False
                        _IsEUPortToDateLocal = False
                        _EUPortToDateLocal = Today
                    End If
                    TSSSQLDataReader.Close()
                    ZALVINIAConnection.Close()
                Catch ex As Exception
                    ZALVINIAConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty name gives a blank record with a new GUID and an empty name.
            _ItemStamp = Guid.NewGuid.ToString
            _PortNameLocal = nName
            _PortCountryLocal = ""
            _PortPrefixLocal = ""
            _IsEUPortLocal = False
            _IsEUPortToDateLocal = False
            _EUPortToDateLocal = Today
        End If

    End Sub

    ''' <summary>
    ''' Inserts this record. It returns the inserted row count (1 on success), -1 if the prefix is
    ''' already used and -4 without a connection string. After a caught exception it returns 0, the
    ''' Integer default at End Function.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If ConnectionString <> "" Then
            Dim ZALVINIAConnection As New SqlConnection(ConnectionString)
            Dim TSSSQL As String = ""

            'Check if new code is already exists.
            TSSSQL = "SELECT * FROM Ports WHERE PRT_PortPrefix=@PRT_PortPrefix"

            ' Uniqueness is checked on PortPrefix, not on stamp or name; for example, saving a
            ' second port with prefix "GDA" returns -1 and writes nothing.
            Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
            TSSSQLCommand.Parameters.AddWithValue("@PRT_PortPrefix", _PortPrefixLocal)
            Try
                ZALVINIAConnection.Open()
                Dim TSSSQLDataReader As SqlDataReader
                TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                If Not TSSSQLDataReader.Read Then
                    ' The reader must be closed before the next command runs on this same
                    ' connection, because SqlConnection allows only one open reader unless MARS is
                    ' enabled.
                    TSSSQLDataReader.Close()

                    ' With no column list the values bind by position, so these seven parameters
                    ' must match the number and order of the Ports columns exactly.
                    TSSSQL = "INSERT INTO Ports VALUES (@PRT_ItemStamp, @PRT_PortName, @PRT_PortCountry, @PRT_PortPrefix, @PRT_IsEUPort, @PRT_IsEUPortToDate, @PRT_EUPortToDate)"

                    Dim TSSSQLCommand1 As New SqlCommand(TSSSQL, ZALVINIAConnection)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_PortName", _PortNameLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_PortCountry", _PortCountryLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_PortPrefix", _PortPrefixLocal)
                    ' AddWithValue infers the SQL type from the .NET value, so the Boolean fields
                    ' go as bit and the Date as datetime.
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_IsEUPort", _IsEUPortLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_IsEUPortToDate", _IsEUPortToDateLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_EUPortToDate", _EUPortToDateLocal)

                    Dim RowCount As Integer = TSSSQLCommand1.ExecuteNonQuery                                 'Return record updated count

                    ZALVINIAConnection.Close()
                    Return RowCount
                Else
                    TSSSQLDataReader.Close()
                    ZALVINIAConnection.Close()
                    Return -1   'Record already exists
                End If
            Catch ex As Exception
                ' After the message box, control leaves the Try block and falls through to End
                ' Function, so the caller gets 0.
                ZALVINIAConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 means the same thing in all three write methods; -1, -2 and -3 each belong to a
            ' single method.
            Return -4   'No connection string defined
        End If

    End Function

    ''' <summary>
    ''' Overwrites every column of the row whose stamp is _ItemStamp. It returns the updated row
    ''' count, -2 when no row has that stamp, -4 without a connection string and 0 after a caught
    ''' exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If ConnectionString <> "" Then
            Dim ZALVINIAConnection As New SqlConnection(ConnectionString)
            Dim TSSSQL As String = ""

            TSSSQL = "SELECT * FROM Ports WHERE PRT_ItemStamp=@PRT_ItemStamp"

            Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
            TSSSQLCommand.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)
            Try
                ZALVINIAConnection.Open()
                Dim TSSSQLDataReader As SqlDataReader
                TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                If TSSSQLDataReader.Read Then
                    TSSSQLDataReader.Close()

                    ' PRT_ItemStamp is set to its own value, so the key stays the same; the prefix
                    ' check from UpdateNew is not applied here.
                    TSSSQL = "UPDATE Ports SET PRT_ItemStamp=@PRT_ItemStamp, PRT_PortName=@PRT_PortName, PRT_PortCountry=@PRT_PortCountry, PRT_PortPrefix=@PRT_PortPrefix, " &
                             "PRT_IsEUPort=@PRT_IsEUPort, PRT_IsEUPortToDate=@PRT_IsEUPortToDate, PRT_EUPortToDate=@PRT_EUPortToDate WHERE PRT_ItemStamp=@PRT_ItemStamp"

                    Dim TSSSQLCommand1 As New SqlCommand(TSSSQL, ZALVINIAConnection)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_PortName", _PortNameLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_PortCountry", _PortCountryLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_PortPrefix", _PortPrefixLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_IsEUPort", _IsEUPortLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_IsEUPortToDate", _IsEUPortToDateLocal)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_EUPortToDate", _EUPortToDateLocal)

                    Dim RowCount As Integer = TSSSQLCommand1.ExecuteNonQuery                                'Return record updated count

                    ZALVINIAConnection.Close()
                    Return RowCount
                Else
                    TSSSQLDataReader.Close()
                    ZALVINIAConnection.Close()
                    Return -2   'Record doesn't exist for update
                End If
            Catch ex As Exception
                ZALVINIAConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            Return -4   'No connection string defined
        End If

    End Function

    ''' <summary>
    ''' Removes the row with this stamp. It returns the deleted row count (normally 1, which
    ''' DeleteAll in clsPortLocalList relies on), -3 when no row exists, -4 without a connection
    ''' string and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If ConnectionString <> "" Then
            Dim ZALVINIAConnection As New SqlConnection(ConnectionString)
            Dim TSSSQL As String = ""

            TSSSQL = "SELECT * FROM Ports WHERE PRT_ItemStamp=@PRT_ItemStamp"

            Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
            TSSSQLCommand.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)
            Try
                ZALVINIAConnection.Open()
                Dim TSSSQLDataReader As SqlDataReader
                TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                If TSSSQLDataReader.Read Then
                    TSSSQLDataReader.Close()

                    ' T-SQL lets FROM be left out of DELETE, so this deletes from Ports.
                    TSSSQL = "DELETE Ports WHERE PRT_ItemStamp=@PRT_ItemStamp"

                    Dim TSSSQLCommand1 As New SqlCommand(TSSSQL, ZALVINIAConnection)
                    TSSSQLCommand1.Parameters.AddWithValue("@PRT_ItemStamp", _ItemStamp)

                    Dim RowCount As Integer = TSSSQLCommand1.ExecuteNonQuery                                'Return record updated count

                    ZALVINIAConnection.Close()
                    ' ExecuteNonQuery counts every row removed, so rows sharing one stamp give a
                    ' value above 1.
                    Return RowCount
                Else
                    TSSSQLDataReader.Close()
                    ZALVINIAConnection.Close()
                    Return -3   'Record doesn't exist for delete
                End If
            Catch ex As Exception
                ZALVINIAConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            Return -4   'No connection string defined
        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' The class holds no unmanaged resources, so Dispose only sets this flag; the connections are
    ''' already closed inside each method.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so both paths only mark the instance as disposed.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' No finalizer is declared here, so this call only prevents one declared in a subclass
        ' from running.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
