' Maps one row of the MATrendsReports table, keyed by MAS_ItemStamp, to an object that can be
' loaded, inserted, edited or marked deleted, and records write attempts in an export log. The
' constructors either start a blank record under a fresh GUID stamp or read an existing row by a
' given stamp. The three Update methods then write the current property values back. Each first
' runs the same SELECT by stamp to decide whether its write may proceed, closes that reader, then
' issues its INSERT or UPDATE on the same open connection. Success and each negative error code
' are stamped on the clsExportLogger entry along with the sync file name.
Imports DevExpress.XtraEditors
Imports IXNOVO.Methods
Imports System.Data.SqlClient

''' <summary>
''' Between calls an instance holds no open database objects. Each method opens its own
''' SqlConnection and closes it before returning, so one object can serve several calls in sequence.
''' </summary>
Public Class _clsExMATrendsReports : Implements IDisposable
    ''' <summary>
    ''' Key of the export log entry that the Update methods write their outcome to. The same value
    ''' is handed to clsExportLogger when the object is built.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Primary key of the row (MAS_ItemStamp). The SELECT, INSERT and both UPDATEs all match on or
    ''' write this value, so it decides which row every call touches.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    Public Property JobItemStamp As String
    Public Property TrendItemStamp As String

    Public Property TrendTitle As String
    Public Property TrendUnitTitle As String
    Public Property TrendDate As Date
    Public Property RunHours As Integer
    Public Property TrendValue As Single
    ''' <summary>
    ''' When this is empty, every Update method skips the database, logs error -4 and returns -4.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Built in both constructors from the export log stamp and the vessel connection string. Every
    ''' Update method sets Synchronized, SyncError and SyncFileName on it and then calls
    ''' UpdateEditEntry(False) to persist them.
    ''' </summary>
    Public ExportLogger As clsExportLogger
    ''' <summary>
    ''' Starts a record that is not yet in the database. It gets a new GUID stamp, empty text
    ''' fields, today's date and zero numbers, and is meant to be saved with UpdateNew.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        Me.ExportLoggerItemStamp = ExportLoggerItemStamp
        Me.ItemStamp = Guid.NewGuid.ToString
        Me.IsDeleted = False
        Me.JobItemStamp = ""
        Me.TrendItemStamp = ""
        Me.TrendTitle = ""
        Me.TrendUnitTitle = ""
        Me.TrendDate = Date.Today
        Me.RunHours = 0
        Me.TrendValue = 0.0
        Me.ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Loads the row whose MAS_ItemStamp equals ItemStamp. If the stamp is empty, it falls back to
    ''' the same blank state as the other constructor.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' An empty stamp cannot name a row, so the Else branch creates a fresh GUID instead of
        ' querying.
        If Not ItemStamp = "" Then
            Me.ExportLoggerItemStamp = ExportLoggerItemStamp
            Me.ItemStamp = ItemStamp
            Me.ConnectionString = VesselConnectionString
            ' With an empty connection string, no read happens. Only the two stamps and the
            ' connection string are assigned here; the other properties stay unassigned.
            If Not VesselConnectionString = "" Then
                Dim objConnection As New SqlConnection(ConnectionString)
                Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
                Dim objCommand As New SqlCommand(strSQL, objConnection)
                With objCommand
                    .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
                End With
                Try
                    objConnection.Open()
                    Dim objDataReader As SqlDataReader
                    objDataReader = objCommand.ExecuteReader()
                    If objDataReader.Read Then
                        ' Each column is checked for DBNull before assignment, and a NULL falls
                        ' back to the same default the blank constructor uses. For example, a NULL
                        ' MAS_Date becomes Date.Today and a NULL MAS_RunHours becomes 0.
                        If objDataReader("MAS_IsDeleted") Is DBNull.Value Then
                            Me.IsDeleted = False
                        Else
                            Me.IsDeleted = objDataReader("MAS_IsDeleted")
                        End If
                        If objDataReader("MAS_JobItemStamp") Is DBNull.Value Then
                            Me.JobItemStamp = ""
                        Else
                            Me.JobItemStamp = objDataReader("MAS_JobItemStamp").ToString
                        End If
                        If objDataReader("MAS_TrendItemStamp") Is DBNull.Value Then
                            Me.TrendItemStamp = ""
                        Else
                            Me.TrendItemStamp = objDataReader("MAS_TrendItemStamp").ToString
                        End If

                        If objDataReader("MAS_TrendUnitTitle") Is DBNull.Value Then
                            Me.TrendUnitTitle = ""
                        Else
                            Me.TrendUnitTitle = objDataReader("MAS_TrendUnitTitle").ToString
                        End If
                        If objDataReader("MAS_Date") Is DBNull.Value Then
                            Me.TrendDate = Date.Today
                        Else
                            ' The reader's Object values are converted implicitly to Date, Integer
                            ' and Single here, so a column of an incompatible type raises an
                            ' exception caught below.
                            Me.TrendDate = objDataReader("MAS_Date")
                        End If
                        If objDataReader("MAS_RunHours") Is DBNull.Value Then
                            Me.RunHours = 0
                        Else
                            Me.RunHours = objDataReader("MAS_RunHours")
                        End If
                        If objDataReader("MAS_TrendValue") Is DBNull.Value Then
                            Me.TrendValue = 0.0
                        Else
                            Me.TrendValue = objDataReader("MAS_TrendValue")
                        End If
                    Else
                        ' When no row matches, the given ItemStamp is kept while the rest is reset
                        ' to defaults. A later UpdateNew therefore inserts a new row under that
                        ' same stamp.
                        Me.ConnectionString = VesselConnectionString
                        Me.IsDeleted = False
                        Me.JobItemStamp = ""
                        Me.TrendItemStamp = ""
                        Me.TrendTitle = ""
                        Me.TrendUnitTitle = ""
                        Me.TrendDate = Date.Today
                        Me.RunHours = 0
                        Me.TrendValue = 0.0
                    End If
                    objDataReader.Close()
                    objConnection.Close()
                Catch ex As Exception
                    ' A failed read is reported to the user in a message box and the constructor
                    ' still returns. The object then holds whatever values were assigned before
                    ' the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrendsReports_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objConnection.Close()
                End Try
            End If
        Else
            Me.ExportLoggerItemStamp = ExportLoggerItemStamp
            Me.ItemStamp = Guid.NewGuid.ToString
            Me.ConnectionString = VesselConnectionString
            Me.IsDeleted = False
            Me.JobItemStamp = ""
            Me.TrendItemStamp = ""
            Me.TrendTitle = ""
            Me.TrendUnitTitle = ""
            Me.TrendDate = Date.Today
            Me.RunHours = 0
            Me.TrendValue = 0.0
        End If
    End Sub
    ''' <summary>
    ''' Inserts the current values as a new row. It returns the affected row count on success, -1 if
    ''' the stamp already exists, or -4 if there is no connection string.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If Not Me.ConnectionString = "" Then
            Dim objConnection As New SqlConnection(Me.ConnectionString)
            Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
            Dim objCommand As New SqlCommand(strSQL, objConnection)
            With objCommand
                .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
            End With
            Try
                objConnection.Open()
                Dim objDataReader As SqlDataReader
                objDataReader = objCommand.ExecuteReader()
                ' The INSERT runs only when the stamp lookup finds nothing. This keeps a second
                ' UpdateNew on the same object from creating a duplicate key.
                If Not objDataReader.Read Then
                    ' The reader must be closed before a second command runs on the same
                    ' connection, because SqlConnection allows only one open reader at a time by
                    ' default.
                    objDataReader.Close()
                    ' The statement lists no column names, so the eight parameters below must
                    ' follow the table's column order exactly.
                    strSQL = "INSERT INTO MATrendsReports VALUES (@MAS_ItemStamp, " +
                                                          "@MAS_IsDeleted, " +
                                                          "@MAS_JobItemStamp, " +
                                                          "@MAS_TrendItemStamp, " +
                                                          "@MAS_TrendUnitTitle, " +
                                                          "@MAS_Date, " +
                                                          "@MAS_RunHours, " +
                                                          "@MAS_TrendValue)"
                    objCommand = New SqlCommand(strSQL, objConnection)

                    With objCommand
                        .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
                        .Parameters.AddWithValue("@MAS_IsDeleted", Me.IsDeleted)
                        .Parameters.AddWithValue("@MAS_JobItemStamp", Me.JobItemStamp)
                        .Parameters.AddWithValue("@MAS_TrendItemStamp", Me.TrendItemStamp)
                        .Parameters.AddWithValue("@MAS_TrendUnitTitle", Me.TrendUnitTitle)
                        .Parameters.AddWithValue("@MAS_Date", Me.TrendDate)
                        .Parameters.AddWithValue("@MAS_RunHours", Me.RunHours)
                        .Parameters.AddWithValue("@MAS_TrendValue", Me.TrendValue)
                    End With
                    ' ExecuteNonQuery returns the number of rows inserted. For example, a first
                    ' UpdateNew on a new object returns 1, and a second call with the same stamp
                    ' then finds the row and returns -1.
                    Dim intResult As Integer = objCommand.ExecuteNonQuery()
                    objConnection.Close()

                    ' Each outcome is written to the log entry named by ExportLoggerItemStamp: "Y"
                    ' on success, "Err" with SyncError set to the negative return code otherwise, or
                    ' to the exception's message after an exception.
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intResult
                Else
                    objDataReader.Close()
                    objConnection.Close()
                    ' Error -1 means the stamp is already in the table, so no insert was
                    ' attempted.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -1
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrendsReports_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                objConnection.Close()
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' Error -4 is shared by all three Update methods and means no connection string was
            ' set.
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites an existing row with the current values. It returns the affected row count, -2 if
    ''' the stamp is not found, or -4 if there is no connection string.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If Not Me.ConnectionString = "" Then
            Dim objConnection As New SqlConnection(Me.ConnectionString)
            Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"
            Dim objCommand As New SqlCommand(strSQL, objConnection)
            With objCommand
                .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
            End With
            Try
                objConnection.Open()
                Dim objDataReader As SqlDataReader
                objDataReader = objCommand.ExecuteReader()
                If objDataReader.Read Then
                    objDataReader.Close()

                    ' MAS_IsDeleted is not in the SET list, so an edit leaves the stored deletion
                    ' flag unchanged whatever Me.IsDeleted holds.
                    strSQL = "UPDATE MATrendsReports SET MAS_ItemStamp=@MAS_ItemStamp, " +
                                                 "MAS_JobItemStamp=@MAS_JobItemStamp, " +
                                                 "MAS_TrendItemStamp=@MAS_TrendItemStamp, " +
                                                 "MAS_TrendUnitTitle=@MAS_TrendUnitTitle, " +
                                                 "MAS_Date=@MAS_Date, " +
                                                 "MAS_RunHours=@MAS_RunHours, " +
                                                 "MAS_TrendValue=@MAS_TrendValue " +
                                             "WHERE MAS_ItemStamp=@MAS_ItemStamp"
                    objCommand = New SqlCommand(strSQL, objConnection)
                    With objCommand
                        .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
                        .Parameters.AddWithValue("@MAS_JobItemStamp", Me.JobItemStamp)
                        .Parameters.AddWithValue("@MAS_TrendItemStamp", Me.TrendItemStamp)
                        .Parameters.AddWithValue("@MAS_TrendUnitTitle", Me.TrendUnitTitle)
                        .Parameters.AddWithValue("@MAS_Date", Me.TrendDate)
                        .Parameters.AddWithValue("@MAS_RunHours", Me.RunHours)
                        .Parameters.AddWithValue("@MAS_TrendValue", Me.TrendValue)
                    End With
                    Dim intResult As Integer = objCommand.ExecuteNonQuery()
                    objConnection.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intResult
                Else
                    objDataReader.Close()
                    objConnection.Close()
                    ' Error -2 means there is no row to edit. The caller can use UpdateNew to
                    ' create it.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -2
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrendsReports_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                objConnection.Close()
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
    ''' Marks the row as deleted by setting MAS_IsDeleted, leaving the row itself in the table. It
    ''' returns the affected row count, -3 if the stamp is not found, or -4 if there is no
    ''' connection string.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer
        If Not Me.ConnectionString = "" Then
            Dim objConnection As New SqlConnection(Me.ConnectionString)
            Dim strSQL As String = "SELECT * FROM MATrendsReports WHERE MAS_ItemStamp=@MAS_ItemStamp"

            Dim objCommand As New SqlCommand(strSQL, objConnection)
            With objCommand
                .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
            End With
            Try
                objConnection.Open()
                Dim objDataReader As SqlDataReader
                objDataReader = objCommand.ExecuteReader()
                If objDataReader.Read Then
                    objDataReader.Close()

                    strSQL = "UPDATE MATrendsReports SET MAS_IsDeleted=@MAS_IsDeleted WHERE MAS_ItemStamp=@MAS_ItemStamp"
                    objCommand = New SqlCommand(strSQL, objConnection)
                    ' The property is set before the parameters are built so that the parameter
                    ' carries True, and so the object reflects the stored state afterwards.
                    Me.IsDeleted = True
                    With objCommand
                        .Parameters.AddWithValue("@MAS_ItemStamp", Me.ItemStamp)
                        .Parameters.AddWithValue("@MAS_IsDeleted", Me.IsDeleted)
                    End With
                    Dim intResult As Integer = objCommand.ExecuteNonQuery()
                    objConnection.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intResult
                Else
                    objDataReader.Close()
                    objConnection.Close()

                    ' Error -3 means there is no row with this stamp to mark as deleted.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -3
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExMATrendsReports_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                objConnection.Close()
            End Try
        Else
            Me.ExportLogger.Synchronized = "Err"
            Me.ExportLogger.SyncError = -4
            Me.ExportLogger.SyncFileName = SyncFileName
            Me.ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the flag changes. The SQL objects are created and closed inside each method, so no
        ' field holds a connection that would need releasing here.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' The class declares no finalizer, so this call only follows the standard dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
