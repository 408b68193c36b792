' Maps one row of the MATrends table, keyed by MAB_ItemStamp, to an object that can be loaded,
' inserted, edited or soft-deleted on a vessel database. A constructor either starts a fresh item
' with a new GUID stamp or reads an existing row into the properties. The caller then changes
' properties and calls one of the three Update methods with the name of the sync file being
' applied. Each Update method first checks whether the row exists and runs its write only when
' that check fits the operation. It then records the outcome on the shared clsExportLogger by
' setting Synchronized, SyncError and SyncFileName and calling UpdateEditEntry, while database
' exceptions are shown to the user in a message box rather than thrown.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class _clsExMATrends

  Implements IDisposable
  ''' <summary>
  ''' Identifies the export logger entry this object reports to; each constructor passes it on to
  ''' clsExportLogger together with the connection string.
  ''' </summary>
  Public Property ExportLoggerItemStamp As String
  ''' <summary>
  ''' Key of the MATrends row (MAB_ItemStamp). Every query and every write filters on it, so
  ''' changing it after loading points the Update methods at a different row.
  ''' </summary>
  Public Property ItemStamp As String
  Public Property IsDeleted As Boolean
  Public Property AdvancedReportItemStamp As String
  Public Property IsInternal As Boolean
  Public Property TrendTitle As String
  Public Property TrendDescription As String
  Public Property TrendPointPage As String
  Public Property TrendPointCell As String
  Public Property TrendUnitTitle As String
  ''' <summary>
  ''' Vessel database to read from and write to. When empty, the loading constructor skips the query
  ''' and each Update method returns -4 without opening a connection.
  ''' </summary>
  Public Property ConnectionString As String
  ''' <summary>
  ''' Created first in every constructor, before any stamp or connection check, so it exists even
  ''' when loading fails; the Update methods report their sync result through it.
  ''' </summary>
  Public ExportLogger As clsExportLogger
  ''' <summary>
  ''' Starts a new, unsaved item with a fresh GUID as its stamp and empty or False defaults, ready
  ''' for UpdateNew. The Me._Name assignments set the backing fields of the auto-implemented
  ''' properties.
  ''' </summary>
  Sub New(ExportLoggerItemStamp As String,
          VesselConnectionString As String)
    ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
    Me._ExportLoggerItemStamp = ExportLoggerItemStamp

    ' .New item...
    Me._ItemStamp = System.Guid.NewGuid.ToString
    Me._IsDeleted = False
    Me._AdvancedReportItemStamp = ""
    Me._IsInternal = False
    Me._TrendTitle = ""
    Me._TrendDescription = ""
    Me._TrendPointPage = ""
    Me._TrendPointCell = ""
    Me._TrendUnitTitle = ""

    Me._ConnectionString = VesselConnectionString

  End Sub
  ''' <summary>
  ''' Loads an existing row by stamp. An empty stamp behaves like the first constructor and gets a
  ''' new GUID. A stamp with no matching row keeps the given stamp with empty defaults, so a later
  ''' UpdateNew inserts the row under that stamp.
  ''' </summary>
  Sub New(ExportLoggerItemStamp As String,
          ItemStamp As String,
          VesselConnectionString As String)
    ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
    If Not ItemStamp = "" Then
      Me._ExportLoggerItemStamp = ExportLoggerItemStamp
      Me._ItemStamp = ItemStamp
      Me._ConnectionString = VesselConnectionString
      ' With an empty connection string no query runs, and the trend fields keep their type
      ' defaults (Nothing for the strings, False for the flags) instead of the empty strings set
      ' on the other paths.
      If VesselConnectionString <> "" Then
        ' read from db...
        Dim ConnString As String = Me._ConnectionString
        Dim Conn As SqlConnection = New SqlConnection(ConnString)
        Dim SQL As String = "SELECT * FROM MATrends " +
                            "WHERE MAB_ItemStamp=@MAB_ItemStamp"
        Dim SQLcmd As SqlCommand = New SqlCommand(SQL, Conn)
        SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
        Try
          Conn.Open()
          Dim SQLdr As SqlDataReader = SQLcmd.ExecuteReader()
          ' Only the first matching row is read. Each column that holds DBNull maps to "" for text
          ' or False for a flag.
          If SQLdr.Read() Then
            If SQLdr("MAB_IsDeleted") Is DBNull.Value Then
              Me._IsDeleted = False
            Else
              Me._IsDeleted = SQLdr("MAB_IsDeleted")
            End If
            If SQLdr("MAB_AdvancedReportItemStamp") Is DBNull.Value Then
              Me._AdvancedReportItemStamp = ""
            Else
              Me._AdvancedReportItemStamp = SQLdr("MAB_AdvancedReportItemStamp").ToString
            End If
            If SQLdr("MAB_IsInternal") Is DBNull.Value Then
              Me._IsInternal = False
            Else
              Me._IsInternal = SQLdr("MAB_IsInternal")
            End If
            If SQLdr("MAB_TrendTitle") Is DBNull.Value Then
              Me._TrendTitle = ""
            Else
              Me._TrendTitle = SQLdr("MAB_TrendTitle").ToString
            End If
            If SQLdr("MAB_TrendDescription") Is DBNull.Value Then
              Me._TrendDescription = ""
            Else
              Me._TrendDescription = SQLdr("MAB_TrendDescription").ToString
            End If
            If SQLdr("MAB_TrendPointPage") Is DBNull.Value Then
              Me._TrendPointPage = ""
            Else
              Me._TrendPointPage = SQLdr("MAB_TrendPointPage").ToString
            End If
            If SQLdr("MAB_TrendPointCell") Is DBNull.Value Then
              Me._TrendPointCell = ""
            Else
              Me._TrendPointCell = SQLdr("MAB_TrendPointCell").ToString
            End If
            If SQLdr("MAB_TrendUnitTitle") Is DBNull.Value Then
              Me._TrendUnitTitle = ""
            Else
              Me._TrendUnitTitle = SQLdr("MAB_TrendUnitTitle").ToString
            End If
          Else
            Me._ConnectionString = VesselConnectionString
            Me._IsDeleted = False
            Me._AdvancedReportItemStamp = ""
            Me._IsInternal = False
            Me._TrendTitle = ""
            Me._TrendDescription = ""
            Me._TrendPointPage = ""
            Me._TrendPointCell = ""
            Me._TrendUnitTitle = ""
          End If
          SQLdr.Close()
          Conn.Close()
        Catch ex As Exception
          ' A failed read is reported in a message box and not rethrown, so the object is still
          ' built with whatever fields were set before the exception.
          XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrends_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
          Conn.Dispose()
        End Try
      End If
    Else
      Me._ExportLoggerItemStamp = ExportLoggerItemStamp
      Me._ItemStamp = System.Guid.NewGuid.ToString
      Me._ConnectionString = VesselConnectionString
      Me._IsDeleted = False
      Me._AdvancedReportItemStamp = ""
      Me._IsInternal = False
      Me._TrendTitle = ""
      Me._TrendDescription = ""
      Me._TrendPointPage = ""
      Me._TrendPointCell = ""
      Me._TrendUnitTitle = ""
    End If

  End Sub
  ''' <summary>
  ''' Inserts this object as a new row. Returns the rows affected by the INSERT, -1 when a row with
  ''' this stamp already exists, or -4 when there is no connection string, and in each of these
  ''' cases updates the logger entry to match.
  ''' </summary>
  Public Function UpdateNew(SyncFileName As String) As Integer
    If Not Me.ConnectionString = "" Then
      Dim ConnString As String = Me.ConnectionString
      Dim Conn As SqlConnection = New SqlConnection(ConnString)
      Dim SQL As String = "SELECT * FROM MATrends " +
                            "WHERE MAB_ItemStamp=@MAB_ItemStamp"
      Dim SQLcmd As SqlCommand = New SqlCommand(SQL, Conn)
      SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
      Try
        Conn.Open()
        Dim SQLdr As SqlDataReader = SQLcmd.ExecuteReader()
        ' The existence check and the write share one open connection. The reader is closed before
        ' the second command runs, because by default a connection carries only one open reader at
        ' a time.
        If Not SQLdr.Read() Then
          SQLdr.Close()
          ' The INSERT names no columns, so the nine values are matched by position and must
          ' follow the column order of MATrends.
          SQL = "INSERT INTO MATrends " +
                   "VALUES (@MAB_ItemStamp, @MAB_IsDeleted, @MAB_AdvancedReportItemStamp, @MAB_IsInternal, @MAB_TrendTitle, @MAB_TrendDescription, @MAB_TrendPointPage, @MAB_TrendPointCell, @MAB_TrendUnitTitle)"
          SQLcmd = New SqlCommand(SQL, Conn)
          SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
          SQLcmd.Parameters.AddWithValue("@MAB_IsDeleted", Me._IsDeleted)
          SQLcmd.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", Me._AdvancedReportItemStamp)
          SQLcmd.Parameters.AddWithValue("@MAB_IsInternal", Me._IsInternal)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendTitle", Me._TrendTitle)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendDescription", Me._TrendDescription)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendPointPage", Me._TrendPointPage)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendPointCell", Me._TrendPointCell)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendUnitTitle", Me._TrendUnitTitle)
          Dim Ret As Integer = SQLcmd.ExecuteNonQuery()
          Conn.Close()
          ' "Y" marks a synchronized entry. The failure paths set "Err" instead, with the negative
          ' return code, or the exception's message, in SyncError.
          Me.ExportLogger.Synchronized = "Y"
          Me.ExportLogger.SyncFileName = SyncFileName
          Me.ExportLogger.UpdateEditEntry(False)
          Return Ret
        Else
          SQLdr.Close()
          Conn.Close()
          Me.ExportLogger.Synchronized = "Err"
          Me.ExportLogger.SyncError = -1
          Me.ExportLogger.SyncFileName = SyncFileName
          Me.ExportLogger.UpdateEditEntry(False)
          Return -1
        End If
      Catch ex As Exception
        ' On an exception the message is shown, the logger entry is marked "Err" and the exception
        ' text is stored in SyncError.
        XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrends_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.ExportLogger.Synchronized = "Err"
        Me.ExportLogger.SyncError = ex.Message
        Me.ExportLogger.SyncFileName = SyncFileName
        Me.ExportLogger.UpdateEditEntry(False)
      Finally
        Conn.Dispose()
      End Try
    Else
      Me.ExportLogger.Synchronized = "Err"
      Me.ExportLogger.SyncError = -4
      Me.ExportLogger.SyncFileName = SyncFileName
      Me.ExportLogger.UpdateEditEntry(False)
      Return -4
    End If

  End Function
  ''' <summary>
  ''' Writes the current property values over an existing row. Returns the rows affected, -2 when no
  ''' row has this stamp, or -4 without a connection string. MAB_IsDeleted is not in the SET list,
  ''' so an edit neither deletes nor restores a row; only UpdateDelete changes that column.
  ''' </summary>
  Public Function UpdateEdit(SyncFileName As String) As Integer
    If Not Me.ConnectionString = "" Then
      Dim ConnString As String = Me.ConnectionString
      Dim Conn As SqlConnection = New SqlConnection(ConnString)
      Dim SQL As String = "SELECT * FROM MATrends " +
                            "WHERE MAB_ItemStamp=@MAB_ItemStamp"
      Dim SQLcmd As SqlCommand = New SqlCommand(SQL, Conn)
      SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
      Try
        Conn.Open()
        Dim SQLdr As SqlDataReader = SQLcmd.ExecuteReader()
        If SQLdr.Read() Then
          SQLdr.Close()
          ' The stamp appears in both SET and WHERE through the same parameter, so the key column
          ' is rewritten with its own value and never changes.
          SQL = "UPDATE MATrends SET " +
                    "MAB_ItemStamp=@MAB_ItemStamp, " +
                    "MAB_AdvancedReportItemStamp=@MAB_AdvancedReportItemStamp, " +
                    "MAB_IsInternal=@MAB_IsInternal, " +
                    "MAB_TrendTitle=@MAB_TrendTitle, " +
                    "MAB_TrendDescription=@MAB_TrendDescription, " +
                    "MAB_TrendPointPage=@MAB_TrendPointPage, " +
                    "MAB_TrendPointCell=@MAB_TrendPointCell, " +
                    "MAB_TrendUnitTitle=@MAB_TrendUnitTitle " +
                    "WHERE MAB_ItemStamp=@MAB_ItemStamp"
          SQLcmd = New SqlCommand(SQL, Conn)
          SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
          SQLcmd.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", Me._AdvancedReportItemStamp)
          SQLcmd.Parameters.AddWithValue("@MAB_IsInternal", Me._IsInternal)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendTitle", Me._TrendTitle)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendDescription", Me._TrendDescription)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendPointPage", Me._TrendPointPage)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendPointCell", Me._TrendPointCell)
          SQLcmd.Parameters.AddWithValue("@MAB_TrendUnitTitle", Me._TrendUnitTitle)
          Dim Ret As Integer = SQLcmd.ExecuteNonQuery()
          Conn.Close()
          Me.ExportLogger.Synchronized = "Y"
          Me.ExportLogger.SyncFileName = SyncFileName
          Me.ExportLogger.UpdateEditEntry(False)
          Return Ret
        Else
          SQLdr.Close()
          Conn.Close()
          Me.ExportLogger.Synchronized = "Err"
          Me.ExportLogger.SyncError = -2
          Me.ExportLogger.SyncFileName = SyncFileName
          Me.ExportLogger.UpdateEditEntry(False)
          Return -2
        End If
      Catch ex As Exception
        XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrends_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.ExportLogger.Synchronized = "Err"
        Me.ExportLogger.SyncError = ex.Message
        Me.ExportLogger.SyncFileName = SyncFileName
        Me.ExportLogger.UpdateEditEntry(False)
      Finally
        Conn.Dispose()
      End Try
    Else
      Me.ExportLogger.Synchronized = "Err"
      Me.ExportLogger.SyncError = -4
      Me.ExportLogger.SyncFileName = SyncFileName
      Me.ExportLogger.UpdateEditEntry(False)
      Return -4
    End If
  End Function
  ''' <summary>
  ''' Marks the existing row as deleted. Returns the rows affected, -3 when no row has this stamp,
  ''' or -4 without a connection string.
  ''' </summary>
  Public Function UpdateDelete(SyncFileName As String) As Integer
    If Not Me.ConnectionString = "" Then
      Dim ConnString As String = Me.ConnectionString
      Dim Conn As SqlConnection = New SqlConnection(ConnString)
      Dim SQL As String = "SELECT * FROM MATrends " +
                            "WHERE MAB_ItemStamp=@MAB_ItemStamp"
      Dim SQLcmd As SqlCommand = New SqlCommand(SQL, Conn)
      SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
      Try
        Conn.Open()
        Dim SQLdr As SqlDataReader = SQLcmd.ExecuteReader()
        If SQLdr.Read() Then
          SQLdr.Close()
          ' Soft delete: the row stays in MATrends and only its flag is set. The object's own flag
          ' is set to True once the update has run.
          SQL = "UPDATE MATrends " +
                    "SET MAB_IsDeleted=@MAB_IsDeleted " +
                    "WHERE MAB_ItemStamp=@MAB_ItemStamp"
          SQLcmd = New SqlCommand(SQL, Conn)
          SQLcmd.Parameters.AddWithValue("@MAB_ItemStamp", Me._ItemStamp)
          SQLcmd.Parameters.AddWithValue("@MAB_IsDeleted", True)
          Dim Ret As Integer = SQLcmd.ExecuteNonQuery()
          ' Set only after ExecuteNonQuery returns without throwing, so a failed update leaves the
          ' object's flag as it was.
          Me._IsDeleted = True
          Conn.Close()
          Me.ExportLogger.Synchronized = "Y"
          Me.ExportLogger.SyncFileName = SyncFileName
          Me.ExportLogger.UpdateEditEntry(False)
          Return Ret
        Else
          SQLdr.Close()
          Conn.Close()
          Me.ExportLogger.Synchronized = "Err"
          Me.ExportLogger.SyncError = -3
          Me.ExportLogger.SyncFileName = SyncFileName
          Me.ExportLogger.UpdateEditEntry(False)
          Return -3
        End If
      Catch ex As Exception
        XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrends_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.ExportLogger.Synchronized = "Err"
        Me.ExportLogger.SyncError = ex.Message
        Me.ExportLogger.SyncFileName = SyncFileName
        Me.ExportLogger.UpdateEditEntry(False)
      Finally
        Conn.Dispose()
      End Try
    Else
      Me.ExportLogger.Synchronized = "Err"
      Me.ExportLogger.SyncError = -4
      Me.ExportLogger.SyncFileName = SyncFileName
      Me.ExportLogger.UpdateEditEntry(False)
      Return -4
    End If
  End Function

#Region "Disposed"

  Private disposedValue As Boolean ' To detect redundant calls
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
    GC.SuppressFinalize(Me)
  End Sub

#End Region

End Class
