' Holds one row of the DRCIIData table in memory and moves it to and from SQL Server. The row has
' a year, capacity, required and targeted values, four factor values and a soft-delete flag, and
' it is keyed by a GUID string item stamp. The constructors either start a blank record or load a
' row that is not deleted, by stamp or by year. Load reloads by stamp using the stored connection
' string. UpdateNew, UpdateEdit and UpdateDelete first check whether the stamp exists, then
' insert, overwrite or soft-delete, and after a successful write add an export-log entry tagged N,
' E or D. Every method opens and closes its own connection, so no connection is held between
' calls.
Imports System.Data.SqlClient
Public Class clsDRCIIData
    Implements IDisposable

#Region "Field Declarations"
    ''' <summary>
    ''' Key matched against CII_ItemStamp. It is a fresh GUID string for blank records, and every
    ''' Update method uses it to find the row to write.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsDeleted As Boolean
    Private _CIIYear As Integer
    ''' <summary>
    ''' The four measured values and the four factor values are held as Single, so whatever the
    ''' reader returns is converted to single precision on assignment.
    ''' </summary>
    Private _CIICapacity As Single
    Private _CIIRequired As Single
    Private _CIITargeted As Single
    Private _CIID1factor As Single
    Private _CIID2factor As Single
    Private _CIID3factor As Single
    Private _CIID4factor As Single
    ''' <summary>
    ''' True after a row was read, and also for a record made by the plain constructor. False after
    ''' a load that found nothing, had an empty stamp or year 0, or had no connection string.
    ''' </summary>
    Private _IsValidCIIData As Boolean
    ''' <summary>
    ''' When empty, loading sets defaults without touching the database, and each Update method
    ''' returns -4.
    ''' </summary>
    Private _ConnectionString As String
#End Region

#Region "Constructors and Class Overrides"
    ''' <summary>
    ''' new
    ''' </summary>
    Public Sub New(nVesselConnectionString As String)
        ' The blank record gets a new GUID, the current year and zeros. Unlike the failed-load
        ' paths, it is marked valid, so a caller can fill it in and pass it straight to UpdateNew.
        _ItemStamp = System.Guid.NewGuid().ToString
        _IsDeleted = False
        _CIIYear = Date.Now.Year
        _CIICapacity = 0
        _CIIRequired = 0
        _CIITargeted = 0
        _CIID1factor = 0
        _CIID2factor = 0
        _CIID3factor = 0
        _CIID4factor = 0
        _IsValidCIIData = True
        _ConnectionString = nVesselConnectionString
    End Sub

    ''' <summary>
    ''' load by ItemStamp
    ''' </summary>
    Public Sub New(nItemStamp As String, nVesselConnectionString As String)
        ' An empty stamp gives the same defaults as a new record but marks the data invalid. A
        ' fresh GUID is still made, so a later UpdateNew would insert under that GUID.
        If nItemStamp = "" Then
            _ItemStamp = System.Guid.NewGuid().ToString
            _IsDeleted = False
            _CIIYear = Date.Now.Year
            _CIICapacity = 0
            _CIIRequired = 0
            _CIITargeted = 0
            _CIID1factor = 0
            _CIID2factor = 0
            _CIID3factor = 0
            _CIID4factor = 0
            _IsValidCIIData = False
            _ConnectionString = nVesselConnectionString
        Else
            ' The requested stamp is kept even if no row is found. For example, New("abc", cs)
            ' with no such row leaves ItemStamp = "abc" and IsValidCIIData = False, so UpdateNew
            ' would insert a row keyed "abc".
            _ItemStamp = nItemStamp
            _ConnectionString = nVesselConnectionString
            If _ConnectionString <> "" Then
                Dim nConnectionString As String = _ConnectionString
                Dim nSQLConnection As New SqlConnection(nConnectionString)
                ' Soft-deleted rows are filtered out here, so a record removed by UpdateDelete
                ' cannot be loaded by stamp and falls into the not-found branch.
                Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_ItemStamp=@CII_ItemStamp AND CII_IsDeleted='False'"
                Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
                nSQLCommand.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
                Try
                    nSQLConnection.Open()
                    Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                    ' Only the first matching row is read. Any further rows with the same stamp
                    ' are ignored.
                    If nSQLDataReader.Read Then
                        ' Each column is tested against DBNull before assignment. A null year
                        ' falls back to the current year, null numbers fall back to 0, and
                        ' non-null values are converted implicitly from the reader's Object value.
                        If nSQLDataReader("CII_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = nSQLDataReader("CII_IsDeleted")
                        End If
                        If nSQLDataReader("CII_Year") Is DBNull.Value Then
                            _CIIYear = Date.Now.Year
                        Else
                            _CIIYear = nSQLDataReader("CII_Year")
                        End If
                        If nSQLDataReader("CII_Capacity") Is DBNull.Value Then
                            _CIICapacity = 0
                        Else
                            _CIICapacity = nSQLDataReader("CII_Capacity")
                        End If
                        If nSQLDataReader("CII_Required") Is DBNull.Value Then
                            _CIIRequired = 0
                        Else
                            _CIIRequired = nSQLDataReader("CII_Required")
                        End If
                        If nSQLDataReader("CII_Targeted") Is DBNull.Value Then
                            _CIITargeted = 0
                        Else
                            _CIITargeted = nSQLDataReader("CII_Targeted")
                        End If
                        If nSQLDataReader("CII_d1_factor") Is DBNull.Value Then
                            _CIID1factor = 0
                        Else
                            _CIID1factor = nSQLDataReader("CII_d1_factor")
                        End If
                        If nSQLDataReader("CII_d2_factor") Is DBNull.Value Then
                            _CIID2factor = 0
                        Else
                            _CIID2factor = nSQLDataReader("CII_d2_factor")
                        End If
                        If nSQLDataReader("CII_d3_factor") Is DBNull.Value Then
                            _CIID3factor = 0
                        Else
                            _CIID3factor = nSQLDataReader("CII_d3_factor")
                        End If
                        If nSQLDataReader("CII_d4_factor") Is DBNull.Value Then
                            _CIID4factor = 0
                        Else
                            _CIID4factor = nSQLDataReader("CII_d4_factor")
                        End If
                        ' Set only after every column has been copied. If a conversion throws
                        ' partway through, the flag is never reached and keeps its default False.
                        _IsValidCIIData = True
                    Else
                        ' No matching row: numeric fields are reset and the data is marked
                        ' invalid, while the requested stamp stays in _ItemStamp.
                        _IsDeleted = False
                        _CIIYear = Date.Now.Year
                        _CIICapacity = 0
                        _CIIRequired = 0
                        _CIITargeted = 0
                        _CIID1factor = 0
                        _CIID2factor = 0
                        _CIID3factor = 0
                        _CIID4factor = 0
                        _IsValidCIIData = False
                        _ConnectionString = nVesselConnectionString
                    End If
                    ' The reader is closed before the connection. The connection is also closed in
                    ' the Catch, so no connection stays open on either path.
                    nSQLDataReader.Close()
                    nSQLConnection.Close()
                Catch ex As Exception
                    nSQLConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIData_New_2", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Without a connection string the database is never queried. The stamp passed in
                ' is kept, and the remaining fields get the invalid-record defaults.
                _IsDeleted = False
                _CIIYear = Date.Now.Year
                _CIICapacity = 0
                _CIIRequired = 0
                _CIITargeted = 0
                _CIID1factor = 0
                _CIID2factor = 0
                _CIID3factor = 0
                _CIID4factor = 0
                _IsValidCIIData = False
                _ConnectionString = nVesselConnectionString
            End If
        End If
    End Sub

    ''' <summary>
    ''' load by CII_Year
    ''' </summary>
    Public Sub New(nYear As Integer, nVesselConnectionString As String)
        ' Year 0 is treated as no request. The result is a blank record marked invalid, built
        ' without touching the database.
        If nYear = 0 Then
            _ItemStamp = System.Guid.NewGuid().ToString
            _IsDeleted = False
            _CIIYear = Date.Now.Year
            _CIICapacity = 0
            _CIIRequired = 0
            _CIITargeted = 0
            _CIID1factor = 0
            _CIID2factor = 0
            _CIID3factor = 0
            _CIID4factor = 0
            _IsValidCIIData = False
            _ConnectionString = nVesselConnectionString
            Exit Sub
        End If
        ' The requested year is stored before the query so it can be used as the parameter. It is
        ' replaced by the current year if no row matches.
        _CIIYear = nYear
        _ConnectionString = nVesselConnectionString
        If _ConnectionString <> "" Then
            Dim nConnectionString As String = _ConnectionString
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            ' There is no ORDER BY, so if several non-deleted rows share a year, which one is
            ' loaded is left to the server's row order.
            Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_Year=@CII_Year AND CII_IsDeleted='False'"
            Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
            nSQLCommand.Parameters.AddWithValue("@CII_Year", _CIIYear)
            Try
                nSQLConnection.Open()
                Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                If nSQLDataReader.Read Then
                    ' The stamp comes from the row found, so later Update calls target that row. A
                    ' null stamp is replaced by a fresh GUID, which UpdateEdit would then report
                    ' as missing (-2).
                    If nSQLDataReader("CII_ItemStamp") Is DBNull.Value Then
                        _ItemStamp = System.Guid.NewGuid().ToString
                    Else
                        _ItemStamp = nSQLDataReader("CII_ItemStamp").ToString
                    End If
                    If nSQLDataReader("CII_IsDeleted") Is DBNull.Value Then
                        _IsDeleted = False
                    Else
                        _IsDeleted = nSQLDataReader("CII_IsDeleted")
                    End If
                    If nSQLDataReader("CII_Capacity") Is DBNull.Value Then
                        _CIICapacity = 0
                    Else
                        _CIICapacity = nSQLDataReader("CII_Capacity")
                    End If
                    If nSQLDataReader("CII_Required") Is DBNull.Value Then
                        _CIIRequired = 0
                    Else
                        _CIIRequired = nSQLDataReader("CII_Required")
                    End If
                    If nSQLDataReader("CII_Targeted") Is DBNull.Value Then
                        _CIITargeted = 0
                    Else
                        _CIITargeted = nSQLDataReader("CII_Targeted")
                    End If
                    If nSQLDataReader("CII_d1_factor") Is DBNull.Value Then
                        _CIID1factor = 0
                    Else
                        _CIID1factor = nSQLDataReader("CII_d1_factor")
                    End If
                    If nSQLDataReader("CII_d2_factor") Is DBNull.Value Then
                        _CIID2factor = 0
                    Else
                        _CIID2factor = nSQLDataReader("CII_d2_factor")
                    End If
                    If nSQLDataReader("CII_d3_factor") Is DBNull.Value Then
                        _CIID3factor = 0
                    Else
                        _CIID3factor = nSQLDataReader("CII_d3_factor")
                    End If
                    If nSQLDataReader("CII_d4_factor") Is DBNull.Value Then
                        _CIID4factor = 0
                    Else
                        _CIID4factor = nSQLDataReader("CII_d4_factor")
                    End If
                    _IsValidCIIData = True
                Else
                    ' Not found: the whole record is reset, including the year. For example,
                    ' New(2021, cs) with no 2021 row ends with a new GUID, CIIYear = the current
                    ' year and IsValidCIIData = False.
                    _ItemStamp = System.Guid.NewGuid().ToString
                    _IsDeleted = False
                    _CIIYear = Date.Now.Year
                    _CIICapacity = 0
                    _CIIRequired = 0
                    _CIITargeted = 0
                    _CIID1factor = 0
                    _CIID2factor = 0
                    _CIID3factor = 0
                    _CIID4factor = 0
                    _IsValidCIIData = False
                    _ConnectionString = nVesselConnectionString
                End If
                nSQLDataReader.Close()
                nSQLConnection.Close()
            Catch ex As Exception
                nSQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIData_New_3", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' An empty connection string also discards the requested year and falls back to the
            ' current year.
            _ItemStamp = System.Guid.NewGuid().ToString
            _IsDeleted = False
            _CIIYear = Date.Now.Year
            _CIICapacity = 0
            _CIIRequired = 0
            _CIITargeted = 0
            _CIID1factor = 0
            _CIID2factor = 0
            _CIID3factor = 0
            _CIID4factor = 0
            _IsValidCIIData = False
            _ConnectionString = nVesselConnectionString
        End If
    End Sub
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Changing the stamp redirects which database row UpdateNew, UpdateEdit and UpdateDelete check
    ''' and write.
    ''' </summary>
    Public Property ItemStamp() As String
        Set(ByVal Value As String)
            _ItemStamp = Value
        End Set
        Get
            Return _ItemStamp
        End Get
    End Property
    ''' <summary>
    ''' Only UpdateDelete writes this flag to the table. UpdateEdit's SET list leaves CII_IsDeleted
    ''' unchanged.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
        Get
            Return _IsDeleted
        End Get
    End Property
    Public Property CIIYear() As Integer
        Set(ByVal Value As Integer)
            _CIIYear = Value
        End Set
        Get
            Return _CIIYear
        End Get
    End Property
    Public Property CIICapacity() As Single
        Set(ByVal Value As Single)
            _CIICapacity = Value
        End Set
        Get
            Return _CIICapacity
        End Get
    End Property
    Public Property CIIRequired() As Single
        Set(ByVal Value As Single)
            _CIIRequired = Value
        End Set
        Get
            Return _CIIRequired
        End Get
    End Property
    Public Property CIITargeted() As Single
        Set(ByVal Value As Single)
            _CIITargeted = Value
        End Set
        Get
            Return _CIITargeted
        End Get
    End Property
    Public Property CIID1factor() As Single
        Set(ByVal Value As Single)
            _CIID1factor = Value
        End Set
        Get
            Return _CIID1factor
        End Get
    End Property
    Public Property CIID2factor() As Single
        Set(ByVal Value As Single)
            _CIID2factor = Value
        End Set
        Get
            Return _CIID2factor
        End Get
    End Property
    Public Property CIID3factor() As Single
        Set(ByVal Value As Single)
            _CIID3factor = Value
        End Set
        Get
            Return _CIID3factor
        End Get
    End Property
    Public Property CIID4factor() As Single
        Set(ByVal Value As Single)
            _CIID4factor = Value
        End Set
        Get
            Return _CIID4factor
        End Get
    End Property
    ''' <summary>
    ''' Writable, so callers can override the result of a load. Nothing in this class reads the flag
    ''' back.
    ''' </summary>
    Public Property IsValidCIIData() As Boolean
        Set(ByVal Value As Boolean)
            _IsValidCIIData = Value
        End Set
        Get
            Return _IsValidCIIData
        End Get
    End Property
    ''' <summary>
    ''' Read by Load and by all three Update methods. IsCIIYear takes its own connection string
    ''' instead.
    ''' </summary>
    Public Property ConnectionString() As String
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
        Get
            Return _ConnectionString
        End Get
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Reloads the record using the connection string already stored on the object. Unlike the
    ''' constructors, this method never changes _ConnectionString.
    ''' </summary>
    Public Sub Load(nItemStamp As String)
        ' An empty stamp resets the object to a blank invalid record with a new GUID, and the
        ' database is not queried.
        If nItemStamp = "" Then
            _ItemStamp = System.Guid.NewGuid().ToString
            _IsDeleted = False
            _CIIYear = Date.Now.Year
            _CIICapacity = 0
            _CIIRequired = 0
            _CIITargeted = 0
            _CIID1factor = 0
            _CIID2factor = 0
            _CIID3factor = 0
            _CIID4factor = 0
            _IsValidCIIData = False
            Exit Sub
        End If
        ' The stamp is replaced before the lookup, so it stays replaced even if the row is missing
        ' or the query fails.
        _ItemStamp = nItemStamp
        If _ConnectionString <> "" Then
            Dim nConnectionString As String = _ConnectionString
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_ItemStamp=@CII_ItemStamp AND CII_IsDeleted='False'"
            Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
            nSQLCommand.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
            Try
                nSQLConnection.Open()
                Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                ' The same null-to-default mapping as the stamp constructor, applied over any
                ' values left from an earlier load.
                If nSQLDataReader.Read Then
                    If nSQLDataReader("CII_IsDeleted") Is DBNull.Value Then
                        _IsDeleted = False
                    Else
                        _IsDeleted = nSQLDataReader("CII_IsDeleted")
                    End If
                    If nSQLDataReader("CII_Year") Is DBNull.Value Then
                        _CIIYear = Date.Now.Year
                    Else
                        _CIIYear = nSQLDataReader("CII_Year")
                    End If
                    If nSQLDataReader("CII_Capacity") Is DBNull.Value Then
                        _CIICapacity = 0
                    Else
                        _CIICapacity = nSQLDataReader("CII_Capacity")
                    End If
                    If nSQLDataReader("CII_Required") Is DBNull.Value Then
                        _CIIRequired = 0
                    Else
                        _CIIRequired = nSQLDataReader("CII_Required")
                    End If
                    If nSQLDataReader("CII_Targeted") Is DBNull.Value Then
                        _CIITargeted = 0
                    Else
                        _CIITargeted = nSQLDataReader("CII_Targeted")
                    End If
                    If nSQLDataReader("CII_d1_factor") Is DBNull.Value Then
                        _CIID1factor = 0
                    Else
                        _CIID1factor = nSQLDataReader("CII_d1_factor")
                    End If
                    If nSQLDataReader("CII_d2_factor") Is DBNull.Value Then
                        _CIID2factor = 0
                    Else
                        _CIID2factor = nSQLDataReader("CII_d2_factor")
                    End If
                    If nSQLDataReader("CII_d3_factor") Is DBNull.Value Then
                        _CIID3factor = 0
                    Else
                        _CIID3factor = nSQLDataReader("CII_d3_factor")
                    End If
                    If nSQLDataReader("CII_d4_factor") Is DBNull.Value Then
                        _CIID4factor = 0
                    Else
                        _CIID4factor = nSQLDataReader("CII_d4_factor")
                    End If
                    _IsValidCIIData = True
                Else
                    ' The stamp was not found among non-deleted rows. Numeric fields return to
                    ' defaults and the record is marked invalid.
                    _IsDeleted = False
                    _CIIYear = Date.Now.Year
                    _CIICapacity = 0
                    _CIIRequired = 0
                    _CIITargeted = 0
                    _CIID1factor = 0
                    _CIID2factor = 0
                    _CIID3factor = 0
                    _CIID4factor = 0
                    _IsValidCIIData = False
                End If
                nSQLDataReader.Close()
                nSQLConnection.Close()
            Catch ex As Exception
                nSQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIData_Load", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' No connection string: fields are reset and the data is marked invalid, while the new
            ' stamp stays in place.
            _IsDeleted = False
            _CIIYear = Date.Now.Year
            _CIICapacity = 0
            _CIIRequired = 0
            _CIITargeted = 0
            _CIID1factor = 0
            _CIID2factor = 0
            _CIID3factor = 0
            _CIID4factor = 0
            _IsValidCIIData = False
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Answers whether a non-deleted row exists for the year, without changing any field of this
    ''' object. It uses the connection string passed in, not the stored one.
    ''' </summary>
    Public Function IsCIIYear(nYear As Integer, nVesselConnectionString As String) As Boolean
        Dim nConnectionString As String = nVesselConnectionString
        Dim nIsCIIYear As Boolean = False
        ' An empty connection string skips the query and returns False.
        If nConnectionString <> "" Then
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_Year=@CII_Year AND CII_IsDeleted='False'"
            Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
            nSQLCommand.Parameters.AddWithValue("@CII_Year", nYear)
            Try
                nSQLConnection.Open()
                Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                ' Any row read sets the result to True, so one row or many give the same answer. A
                ' year with only soft-deleted rows returns False.
                Do While nSQLDataReader.Read
                    nIsCIIYear = True
                Loop
                nSQLDataReader.Close()
                nSQLConnection.Close()
            Catch ex As Exception
                nSQLConnection.Close()
            End Try
        End If
        Return nIsCIIYear
    End Function
    ''' <summary>
    ''' during import won' t update exportlogger
    ''' </summary>
    ''' <param name="IsFromExport">(Optional)</param>
    ''' <param name="SyncFileName">(Optional)</param>
    ''' <returns>integer</returns>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Every Update method follows the same pattern: check the stamp, write on the same open
        ' connection, close it, then log. The existence check here has no IsDeleted filter, so a
        ' soft-deleted row with the same stamp still counts as existing.
        If _ConnectionString <> "" Then
            Dim nConnectionString As String = _ConnectionString
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_ItemStamp=@CII_ItemStamp"
            Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
            nSQLCommand.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
            Try
                nSQLConnection.Open()
                Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                ' The stamp is already present, including as a deleted row. Nothing is written or
                ' logged, and -1 is returned.
                If nSQLDataReader.Read Then
                    nSQLDataReader.Close()
                    nSQLConnection.Close()
                    Return -1
                Else
                    ' The reader must be closed before a second command runs on the same
                    ' connection, or ExecuteNonQuery would fail with an open reader.
                    nSQLDataReader.Close()
                    ' The INSERT has no column list, so the ten parameters must follow the table's
                    ' column order exactly.
                    nSQLSelect = "INSERT INTO DRCIIData VALUES (@CII_ItemStamp, @CII_IsDeleted, @CII_Year, @CII_Capacity, @CII_Required, @CII_Targeted, @CII_d1_factor, @CII_d2_factor, @CII_d3_factor, @CII_d4_factor)"
                    Dim nSQLCommand2 As New SqlCommand(nSQLSelect, nSQLConnection)
                    nSQLCommand2.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
                    nSQLCommand2.Parameters.AddWithValue("@CII_IsDeleted", _IsDeleted)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Year", _CIIYear)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Capacity", _CIICapacity)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Required", _CIIRequired)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Targeted", _CIITargeted)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d1_factor", _CIID1factor)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d2_factor", _CIID2factor)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d3_factor", _CIID3factor)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d4_factor", _CIID4factor)
                    ' The number of rows affected, normally 1, is what the caller receives on
                    ' success.
                    Dim nResult As Integer = nSQLCommand2.ExecuteNonQuery
                    nSQLConnection.Close()
                    ' The log entry is created only after the connection is closed and only on a
                    ' successful insert. It carries the stamp, the "N" tag and the sync file name,
                    ' and IsFromExport is passed on to the logger.
                    Dim n_clsExportLogger As New clsExportLogger("_clsExDRCIIData", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    n_clsExportLogger.UpdateNewEntry(IsFromExport)
                    Return nResult
                End If
            Catch ex As Exception
                nSQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIData_UpdateNew", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Return codes: -1 = stamp already exists, -4 = no connection string, otherwise the
            ' inserted row count.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' during import won't update exportlogger
    ''' </summary>
    ''' <param name="IsFromExport">(Optional)</param>
    ''' <param name="SyncFileName">(Optional)</param>
    ''' <returns>integer</returns>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' The existence check ignores CII_IsDeleted, so a soft-deleted row can still be edited,
        ' and it stays deleted because its flag is not in the SET list.
        If _ConnectionString <> "" Then
            Dim nConnectionString As String = _ConnectionString
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_ItemStamp=@CII_ItemStamp"
            Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
            nSQLCommand.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
            Try
                nSQLConnection.Open()
                Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                If nSQLDataReader.Read Then
                    nSQLDataReader.Close()
                    ' CII_ItemStamp is set to the same value it is matched on, so the key never
                    ' changes. The other eight data columns are overwritten with the in-memory
                    ' values.
                    nSQLSelect = "UPDATE DRCIIData SET CII_ItemStamp=@CII_ItemStamp, CII_Year=@CII_Year, CII_Capacity=@CII_Capacity, CII_Required=@CII_Required, CII_Targeted=@CII_Targeted, CII_d1_factor=@CII_d1_factor, CII_d2_factor=@CII_d2_factor, CII_d3_factor=@CII_d3_factor, CII_d4_factor=@CII_d4_factor WHERE CII_ItemStamp=@CII_ItemStamp"
                    Dim nSQLCommand2 As New SqlCommand(nSQLSelect, nSQLConnection)
                    nSQLCommand2.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Year", _CIIYear)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Capacity", _CIICapacity)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Required", _CIIRequired)
                    nSQLCommand2.Parameters.AddWithValue("@CII_Targeted", _CIITargeted)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d1_factor", _CIID1factor)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d2_factor", _CIID2factor)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d3_factor", _CIID3factor)
                    nSQLCommand2.Parameters.AddWithValue("@CII_d4_factor", _CIID4factor)
                    Dim nResults As Integer = nSQLCommand2.ExecuteNonQuery
                    nSQLConnection.Close()
                    ' Logged with the "E" tag, and only when the row existed and the UPDATE ran
                    ' without throwing.
                    Dim n_clsExportLogger As New clsExportLogger("_clsExDRCIIData", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    n_clsExportLogger.UpdateNewEntry(IsFromExport)
                    Return nResults
                Else
                    ' The stamp is not in the table: nothing is written or logged, and -2 is
                    ' returned.
                    nSQLDataReader.Close()
                    nSQLConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                nSQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIData_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' during import won't update exportlogger
    ''' </summary>
    ''' <param name="IsFromExport">(Optional)</param>
    ''' <param name="SyncFileName">(Optional)</param>
    ''' <returns>integer</returns>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' Deletion is soft: the row stays in the table with CII_IsDeleted set. Stamp and year
        ' lookups that filter on that column no longer see it, but UpdateNew still treats the
        ' stamp as taken.
        If _ConnectionString <> "" Then
            Dim nConnectionString As String = _ConnectionString
            Dim nSQLConnection As New SqlConnection(nConnectionString)
            Dim nSQLSelect As String = "SELECT * FROM DRCIIData WHERE CII_ItemStamp=@CII_ItemStamp"
            Dim nSQLCommand As New SqlCommand(nSQLSelect, nSQLConnection)
            nSQLCommand.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
            Try
                nSQLConnection.Open()
                Dim nSQLDataReader As SqlDataReader = nSQLCommand.ExecuteReader
                If nSQLDataReader.Read Then
                    nSQLDataReader.Close()
                    nSQLSelect = "UPDATE DRCIIData SET CII_IsDeleted=@CII_IsDeleted WHERE CII_ItemStamp=@CII_ItemStamp"
                    Dim nSQLCommand2 As New SqlCommand(nSQLSelect, nSQLConnection)
                    ' The in-memory flag is set before the command runs, so it reads True even if
                    ' the write then throws.
                    _IsDeleted = True
                    nSQLCommand2.Parameters.AddWithValue("@CII_ItemStamp", _ItemStamp)
                    nSQLCommand2.Parameters.AddWithValue("@CII_IsDeleted", _IsDeleted)
                    Dim nResults As Integer = nSQLCommand2.ExecuteNonQuery
                    nSQLConnection.Close()
                    ' Logged with the "D" tag after a successful flag update. Repeating the call
                    ' on an already-deleted row updates it again and logs again.
                    Dim n_clsExportLogger As New clsExportLogger("_clsExDRCIIData", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    n_clsExportLogger.UpdateNewEntry(IsFromExport)
                    Return nResults
                Else
                    ' The stamp is not in the table: -3 is returned, with nothing written and
                    ' nothing logged.
                    nSQLDataReader.Close()
                    nSQLConnection.Close()
                    Return -3
                End If
            Catch ex As Exception
                nSQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIData_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function
#End Region


#Region "IDisposable Support"
    ''' <summary>
    ''' Only records that Dispose has run. The class keeps no connection or reader open between
    ''' calls, so there is nothing else to release.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes repeated Dispose calls harmless, and no other work is done in either
        ' branch.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object, since Dispose has
        ' already been called.
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
