''' <summary>
''' Represents one row of the MATrendsReports table: a dated trend value with run hours, linked to a
''' job stamp and to a trend whose title is looked up in MATrends. Three constructors either create
''' a blank record with a fresh GUID stamp or load an existing row, by its own stamp or by the job,
''' trend and date triple, and LoadByItemStamp reloads an instance in place. Every successful load
''' then calls GetTrendDataByItemStamp to fill the title. UpdateNew, UpdateEdit and UpdateDelete
''' each first check by stamp whether the row exists, then insert, overwrite or flag it deleted, and
''' unless told not to, pass the stamp to clsExportLogger. Each database method opens and closes its
''' own SqlConnection from the stored connection string, and exceptions raised inside a query block
''' are shown in a DevExpress message box instead of being thrown to the caller.
''' </summary>
Public Class clsMATrendsReport
    Implements IDisposable
    ''' <summary>
    ''' Key of the row in MAS_ItemStamp; new records get a GUID string, and every load and update
    ''' method finds the row by this value.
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
    ''' Soft-delete flag. UpdateNew stores it once on insert and UpdateDelete sets it, but the SET
    ''' list in UpdateEdit leaves MAS_IsDeleted untouched.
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
    Private _JobItemStamp As String
    Public Property JobItemStamp() As String
        Get
            Return _JobItemStamp
        End Get
        Set(ByVal value As String)
            _JobItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Matched against MAB_ItemStamp in MATrends by GetTrendDataByItemStamp to find the trend
    ''' title; when it is empty the title is cleared instead of looked up.
    ''' </summary>
    Private _TrendItemStamp As String
    Public Property TrendItemStamp() As String
        Get
            Return _TrendItemStamp
        End Get
        Set(ByVal value As String)
            _TrendItemStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Filled only from MATrends.MAB_TrendTitle, never from MATrendsReports, and none of the Update
    ''' functions write it back.
    ''' </summary>
    Private _TrendTitle As String
    Public Property TrendTitle() As String
        Get
            Return _TrendTitle
        End Get
        Set(ByVal value As String)
            _TrendTitle = value
        End Set
    End Property
    Private _TrendUnitTitle As String
    Public Property TrendUnitTitle() As String
        Get
            Return _TrendUnitTitle
        End Get
        Set(ByVal value As String)
            _TrendUnitTitle = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to Date.Today (midnight) for new records or a null stored date; it is also one of
    ''' the three keys used by the lookup constructor.
    ''' </summary>
    Private _TrendDate As DateTime
    Public Property TrendDate() As DateTime
        Get
            Return _TrendDate
        End Get
        Set(ByVal value As DateTime)
            _TrendDate = value
        End Set
    End Property
    ''' <summary>
    ''' Assigned from the MAS_RunHours column object by implicit conversion to Integer; a null
    ''' column gives 0.
    ''' </summary>
    Private _RunHours As Integer
    Public Property RunHours() As Integer
        Get
            Return _RunHours
        End Get
        Set(ByVal value As Integer)
            _RunHours = value
        End Set
    End Property
    Private _TrendValue As Single
    Public Property TrendValue() As Single
        Get
            Return _TrendValue
        End Get
        Set(ByVal value As Single)
            _TrendValue = value
        End Set
    End Property
    ''' <summary>
    ''' Each database method does nothing (or the Update functions return -4) when this is empty, so
    ''' it must be set before any load or save.
    ''' </summary>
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
    ''' Creates an unsaved record with a fresh GUID stamp, today's date, zeros and empty strings;
    ''' nothing reaches the database until UpdateNew is called.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)

        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _IsDeleted = False
        _JobItemStamp = ""
        _TrendItemStamp = ""
        _TrendTitle = ""
        _TrendUnitTitle = ""
        _TrendDate = Date.Today
        _RunHours = 0
        _TrendValue = 0

    End Sub
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ' An empty stamp falls through to the Else branch and gives the same blank record with a
        ' new GUID as the one-argument constructor.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string only the stamp and connection string are assigned;
            ' the other fields keep their type defaults.
            If VesselConnectionString <> "" Then
                Dim ConS As String = _ConnectionString
                Dim conn As New SqlClient.SqlConnection(ConS)
                Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
                Dim command As New SqlClient.SqlCommand(strSQL, conn)
                command.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                    ' Only the first matching row is read, and each null column falls back to the
                    ' same default the blank constructor uses.
                    If reader.Read Then
                        If IsDBNull(reader.Item("MAS_IsDeleted")) Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader.Item("MAS_IsDeleted")
                        End If
                        If IsDBNull(reader.Item("MAS_JobItemStamp")) Then
                            _JobItemStamp = ""
                        Else
                            _JobItemStamp = reader.Item("MAS_JobItemStamp").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_TrendItemStamp")) Then
                            _TrendItemStamp = ""
                        Else
                            _TrendItemStamp = reader.Item("MAS_TrendItemStamp").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_TrendUnitTitle")) Then
                            _TrendUnitTitle = ""
                        Else
                            _TrendUnitTitle = reader.Item("MAS_TrendUnitTitle").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_Date")) Then
                            _TrendDate = Date.Today
                        Else
                            _TrendDate = reader.Item("MAS_Date")
                        End If
                        If IsDBNull(reader.Item("MAS_RunHours")) Then
                            _RunHours = 0
                        Else
                            _RunHours = reader.Item("MAS_RunHours")
                        End If
                        If IsDBNull(reader.Item("MAS_TrendValue")) Then
                            _TrendValue = 0
                        Else
                            _TrendValue = reader.Item("MAS_TrendValue")
                        End If

                        ' Runs after _TrendItemStamp is set so the title lookup has its key; it
                        ' opens a second connection while this reader is still open.
                        GetTrendDataByItemStamp()
                    Else
                        ' No row has this stamp: the requested stamp is kept, so a later UpdateNew
                        ' would insert a row under exactly that stamp.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _JobItemStamp = ""
                        _TrendItemStamp = ""
                        _TrendTitle = ""
                        _TrendUnitTitle = ""
                        _TrendDate = Date.Today
                        _RunHours = 0
                        _TrendValue = 0
                    End If
                    reader.Close()
                    conn.Close()
                Catch ex As Exception
                    ' Nothing is rethrown, so after the message the object keeps whatever fields
                    ' were assigned before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _JobItemStamp = ""
            _TrendItemStamp = ""
            _TrendTitle = ""
            _TrendUnitTitle = ""
            _TrendDate = Date.Today
            _RunHours = 0
            _TrendValue = 0
        End If
    End Sub
    ''' <summary>
    ''' Looks up the report for one job, trend and date. The date is compared by equality, so a
    ''' ReportDate carrying a time of day only matches a stored value with that same time.
    ''' </summary>
    Public Sub New(ByVal JobItemStamp As String, ByVal TrendItemStamp As String, ByVal ReportDate As DateTime, ByVal VesselConnectionString As String)
        ' Both stamps must be non-empty; otherwise the object becomes a blank record and
        ' ReportDate is discarded in favour of today.
        If JobItemStamp <> "" And TrendItemStamp <> "" Then
            _JobItemStamp = JobItemStamp
            _TrendItemStamp = TrendItemStamp
            _TrendDate = ReportDate
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim ConS As String = _ConnectionString
                Dim conn As New SqlClient.SqlConnection(ConS)
                Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_JobItemStamp=@MAS_JobItemStamp AND MAS_TrendItemStamp=@MAS_TrendItemStamp AND MAS_Date=@MAS_Date"
                Dim command As New SqlClient.SqlCommand(strSQL, conn)
                command.Parameters.AddWithValue("@MAS_JobItemStamp", _JobItemStamp)
                command.Parameters.AddWithValue("@MAS_TrendItemStamp", _TrendItemStamp)
                command.Parameters.AddWithValue("@MAS_Date", _TrendDate)
                Try
                    conn.Open()
                    Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                    If reader.Read Then
                        ' On a match the stored stamp is taken over, while job, trend and date
                        ' keep the passed values because the query already matched them.
                        If IsDBNull(reader.Item("MAS_ItemStamp")) Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader.Item("MAS_ItemStamp").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_IsDeleted")) Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader.Item("MAS_IsDeleted")
                        End If
                        If IsDBNull(reader.Item("MAS_TrendUnitTitle")) Then
                            _TrendUnitTitle = ""
                        Else
                            _TrendUnitTitle = reader.Item("MAS_TrendUnitTitle").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_RunHours")) Then
                            _RunHours = 0
                        Else
                            _RunHours = reader.Item("MAS_RunHours")
                        End If
                        If IsDBNull(reader.Item("MAS_TrendValue")) Then
                            _TrendValue = 0
                        Else
                            _TrendValue = reader.Item("MAS_TrendValue")
                        End If

                        GetTrendDataByItemStamp()
                    Else
                        ' No match: a new GUID is created while job, trend and date keep the
                        ' passed values, so UpdateNew would insert a report for exactly that
                        ' triple.
                        _ItemStamp = System.Guid.NewGuid.ToString
                        _IsDeleted = False
                        _TrendTitle = ""
                        _TrendUnitTitle = ""
                        _RunHours = 0
                        _TrendValue = 0
                    End If
                    reader.Close()
                    conn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _JobItemStamp = ""
            _TrendItemStamp = ""
            _TrendTitle = ""
            _TrendUnitTitle = ""
            _TrendDate = Date.Today
            _RunHours = 0
            _TrendValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Reloads this instance in place with the connection string it already holds; unlike the
    ''' constructors it never changes _ConnectionString.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' With an empty connection string the stamp is replaced but every other field keeps
            ' its previous value.
            If _ConnectionString <> "" Then
                Dim ConS As String = _ConnectionString
                Dim conn As New SqlClient.SqlConnection(ConS)
                Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
                Dim command As New SqlClient.SqlCommand(strSQL, conn)
                command.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
                Try
                    conn.Open()
                    Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                    If reader.Read Then
                        If IsDBNull(reader.Item("MAS_IsDeleted")) Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader.Item("MAS_IsDeleted")
                        End If
                        If IsDBNull(reader.Item("MAS_JobItemStamp")) Then
                            _JobItemStamp = ""
                        Else
                            _JobItemStamp = reader.Item("MAS_JobItemStamp").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_TrendItemStamp")) Then
                            _TrendItemStamp = ""
                        Else
                            _TrendItemStamp = reader.Item("MAS_TrendItemStamp").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_TrendUnitTitle")) Then
                            _TrendUnitTitle = ""
                        Else
                            _TrendUnitTitle = reader.Item("MAS_TrendUnitTitle").ToString
                        End If
                        If IsDBNull(reader.Item("MAS_Date")) Then
                            _TrendDate = Date.Today
                        Else
                            _TrendDate = reader.Item("MAS_Date")
                        End If
                        If IsDBNull(reader.Item("MAS_RunHours")) Then
                            _RunHours = 0
                        Else
                            _RunHours = reader.Item("MAS_RunHours")
                        End If
                        If IsDBNull(reader.Item("MAS_TrendValue")) Then
                            _TrendValue = 0
                        Else
                            _TrendValue = reader.Item("MAS_TrendValue")
                        End If

                        ' Called again here so the title follows the newly loaded trend stamp
                        ' instead of the one the instance held before.
                        GetTrendDataByItemStamp()
                    Else
                        ' Not found: fields are reset but the requested stamp stays, so the
                        ' instance behaves as a new record with a caller-chosen key.
                        _IsDeleted = False
                        _JobItemStamp = ""
                        _TrendItemStamp = ""
                        _TrendTitle = ""
                        _TrendUnitTitle = ""
                        _TrendDate = Date.Today
                        _RunHours = 0
                        _TrendValue = 0
                    End If
                    reader.Close()
                    conn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            ' An empty stamp turns the instance into a blank new record with a fresh GUID, keeping
            ' only the connection string.
            _ItemStamp = System.Guid.NewGuid.ToString
            _IsDeleted = False
            _JobItemStamp = ""
            _TrendItemStamp = ""
            _TrendTitle = ""
            _TrendUnitTitle = ""
            _TrendDate = Date.Today
            _RunHours = 0
            _TrendValue = 0
        End If
    End Sub
    ''' <summary>
    ''' Sets _TrendTitle from the MATrends row whose MAB_ItemStamp equals _TrendItemStamp. If no row
    ''' matches, or the connection string is empty, the title keeps its previous value; only an
    ''' empty trend stamp clears it.
    ''' </summary>
    Public Sub GetTrendDataByItemStamp()
        If _TrendItemStamp <> "" Then
            If _ConnectionString <> "" Then
                Dim ConS As String = _ConnectionString
                Dim conn As New SqlClient.SqlConnection(ConS)
                ' Reads the MATrends table, not MATrendsReports, which is the only table this
                ' class writes to.
                Dim strSQL As String = "SELECT * FROM MATrends WHERE MAB_ItemStamp=@MAB_ItemStamp"
                Dim command As New SqlClient.SqlCommand(strSQL, conn)
                command.Parameters.AddWithValue("@MAB_ItemStamp", _TrendItemStamp)
                Try
                    conn.Open()
                    Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                    If reader.Read Then
                        If IsDBNull(reader.Item("MAB_TrendTitle")) Then
                            _TrendTitle = ""
                        Else
                            _TrendTitle = reader.Item("MAB_TrendTitle").ToString
                        End If

                        reader.Close()
                    Else
                        reader.Close()
                        conn.Close()
                    End If
                    conn.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_GetTrendDataByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    conn.Close()
                End Try
            End If
        Else
            _TrendTitle = ""
        End If

    End Sub

    ''' <summary>
    ''' Inserts this record if its stamp is not yet in MATrendsReports. It returns the rows inserted
    ''' (1 when the insert succeeds), -1 when the stamp already exists and -4 without a connection
    ''' string.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal NotToExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim ConS As String = ConnectionString
            Dim conn As New SqlClient.SqlConnection(ConS)
            Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
            Dim command As New SqlClient.SqlCommand(strSQL, conn)
            command.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                ' The existence check keeps a second row with the same stamp from being inserted;
                ' an existing row is left as it is and -1 is returned.
                If Not reader.Read Then
                    reader.Close()
                    ' The INSERT has no column list, so the eight parameters must follow the
                    ' table's column order: stamp, deleted flag, job, trend, unit title, date, run
                    ' hours, value. _TrendTitle is not stored.
                    strSQL = "INSERT INTO MATrendsReports VALUES (@MAS_ItemStamp, @MAS_IsDeleted, @MAS_JobItemStamp, @MAS_TrendItemStamp, @MAS_TrendUnitTitle, @MAS_Date, @MAS_RunHours, @MAS_TrendValue)"
                    Dim newCommand As New SqlClient.SqlCommand(strSQL, conn)
                    newCommand.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
                    newCommand.Parameters.AddWithValue("@MAS_IsDeleted", _IsDeleted)
                    newCommand.Parameters.AddWithValue("@MAS_JobItemStamp", _JobItemStamp)
                    newCommand.Parameters.AddWithValue("@MAS_TrendItemStamp", _TrendItemStamp)
                    newCommand.Parameters.AddWithValue("@MAS_TrendUnitTitle", _TrendUnitTitle)
                    newCommand.Parameters.AddWithValue("@MAS_Date", _TrendDate)
                    newCommand.Parameters.AddWithValue("@MAS_RunHours", _RunHours)
                    newCommand.Parameters.AddWithValue("@MAS_TrendValue", _TrendValue)
                    Dim rowAffected As Integer = newCommand.ExecuteNonQuery
                    conn.Close()

                    ' The logger entry is written only after the insert has run and the connection
                    ' is closed; passing NotToExport as True skips it, and SyncFileName is only
                    ' forwarded to the logger.
                    If NotToExport = False Then
                        ' The "N" argument here, "E" in UpdateEdit and "D" in UpdateDelete are the
                        ' only differences between the three logger calls.
                        Dim clsExMATR As clsExportLogger = New clsExportLogger("_clsExMATrendsReports", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        clsExMATR.UpdateNewEntry(False)
                    End If

                    Return rowAffected
                Else
                    conn.Close()
                    Return -1
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row with this instance's values. It returns the rows affected, -2 when
    ''' the stamp is not found and -4 without a connection string.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal NotToExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim ConS As String = ConnectionString
            Dim conn As New SqlClient.SqlConnection(ConS)
            Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
            Dim command As New SqlClient.SqlCommand(strSQL, conn)
            command.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                If reader.Read Then
                    reader.Close()
                    ' The SET list omits MAS_IsDeleted, so editing never changes the delete flag.
                    ' Because the WHERE clause uses the same stamp the SET assigns, the key itself
                    ' cannot change here.
                    strSQL = "UPDATE MATrendsReports SET MAS_ItemStamp=@MAS_ItemStamp, MAS_JobItemStamp=@MAS_JobItemStamp, MAS_TrendItemStamp=@MAS_TrendItemStamp, MAS_TrendUnitTitle=@MAS_TrendUnitTitle, MAS_Date=@MAS_Date, MAS_RunHours=@MAS_RunHours, MAS_TrendValue=@MAS_TrendValue WHERE MAS_ItemStamp=@MAS_ItemStamp"
                    Dim editCommand As New SqlClient.SqlCommand(strSQL, conn)
                    editCommand.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
                    editCommand.Parameters.AddWithValue("@MAS_JobItemStamp", _JobItemStamp)
                    editCommand.Parameters.AddWithValue("@MAS_TrendItemStamp", _TrendItemStamp)
                    editCommand.Parameters.AddWithValue("@MAS_TrendUnitTitle", _TrendUnitTitle)
                    editCommand.Parameters.AddWithValue("@MAS_Date", _TrendDate)
                    editCommand.Parameters.AddWithValue("@MAS_RunHours", _RunHours)
                    editCommand.Parameters.AddWithValue("@MAS_TrendValue", _TrendValue)
                    Dim rowAffected As Integer = editCommand.ExecuteNonQuery
                    conn.Close()

                    If NotToExport = False Then
                        Dim clsExMATR As clsExportLogger = New clsExportLogger("_clsExMATrendsReports", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        clsExMATR.UpdateNewEntry(False)
                    End If

                    Return rowAffected
                Else
                    conn.Close()
                    Return -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table with MAS_IsDeleted set to true. It returns the rows
    ''' affected, -3 when the stamp is not found and -4 without a connection string.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal NotToExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim ConS As String = ConnectionString
            Dim conn As New SqlClient.SqlConnection(ConS)
            Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
            Dim command As New SqlClient.SqlCommand(strSQL, conn)
            command.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
            Try
                conn.Open()
                Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                If reader.Read Then
                    reader.Close()
                    strSQL = "UPDATE MATrendsReports SET MAS_IsDeleted=@MAS_IsDeleted WHERE MAS_ItemStamp=@MAS_ItemStamp"
                    Dim deleteCommand As New SqlClient.SqlCommand(strSQL, conn)
                    ' The flag is set in memory before the UPDATE runs, so the instance already
                    ' reads as deleted even if ExecuteNonQuery then fails.
                    _IsDeleted = True
                    deleteCommand.Parameters.AddWithValue("@MAS_ItemStamp", _ItemStamp)
                    deleteCommand.Parameters.AddWithValue("@MAS_IsDeleted", _IsDeleted)
                    Dim rowAffected As Integer = deleteCommand.ExecuteNonQuery
                    conn.Close()

                    If NotToExport = False Then
                        Dim clsExMATR As clsExportLogger = New clsExportLogger("_clsExMATrendsReports", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        clsExMATR.UpdateNewEntry(False)
                    End If

                    Return rowAffected
                Else
                    conn.Close()
                    Return -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReports_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                conn.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Records that Dispose has already run so later calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Every method opens and closes its own connection, so no resources are held between
        ' calls; both branches are empty and disposal only sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' No finalizer is declared in this class, so this call only follows the standard
        ' disposable pattern.
        GC.SuppressFinalize(Me)
    End Sub

End Class
