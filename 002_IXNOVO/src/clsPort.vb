' Holds one row of the Ports table in memory and moves it to and from SQL Server through ADO.NET.
' A constructor or one of the Load methods fills the fields by ItemStamp, port name or prefix.
' Each opens its own SqlConnection, reads the first matching row and closes the connection again,
' so the object keeps no open connection between calls. GetIsEUPort answers from the loaded fields
' alone, without touching the database. UpdateNew, UpdateEdit and UpdateDelete write the current
' values back, each first running a SELECT to see whether a matching row exists, and return rows
' affected or a negative code, while database errors are shown in a DevExpress message box instead
' of being thrown to the caller.
Imports System.Data.SqlClient

''' <summary>
''' Wherever a row is missing, a column is DBNull or no key is given, text fields default to empty
''' strings, flags to False and the cutoff date to Date.Today. After the first constructor or any
''' load that ran its query, every property can be read without null checks.
''' </summary>
Public Class clsPort
    Implements IDisposable

#Region "Property Region"
    ''' <summary>
    ''' Key of the row in Ports, kept as text; new objects get a fresh GUID string, and UpdateEdit
    ''' and UpdateDelete find their row only through this value.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal Value As String)
            _ItemStamp = Value
        End Set
    End Property


    ''' <summary>
    ''' Matched exactly by LoadByName, so whether case or accents matter follows the collation of
    ''' the database column.
    ''' </summary>
    Private _PortNameCommon As String
    Public Property PortNameCommon() As String
        Get
            Return _PortNameCommon
        End Get
        Set(ByVal Value As String)
            _PortNameCommon = Value
        End Set
    End Property

    Private _PortCountryCommon As String
    Public Property PortCountryCommon() As String
        Get
            Return _PortCountryCommon
        End Get
        Set(ByVal Value As String)
            _PortCountryCommon = Value
        End Set
    End Property

    ''' <summary>
    ''' Port code used as the lookup key of LoadByCode and as the duplicate check of UpdateNew; an
    ''' empty value also makes GetIsEUPort skip the cutoff date.
    ''' </summary>
    Private _PrefixCommon As String
    Public Property PrefixCommon() As String
        Get
            Return _PrefixCommon
        End Get
        Set(ByVal Value As String)
            _PrefixCommon = Value
        End Set
    End Property

    Private _IsEUPortCommon As Boolean
    Public Property IsEUPortCommon() As Boolean
        Get
            Return _IsEUPortCommon
        End Get
        Set(ByVal Value As Boolean)
            _IsEUPortCommon = Value
        End Set
    End Property


    ''' <summary>
    ''' When True, GetIsEUPort treats EUPortToDateCommon as the last day the port counts as EU,
    ''' instead of returning IsEUPortCommon.
    ''' </summary>
    Private _IsEUPortToDateCommon As Boolean
    Public Property IsEUPortToDateCommon() As Boolean
        Get
            Return _IsEUPortToDateCommon
        End Get
        Set(ByVal Value As Boolean)
            _IsEUPortToDateCommon = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Date.Today, so a port with no stored date gets a cutoff of the day it was loaded
    ''' or created.
    ''' </summary>
    Private _EUPortToDateCommon As Date
    Public Property EUPortToDateCommon() As Date
        Get
            Return _EUPortToDateCommon
        End Get
        Set(ByVal Value As Date)
            _EUPortToDateCommon = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty string keeps every method away from the database: loads skip the query and the
    ''' Update methods return -4.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = Value
        End Set
    End Property

#End Region


#Region "New Region"
    ''' <summary>
    ''' Builds an unsaved port with a new GUID key and empty values; nothing is read from the
    ''' database, so UpdateNew is the step that stores it.
    ''' </summary>
    Public Sub New(nVesselsConnectionString As String)
        _ConnectionString = nVesselsConnectionString
        _ItemStamp = System.Guid.NewGuid.ToString
        _PortNameCommon = ""
        _PortCountryCommon = ""
        _PrefixCommon = ""
        _IsEUPortCommon = False
        _IsEUPortToDateCommon = False
        _EUPortToDateCommon = Date.Today
    End Sub

    ''' <summary>
    ''' Loads the row with the given ItemStamp; an empty key instead gives a new GUID and empty
    ''' values, as in the first constructor. With a non-empty key but an empty connection string
    ''' only the key and connection are set, so the text fields stay Nothing and the date stays at
    ''' Date.MinValue.
    ''' </summary>
    Public Sub New(ItemStamp As String, nVesselsConnectionString As String, Optional IsFromExport As Boolean = False)
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = nVesselsConnectionString
            If Not ConnectionString = "" Then
                Dim aConn As String = ConnectionString
                Dim aSQLConn As New SqlConnection(aConn)

                ' The parameter keeps the key out of the SQL text; only the first row read is
                ' used.
                Dim aSQLstring As String = "SELECT * FROM Ports WHERE ItemStamp=@ItemStamp"
                Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

                aSQLComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    aSQLConn.Open()
                    Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                    ' On a match each column is copied, and DBNull is mapped to the same default
                    ' that a new object gets.
                    If aReader.Read Then
                        If aReader("PortName") Is DBNull.Value Then
                            _PortNameCommon = ""
                        Else
                            _PortNameCommon = aReader("PortName").ToString
                        End If
                        If aReader("PortCountry") Is DBNull.Value Then
                            _PortCountryCommon = ""
                        Else
                            _PortCountryCommon = aReader("PortCountry").ToString
                        End If
                        If aReader("Prefix") Is DBNull.Value Then
                            _PrefixCommon = ""
                        Else
                            _PrefixCommon = aReader("Prefix").ToString
                        End If
                        If aReader("IsEUPort") Is DBNull.Value Then
                            _IsEUPortCommon = False
                        Else
                            ' The reader returns Object and the assignment converts it to Boolean
                            ' implicitly, so the column must hold a value that converts, such as a
                            ' bit.
                            _IsEUPortCommon = aReader("IsEUPort")
                        End If
                        If aReader("IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateCommon = False
                        Else
                            _IsEUPortToDateCommon = aReader("IsEUPortToDate")
                        End If
                        If aReader("EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateCommon = Date.Today
                        Else
                            _EUPortToDateCommon = aReader("EUPortToDate")
                        End If
                    Else
                        ' No row has this key: the requested ItemStamp is kept and the rest reset,
                        ' so a later UpdateNew would insert under that key.
                        _PortNameCommon = ""
                        _PortCountryCommon = ""
                        _PrefixCommon = ""
                        _IsEUPortCommon = False
                        _IsEUPortToDateCommon = False
                        _EUPortToDateCommon = Date.Today
                        _ConnectionString = nVesselsConnectionString
                    End If
                    aReader.Close()
                    aSQLConn.Close()
                Catch ex As Exception
                    ' A failure is shown, not thrown; fields assigned before the error keep their
                    ' new values and the others stay at their type defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPort New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs after the earlier Close as well; closing an already closed
                    ' SqlConnection is allowed, so this matters only when an exception skipped
                    ' that Close.
                    aSQLConn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _PortNameCommon = ""
            _PortCountryCommon = ""
            _PrefixCommon = ""
            _IsEUPortCommon = False
            _IsEUPortToDateCommon = False
            _EUPortToDateCommon = Date.Today
            _ConnectionString = nVesselsConnectionString
        End If
    End Sub

#End Region

#Region "Load Methods"
    ''' <summary>
    ''' Reloads this object from the row with the given ItemStamp, reusing the connection string
    ''' given at construction. An empty argument resets the object to a new unsaved port with a
    ''' fresh GUID.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If Not ItemStamp = "" Then
            ' Snapshot taken before any field changes; the fields are strings, Booleans and a
            ' Date, so a shallow copy is enough to restore every value if the query fails.
            Dim aOld As clsPort = CType(Me.MemberwiseClone(), clsPort)
            _ItemStamp = ItemStamp
            ' With an empty connection string the key still changes, but the other fields keep the
            ' values of the previous port.
            If Not _ConnectionString = "" Then
                Dim aConn As String = _ConnectionString
                Dim aSQLConn As New SqlConnection(aConn)

                Dim aSQLstring As String = "SELECT * FROM Ports WHERE ItemStamp=@ItemStamp"
                Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

                aSQLComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    aSQLConn.Open()
                    Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                    If aReader.Read Then
                        If aReader("PortName") Is DBNull.Value Then
                            _PortNameCommon = ""
                        Else
                            _PortNameCommon = aReader("PortName").ToString
                        End If
                        If aReader("PortCountry") Is DBNull.Value Then
                            _PortCountryCommon = ""
                        Else
                            _PortCountryCommon = aReader("PortCountry").ToString
                        End If
                        If aReader("Prefix") Is DBNull.Value Then
                            _PrefixCommon = ""
                        Else
                            _PrefixCommon = aReader("Prefix").ToString
                        End If
                        If aReader("IsEUPort") Is DBNull.Value Then
                            _IsEUPortCommon = False
                        Else
                            _IsEUPortCommon = aReader("IsEUPort")
                        End If
                        If aReader("IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateCommon = False
                        Else
                            _IsEUPortToDateCommon = aReader("IsEUPortToDate")
                        End If
                        If aReader("EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateCommon = Date.Today
                        Else
                            _EUPortToDateCommon = aReader("EUPortToDate")
                        End If
                    Else
                        ' No matching row: the new key is kept and the other fields are reset.
                        _PortNameCommon = ""
                        _PortCountryCommon = ""
                        _PrefixCommon = ""
                        _IsEUPortCommon = False
                        _IsEUPortToDateCommon = False
                        _EUPortToDateCommon = Date.Today
                    End If
                    aReader.Close()
                    aSQLConn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPort LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Restores the snapshot, key included, so a failed load leaves the object as
                    ' it was before the call.
                    _ItemStamp = aOld._ItemStamp
                    _PortNameCommon = aOld._PortNameCommon
                    _PortCountryCommon = aOld._PortCountryCommon
                    _PrefixCommon = aOld._PrefixCommon
                    _IsEUPortCommon = aOld._IsEUPortCommon
                    _IsEUPortToDateCommon = aOld._IsEUPortToDateCommon
                    _EUPortToDateCommon = aOld._EUPortToDateCommon
                Finally
                    aSQLConn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _PortNameCommon = ""
            _PortCountryCommon = ""
            _PrefixCommon = ""
            _IsEUPortCommon = False
            _IsEUPortToDateCommon = False
            _EUPortToDateCommon = Date.Today
        End If
    End Sub
    ''' <summary>
    ''' Loads the first row whose PortName equals the argument. On a match the name passed in stays
    ''' as PortNameCommon rather than being read back, and ItemStamp comes from the row, or is a new
    ''' GUID if that column is DBNull.
    ''' </summary>
    Public Sub LoadByName(ByVal nPortName As String)
        If Not nPortName = "" Then
            _PortNameCommon = nPortName
            If Not _ConnectionString = "" Then
                Dim aConn As String = _ConnectionString
                Dim aSQLConn As New SqlConnection(aConn)

                ' There is no ORDER BY, so if several rows share the name, whichever row SQL
                ' Server returns first is used, and that order is not defined.
                Dim aSQLstring As String = "SELECT * FROM Ports WHERE PortName=@PortName"
                Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

                aSQLComm.Parameters.AddWithValue("@PortName", _PortNameCommon)
                Try
                    aSQLConn.Open()
                    Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                    If aReader.Read Then
                        If aReader("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = System.Guid.NewGuid.ToString
                        Else
                            _ItemStamp = aReader("ItemStamp").ToString
                        End If
                        If aReader("PortCountry") Is DBNull.Value Then
                            _PortCountryCommon = ""
                        Else
                            _PortCountryCommon = aReader("PortCountry").ToString
                        End If
                        If aReader("Prefix") Is DBNull.Value Then
                            _PrefixCommon = ""
                        Else
                            _PrefixCommon = aReader("Prefix").ToString
                        End If
                        If aReader("IsEUPort") Is DBNull.Value Then
                            _IsEUPortCommon = False
                        Else
                            _IsEUPortCommon = aReader("IsEUPort")
                        End If
                        If aReader("IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateCommon = False
                        Else
                            _IsEUPortToDateCommon = aReader("IsEUPortToDate")
                        End If
                        If aReader("EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateCommon = Date.Today
                        Else
                            _EUPortToDateCommon = aReader("EUPortToDate")
                        End If
                    Else
                        ' No match: the object becomes a new unsaved port and even the requested
                        ' name is cleared, so LoadByName("X") with no such row leaves
                        ' PortNameCommon equal to "" and a fresh ItemStamp.
                        _ItemStamp = System.Guid.NewGuid.ToString
                        _PortNameCommon = ""
                        _PortCountryCommon = ""
                        _PrefixCommon = ""
                        _IsEUPortCommon = False
                        _IsEUPortToDateCommon = False
                        _EUPortToDateCommon = Date.Today
                    End If
                    aReader.Close()
                    aSQLConn.Close()
                Catch ex As Exception
                    ' Unlike LoadByItemStamp there is no snapshot here, so after an error the name
                    ' argument and any columns already copied remain in place.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPort LoadByName", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    aSQLConn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _PortNameCommon = ""
            _PortCountryCommon = ""
            _PrefixCommon = ""
            _IsEUPortCommon = False
            _IsEUPortToDateCommon = False
            _EUPortToDateCommon = Date.Today
        End If
    End Sub
    ''' <summary>
    ''' Same flow as LoadByName, keyed on Prefix; when a row is found, the code passed in stays as
    ''' PrefixCommon.
    ''' </summary>
    Public Sub LoadByCode(ByVal nPortCode As String)
        If Not nPortCode = "" Then
            _PrefixCommon = nPortCode
            If Not _ConnectionString = "" Then
                Dim aConn As String = _ConnectionString
                Dim aSQLConn As New SqlConnection(aConn)

                Dim aSQLstring As String = "SELECT * FROM Ports WHERE Prefix=@Prefix"
                Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

                aSQLComm.Parameters.AddWithValue("@Prefix", _PrefixCommon)
                Try
                    aSQLConn.Open()
                    Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                    If aReader.Read Then
                        If aReader("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = System.Guid.NewGuid.ToString
                        Else
                            _ItemStamp = aReader("ItemStamp").ToString
                        End If
                        If aReader("PortName") Is DBNull.Value Then
                            _PortNameCommon = ""
                        Else
                            _PortNameCommon = aReader("PortName").ToString
                        End If
                        If aReader("PortCountry") Is DBNull.Value Then
                            _PortCountryCommon = ""
                        Else
                            _PortCountryCommon = aReader("PortCountry").ToString
                        End If
                        If aReader("IsEUPort") Is DBNull.Value Then
                            _IsEUPortCommon = False
                        Else
                            _IsEUPortCommon = aReader("IsEUPort")
                        End If
                        If aReader("IsEUPortToDate") Is DBNull.Value Then
                            _IsEUPortToDateCommon = False
                        Else
                            _IsEUPortToDateCommon = aReader("IsEUPortToDate")
                        End If
                        If aReader("EUPortToDate") Is DBNull.Value Then
                            _EUPortToDateCommon = Date.Today
                        Else
                            _EUPortToDateCommon = aReader("EUPortToDate")
                        End If

                    Else
                        ' No match also clears the prefix, which in turn switches off the cutoff
                        ' check in GetIsEUPort.
                        _ItemStamp = System.Guid.NewGuid.ToString
                        _PortNameCommon = ""
                        _PortCountryCommon = ""
                        _PrefixCommon = ""
                        _IsEUPortCommon = False
                        _IsEUPortToDateCommon = False
                        _EUPortToDateCommon = Date.Today
                    End If
                    aReader.Close()
                    aSQLConn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPort LoadByCode", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    aSQLConn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _PortNameCommon = ""
            _PortCountryCommon = ""
            _PrefixCommon = ""
            _IsEUPortCommon = False
            _IsEUPortToDateCommon = False
            _EUPortToDateCommon = Date.Today
        End If
    End Sub
#End Region

#Region "Get Methods"
    ''' <summary>
    ''' Decides from the loaded fields alone whether the port counts as EU on nDate. The cutoff
    ''' applies only when a prefix and a connection string are both present and IsEUPortToDateCommon
    ''' is True; then the result is True up to and including EUPortToDateCommon and False after it,
    ''' whatever IsEUPortCommon says. In every other case it returns IsEUPortCommon.
    ''' </summary>
    Public Function GetIsEUPort(ByVal nDate As Date) As Boolean
        GetIsEUPort = False
        If Not _PrefixCommon = "" And Not _ConnectionString = "" Then
            If _IsEUPortToDateCommon = True Then
                ' Date.Compare includes the time of day. With a cutoff stored at midnight of day
                ' D, nDate at midnight of D gives 0 and so True, but nDate at noon of D gives 1
                ' and so False, as does any time on the next day.
                If Date.Compare(nDate, _EUPortToDateCommon) > 0 Then GetIsEUPort = False Else GetIsEUPort = True
            Else
                GetIsEUPort = _IsEUPortCommon
            End If
        Else
            GetIsEUPort = _IsEUPortCommon
        End If
    End Function
#End Region

#Region "Update Methods"


    ''' <summary>
    ''' Inserts the current fields as a new row unless a row with the same Prefix already exists.
    ''' Returns the rows affected (1 for a normal insert), -1 when the prefix is taken, -4 with an
    ''' empty connection string, and 0 if a caught exception kept the insert from running, because
    ''' aResult starts at 0.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim aResult As Integer
        If Not ConnectionString = "" Then
            Dim aConn As String = ConnectionString
            Dim aSQLConn As New SqlConnection(aConn)

            ' The duplicate check is by Prefix, not by ItemStamp; an empty prefix matches any
            ' existing row whose prefix is also empty.
            Dim aSQLstring As String = "SELECT * FROM Ports WHERE Prefix=@Prefix"
            Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

            aSQLComm.Parameters.AddWithValue("@Prefix", _PrefixCommon)
            Try
                aSQLConn.Open()
                Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                If Not aReader.Read Then
                    ' The reader has to be closed before a second command can run on the same
                    ' connection, unless the connection string enables multiple active result
                    ' sets.
                    aReader.Close()
                    ' The VALUES list names no columns, so it depends on Ports having exactly
                    ' these seven columns in this order.
                    aSQLstring = "INSERT INTO Ports VALUES (@ItemStamp, @PortName, @PortCountry, @Prefix, @IsEUPort, @IsEUPortToDate, @EUPortToDate)"
                    Dim aSQLComm2 As New SqlCommand(aSQLstring, aSQLConn)
                    aSQLComm2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    aSQLComm2.Parameters.AddWithValue("@PortName", _PortNameCommon)
                    aSQLComm2.Parameters.AddWithValue("@PortCountry", _PortCountryCommon)
                    aSQLComm2.Parameters.AddWithValue("@Prefix", _PrefixCommon)
                    aSQLComm2.Parameters.AddWithValue("@IsEUPort", _IsEUPortCommon)
                    aSQLComm2.Parameters.AddWithValue("@IsEUPortToDate", _IsEUPortToDateCommon)
                    aSQLComm2.Parameters.AddWithValue("@EUPortToDate", _EUPortToDateCommon)
                    aResult = aSQLComm2.ExecuteNonQuery()
                    aSQLConn.Close()
                    UpdateNew = aResult
                    ' Exit Function inside Try still runs the Finally block, whose second Close
                    ' does no harm.
                    Exit Function
                Else
                    aReader.Close()
                    aSQLConn.Close()
                    aResult = -1
                End If
                UpdateNew = aResult
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                aSQLConn.Close()
            End Try
        Else
            aResult = -4
        End If
        UpdateNew = aResult
    End Function

    ''' <summary>
    ''' Writes every field back to the row found by ItemStamp. Returns the rows affected, -2 when no
    ''' row has this key, -4 with an empty connection string, and 0 if a caught exception kept the
    ''' update from running. Unlike UpdateNew, it does not check the prefix against other rows.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim aResult As Integer
        If Not ConnectionString = "" Then
            Dim aConn As String = ConnectionString
            Dim aSQLConn As New SqlConnection(aConn)

            Dim aSQLstring As String = "SELECT * FROM Ports WHERE ItemStamp=@ItemStamp"
            Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

            aSQLComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                aSQLConn.Open()
                Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                If aReader.Read Then
                    aReader.Close()
                    ' ItemStamp is both set and matched with the same value, so this statement
                    ' never changes the key itself.
                    aSQLstring = "UPDATE Ports SET ItemStamp=@ItemStamp, PortName=@PortName, PortCountry=@PortCountry, Prefix=@Prefix, IsEUPort=@IsEUPort, IsEUPortToDate=@IsEUPortToDate, EUPortToDate=@EUPortToDate WHERE ItemStamp=@ItemStamp"
                    Dim aSQLComm2 As New SqlCommand(aSQLstring, aSQLConn)
                    aSQLComm2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    aSQLComm2.Parameters.AddWithValue("@PortName", _PortNameCommon)
                    aSQLComm2.Parameters.AddWithValue("@PortCountry", _PortCountryCommon)
                    aSQLComm2.Parameters.AddWithValue("@Prefix", _PrefixCommon)
                    aSQLComm2.Parameters.AddWithValue("@IsEUPort", _IsEUPortCommon)
                    aSQLComm2.Parameters.AddWithValue("@IsEUPortToDate", _IsEUPortToDateCommon)
                    aSQLComm2.Parameters.AddWithValue("@EUPortToDate", _EUPortToDateCommon)
                    aResult = aSQLComm2.ExecuteNonQuery()
                    aSQLConn.Close()
                    UpdateEdit = aResult
                    Exit Function
                Else
                    aReader.Close()
                    aSQLConn.Close()
                    aResult = -2
                End If
                UpdateEdit = aResult
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                aSQLConn.Close()
            End Try
        Else
            aResult = -4
        End If
        UpdateEdit = aResult
    End Function

    ''' <summary>
    ''' Deletes the row with this ItemStamp. Returns the rows affected, -3 when no row has the key,
    ''' -4 with an empty connection string, and 0 if a caught exception kept the delete from
    ''' running. The fields in memory stay as they are, so a later UpdateNew can store the same port
    ''' again under the same key.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Dim aResult As Integer
        If Not ConnectionString = "" Then
            Dim aConn As String = ConnectionString
            Dim aSQLConn As New SqlConnection(aConn)

            Dim aSQLstring As String = "SELECT * FROM Ports WHERE ItemStamp=@ItemStamp"
            Dim aSQLComm As New SqlCommand(aSQLstring, aSQLConn)

            aSQLComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                aSQLConn.Open()
                Dim aReader As SqlDataReader = aSQLComm.ExecuteReader
                If aReader.Read Then
                    aReader.Close()
                    ' SQL Server accepts DELETE followed directly by the table name, without FROM.
                    aSQLstring = "DELETE Ports WHERE ItemStamp=@ItemStamp"
                    Dim aSQLComm2 As New SqlCommand(aSQLstring, aSQLConn)
                    aSQLComm2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    aResult = aSQLComm2.ExecuteNonQuery()
                    aSQLConn.Close()
                    UpdateDelete = aResult
                    Exit Function
                Else
                    aReader.Close()
                    aSQLConn.Close()
                    aResult = -3
                End If
                UpdateDelete = aResult
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                aSQLConn.Close()
            End Try
        Else
            aResult = -4
        End If
        UpdateDelete = aResult
    End Function
#End Region
#Region "IDisposable Support"
    ''' <summary>
    ''' Only Dispose(disposing) reads this flag. The class holds only strings, flags and a date, and
    ''' each method opens and closes its own connection, so disposal has nothing to release.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If

        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to call a finaliser for this object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
