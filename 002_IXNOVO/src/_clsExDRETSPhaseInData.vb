' Holds one ETSPhaseInData row (year, scope, comments and a soft-delete flag, keyed by a GUID item
' stamp) and writes it back to SQL Server. A constructor either starts a new entry with a fresh
' GUID and defaults, or loads a non-deleted row by its stamp. Callers then set properties and call
' UpdateNew, UpdateEdit or UpdateDelete. Each of those first checks whether the stamp already has
' a row, then inserts, updates or flags it, and records the outcome on the clsExportLogger built
' from the same stamp and connection string. Results are the affected row count or a negative
' code: -1 duplicate insert, -2 or -3 missing row, -4 no connection string.
Imports System.Data.SqlClient

''' <summary>
''' Every write method relies on _ConnectionString being non-empty and on _ItemStamp naming the row;
''' the constructors set both first, though both stay writable through the public properties.
''' </summary>
Public Class _clsExDRETSPhaseInData
    Implements IDisposable
    ' To detect redundant calls.
    Private disposedValue As Boolean

    ''' <summary>
    ''' Passed to the logger's constructor and kept so callers can read it back; the write methods
    ''' use only the logger instance, not this field.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    Public Property ExportLoggerItemStamp As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Key of the row in ETSPhaseInData; every query and write filters on it, and UpdateEdit also
    ''' assigns it to itself in its SET clause.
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

    Private _IsDeleted As Boolean
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Private _ETSPhaseInYear As Integer
    Public Property ETSPhaseInYear As Integer
        Get
            Return _ETSPhaseInYear
        End Get
        Set(value As Integer)
            _ETSPhaseInYear = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a Single, and loading converts the column with CSng, so a stored value with more
    ''' precision than a Single holds is rounded on load and again on the next write.
    ''' </summary>
    Private _ETSPhaseInScope As Single
    Public Property ETSPhaseInScope As Single
        Get
            Return _ETSPhaseInScope
        End Get
        Set(value As Single)
            _ETSPhaseInScope = value
        End Set
    End Property

    Private _ETSPhaseInComments As String
    Public Property ETSPhaseInComments As String
        Get
            Return _ETSPhaseInComments
        End Get
        Set(value As String)
            _ETSPhaseInComments = value
        End Set
    End Property

    ''' <summary>
    ''' An empty string, or Nothing, which VB compares equal to it, makes every Update method skip
    ''' the database and return -4.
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
    ''' Created in each constructor before any other field is set, so it exists even when loading
    ''' fails; each Update method reports its outcome through it.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Always starts a new entry: a fresh GUID stamp, not deleted, the current year, scope 0 and
    ''' empty comments. Nothing is read from the database, so UpdateNew is the write that fits this
    ''' object.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ' NEW ENTRY
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = Guid.NewGuid.ToString()
        _IsDeleted = False
        ' New entries default to the current calendar year from the local clock.
        _ETSPhaseInYear = Date.Now.Year
        _ETSPhaseInScope = 0
        _ETSPhaseInComments = ""
        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the row for ItemStamp when both it and the connection string are non-empty; every
    ''' other case gets the same defaults as a new entry. An empty or Nothing stamp is replaced by a
    ''' fresh GUID, while a stamp with no matching row is kept, so a later UpdateNew inserts under
    ''' that given stamp.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            If _ConnectionString <> "" Then
                Dim cnDb As SqlConnection = New SqlConnection(_ConnectionString)
                ' Only rows not flagged deleted match, so a soft-deleted stamp falls into the
                ' no-entry branch and gets defaults, even though UpdateEdit and UpdateDelete would
                ' still find that row.
                Dim SSQL As String = "SELECT * FROM ETSPhaseInData " & "WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp " & "AND ETSPhaseIn_IsDeleted='False'"
                Dim cmdSQL As New SqlCommand(SSQL, cnDb)
                cmdSQL.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                Try
                    cnDb.Open()
                    Dim drDb As SqlDataReader = cmdSQL.ExecuteReader()
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If drDb.Read() Then
                        ' ENTRY FOUND
                        If drDb("ETSPhaseIn_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(drDb("ETSPhaseIn_IsDeleted"))
                        End If
                        If drDb("ETSPhaseIn_Year") Is DBNull.Value Then
                            _ETSPhaseInYear = Date.Now.Year
                        Else
                            _ETSPhaseInYear = CInt(drDb("ETSPhaseIn_Year"))
                        End If
                        If drDb("ETSPhaseIn_Scope") Is DBNull.Value Then
                            _ETSPhaseInScope = 0
                        Else
                            _ETSPhaseInScope = CSng(drDb("ETSPhaseIn_Scope"))
                        End If
                        If drDb("ETSPhaseIn_Comments") Is DBNull.Value Then
                            _ETSPhaseInComments = ""
                        Else
                            _ETSPhaseInComments = drDb("ETSPhaseIn_Comments").ToString()
                        End If
                    Else
                        ' NO ENTRY FOUND
                        _IsDeleted = False
                        _ETSPhaseInYear = Date.Now.Year
                        _ETSPhaseInScope = 0
                        _ETSPhaseInComments = ""
                        _ConnectionString = VesselConnectionString
                    End If
                    drDb.Close()
                    cnDb.Close()
                Catch ex As Exception
                    ' When a database error occurs, the message is shown and no connection string is
                    ' left, so no Update method writes the partly loaded fields over the stored row.
                    _ConnectionString = ""
                    ' The message box title names the class and this constructor, so its errors
                    ' can be told apart from those of the Update methods.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRETSPhaseInData_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnDb.Close()
                End Try
            Else
                ' NO CONNECTIONSTRING
                _IsDeleted = False
                _ETSPhaseInYear = Date.Now.Year
                _ETSPhaseInScope = 0
                _ETSPhaseInComments = ""
                _ConnectionString = VesselConnectionString
            End If
        Else
            ' NEW ENTRY
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString()
            _IsDeleted = False
            _ETSPhaseInYear = Date.Now.Year
            _ETSPhaseInScope = 0
            _ETSPhaseInComments = ""
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts this object as a new row only if no row with the stamp exists, deleted or not. For
    ''' example, calling it twice on the same object inserts once and returns 1 (rows affected),
    ''' then finds the row and returns -1 with SyncError "-1".
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Int32
        If _ConnectionString <> "" Then
            Dim cnDb As SqlConnection = New SqlConnection(_ConnectionString)
            Dim SSQL As String = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
            Dim cmdSQL As New SqlCommand(SSQL, cnDb)

            cmdSQL.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
            Try
                cnDb.Open()
                Dim drDb As SqlDataReader = cmdSQL.ExecuteReader()
                ' The reader is closed before the next command runs on the same connection,
                ' because an open SqlDataReader blocks other commands on it unless multiple active
                ' result sets are enabled.
                If Not drDb.Read() Then
                    ' NO ENTRY FOR NEW EXIST, CONTINUE WITH UPDATE
                    drDb.Close()
                    ' No column list is given, so the table must have exactly these five columns
                    ' in this order; an added or reordered column makes the insert throw and land
                    ' in the Catch.
                    SSQL = "INSERT INTO ETSPhaseInData VALUES " & _
                           "(@ETSPhaseIn_ItemStamp, @ETSPhaseIn_IsDeleted, @ETSPhaseIn_Year, @ETSPhaseIn_Scope, @ETSPhaseIn_Comments)"
                    Dim cmdDb As New SqlCommand(SSQL, cnDb)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_IsDeleted", _IsDeleted)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_Year", _ETSPhaseInYear)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_Scope", _ETSPhaseInScope)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_Comments", _ETSPhaseInComments)
                    Dim intResult As Int32
                    intResult = cmdDb.ExecuteNonQuery
                    cnDb.Close()
                    ' The logger is marked synchronized only after the insert has run; if
                    ' ExecuteNonQuery throws, the Catch records the exception text instead.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateNew = intResult
                Else
                    ' ENTRY FOR INSERT EXISTS, RETURN WITH ERROR
                    drDb.Close()
                    cnDb.Close()
                    ' SyncError stores the numeric code as text, here "-1", the same value the
                    ' method returns.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateNew = -1
                End If
            Catch ex As Exception
                ' If an exception occurs, the logger records the error message and the function
                ' returns 0, the Int32 default, since no value is assigned on this path.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRETSPhaseInData_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                ' Closing again in Finally covers the exception path, where the earlier Close
                ' calls were skipped; closing an already closed SqlConnection does nothing.
                cnDb.Close()
            End Try
        Else
            'NO CONNECTIONSTRING
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateNew = -4
        End If
    End Function

    ''' <summary>
    ''' Writes year, scope and comments over an existing row, which is found whether or not it is
    ''' flagged deleted. The deleted flag is not in the SET clause, so editing never clears a
    ''' deletion. Returns the affected row count, -2 with no row, -4 with no connection string, and
    ''' 0 after an exception, since the Catch assigns no value.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Int32
        If _ConnectionString <> "" Then
            Dim cnDb As SqlConnection = New SqlConnection(_ConnectionString)
            Dim SSQL As String = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
            Dim cmdSQL As New SqlCommand(SSQL, cnDb)

            cmdSQL.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
            Try
                cnDb.Open()
                Dim drDb As SqlDataReader = cmdSQL.ExecuteReader()
                If drDb.Read() Then
                    ' ENTRY FOR UPDATE FOUND, CONTINUE WITH UPDATE
                    drDb.Close()
                    SSQL = "UPDATE ETSPhaseInData SET " & _
                           "ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp, " & _
                           "ETSPhaseIn_Year=@ETSPhaseIn_Year, " & _
                           "ETSPhaseIn_Scope=@ETSPhaseIn_Scope, " & _
                           "ETSPhaseIn_Comments=@ETSPhaseIn_Comments " & _
                           "WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
                    Dim cmdDb As New SqlCommand(SSQL, cnDb)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_Year", _ETSPhaseInYear)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_Scope", _ETSPhaseInScope)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_Comments", _ETSPhaseInComments)
                    Dim intResult As Int32
                    intResult = cmdDb.ExecuteNonQuery
                    cnDb.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateEdit = intResult
                Else
                    ' NO ENTRY FOR UPDATE EXISTS, RETURN WITH ERROR
                    drDb.Close()
                    cnDb.Close()
                    ' Failure is recorded on the logger before returning, so both the caller and
                    ' the log see code -2.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateEdit = -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRETSPhaseInData_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                cnDb.Close()
            End Try
        Else
            'NO CONNECTIONSTRING
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateEdit = -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes by setting ETSPhaseIn_IsDeleted on the existing row rather than removing it, so
    ''' the loading constructor, which filters out deleted rows, no longer finds it. A missing row
    ''' returns -3, and an exception leaves the result at 0.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Int32
        If _ConnectionString <> "" Then
            Dim cnDb As SqlConnection = New SqlConnection(_ConnectionString)
            Dim SSQL As String = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
            Dim cmdSQL As New SqlCommand(SSQL, cnDb)

            cmdSQL.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
            Try
                cnDb.Open()
                Dim drDb As SqlDataReader = cmdSQL.ExecuteReader()
                If drDb.Read() Then
                    ' ENTRY FOR UPDATE FOUND, CONTINUE WITH UPDATE
                    drDb.Close()
                    SSQL = "UPDATE ETSPhaseInData SET " & _
                           "ETSPhaseIn_IsDeleted=@ETSPhaseIn_IsDeleted " & _
                           "WHERE ETSPhaseIn_ItemStamp=@ETSPhaseIn_ItemStamp"
                    Dim cmdDb As New SqlCommand(SSQL, cnDb)
                    ' The parameter carries True. The object's flag is set once the update has run
                    ' and stays True on this object afterwards.
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_ItemStamp", _ItemStamp)
                    cmdDb.Parameters.AddWithValue("@ETSPhaseIn_IsDeleted", True)
                    Dim intResult As Int32
                    intResult = cmdDb.ExecuteNonQuery
                    _IsDeleted = True
                    cnDb.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateDelete = intResult
                Else
                    ' NO ENTRY FOR UPDATE EXISTS, RETURN WITH ERROR
                    drDb.Close()
                    cnDb.Close()
                    ExportLogger.Synchronized = "Err"
                    ' -3 is this method's code for a missing row, distinct from UpdateEdit's -2,
                    ' so the logged SyncError shows which write found nothing.
                    ExportLogger.SyncError = CStr(-3)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateDelete = -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRETSPhaseInData_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                cnDb.Close()
            End Try
        Else
            'NO CONNECTIONSTRING
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateDelete = -4
        End If
    End Function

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
End Class
