''' <summary>
''' Holds one row of the TADocuments table, keyed by TAD_ItemStamp, and writes it to the vessel
''' database named by its connection string. A constructor either loads the row for a known stamp or
''' starts a new record with a GUID stamp. UpdateNew, UpdateEdit and UpdateDelete each first check
''' for the row with a SELECT, then run an INSERT or UPDATE on the same connection. Except when an
''' exception is caught, each of them sets Synchronized, SyncFileName and, on failure, SyncError on
''' the shared ExportLogger, then calls its UpdateEditEntry(False). They return the number of rows
''' affected on success, or -1, -2, -3 or -4 for the failure cases.
''' </summary>
Public Class _clsExTADocument
    Implements IDisposable

    ''' <summary>
    ''' Stamp of the export-log entry. Each constructor also passes this value to the
    ''' clsExportLogger it creates.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key matched against TAD_ItemStamp in every query. A new record gets a GUID string.
    ''' </summary>
    Private _ItemStamp As String
    Private _TaskItemStamp As String
    Private _DocumentItemStamp As String
    ''' <summary>
    ''' Soft-delete flag. UpdateNew inserts its current value, UpdateDelete sets it to True, and
    ''' UpdateEdit leaves that column alone.
    ''' </summary>
    Private _IsDeleted As Boolean

    ''' <summary>
    ''' When this is an empty string, each Update method skips the database, logs error -4 and
    ''' returns -4.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ExportLoggerItemStamp As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property TaskItemStamp As String
        Get
            Return _TaskItemStamp
        End Get
        Set(ByVal value As String)
            _TaskItemStamp = value
        End Set
    End Property

    Public Property DocumentItemStamp As String
        Get
            Return _DocumentItemStamp
        End Get
        Set(ByVal value As String)
            _DocumentItemStamp = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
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
    ''' Public field used by all three Update methods. Each sets its Synchronized, SyncError and
    ''' SyncFileName members before calling UpdateEditEntry(False).
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a record that has no row yet. A new GUID becomes the stamp and IsDeleted is False.
    ''' UpdateNew inserts only when no row has the stamp, so it can add this record.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString
        _TaskItemStamp = TaskItemStamp
        _DocumentItemStamp = DocumentItemStamp
        _IsDeleted = False

        _ConnectionString = VesselConnectionString
    End Sub

    ''' <summary>
    ''' Loads the row whose TAD_ItemStamp equals ItemStamp. An empty ItemStamp instead builds a new
    ''' record with a GUID stamp. An empty connection string keeps the given stamp but skips the
    ''' query, so TaskItemStamp and DocumentItemStamp stay Nothing and IsDeleted stays False.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        ' The logger is created before any branch, so the Update methods have it on every path the
        ' constructor takes.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ConnectionString = VesselConnectionString
            _ItemStamp = ItemStamp

            If _ConnectionString <> "" Then
                Dim myConnectionString As String = _ConnectionString
                Dim myConn As New SqlClient.SqlConnection(myConnectionString)
                Dim mySQL As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
                Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
                myCmd.Parameters.AddWithValue("@TAD_ItemStamp", ItemStamp)

                Try
                    myConn.Open()
                    Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader
                    ' Only the first matching row is read. NULL columns become empty strings or
                    ' False.
                    If myRead.Read = True Then
                        If myRead("TAD_TaskItemStamp") Is DBNull.Value Then
                            _TaskItemStamp = ""
                        Else
                            _TaskItemStamp = myRead("TAD_TaskItemStamp").ToString
                        End If

                        If myRead("TAD_DocumentItemStamp") Is DBNull.Value Then
                            _DocumentItemStamp = ""
                        Else
                            _DocumentItemStamp = myRead("TAD_DocumentItemStamp").ToString
                        End If

                        If myRead("TAD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Relies on implicit conversion of the column value to Boolean.
                            _IsDeleted = myRead("TAD_IsDeleted")
                        End If
                    Else
                        _TaskItemStamp = ""
                        _DocumentItemStamp = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If

                    myRead.Close()
                    myConn.Close()

                Catch ex As Exception
                    ' A database error is only shown to the user. Construction still completes,
                    ' keeping whatever fields were set before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTADocument_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    ' Disposing the connection also closes it when an exception skipped the Close
                    ' calls above.
                    myConn.Dispose()
                End Try
            End If
        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString
            _TaskItemStamp = ""
            _DocumentItemStamp = ""
            _IsDeleted = False

            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts this record only when no row has its stamp. Returns the rows affected by the INSERT,
    ''' -1 if the stamp already exists, or -4 with no connection string. If an exception is caught,
    ''' the Catch only shows the message and reaches the end of the function without a Return, so
    ''' the result is 0 and the logger is not touched.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If Me.ConnectionString <> "" Then
            Dim myConnectionString As String = Me.ConnectionString
            Dim myConn As New SqlClient.SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
            Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
            myCmd.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)

            Try
                myConn.Open()
                Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader
                If myRead.Read = False Then
                    ' The reader must be closed before a second command runs on the same
                    ' connection. A SqlConnection allows only one open reader unless multiple
                    ' active result sets are enabled.
                    myRead.Close()
                    ' INSERT with no column list, so the four values must match the table's
                    ' columns in number and order.
                    mySQL = "INSERT INTO TADocuments VALUES (@TAD_ItemStamp, @TAD_TaskItemStamp, " &
                            "@TAD_DocumentItemStamp, @TAD_IsDeleted)"
                    Dim myCmd2 As New SqlClient.SqlCommand(mySQL, myConn)
                    myCmd2.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
                    myCmd2.Parameters.AddWithValue("@TAD_TaskItemStamp", Me._TaskItemStamp)
                    myCmd2.Parameters.AddWithValue("@TAD_DocumentItemStamp", Me._DocumentItemStamp)
                    myCmd2.Parameters.AddWithValue("@TAD_IsDeleted", Me._IsDeleted)

                    Dim intReturn As Integer = myCmd2.ExecuteNonQuery
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intReturn
                Else
                    myRead.Close()
                    myConn.Close()

                    ' A duplicate stamp writes nothing and is logged as error -1.
                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -1
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTADocument_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                myConn.Dispose()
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
    ''' Rewrites TaskItemStamp and DocumentItemStamp of the existing row, and TAD_IsDeleted is not
    ''' in the SET list. Returns the rows affected, -2 when no row has the stamp, -4 with no
    ''' connection string, or 0 after a caught exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If Me.ConnectionString <> "" Then
            Dim myConnectionString As String = Me.ConnectionString
            Dim myConn As New SqlClient.SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
            Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
            myCmd.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)

            Try
                myConn.Open()
                Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader
                If myRead.Read = True Then
                    myRead.Close()
                    ' TAD_ItemStamp is set to the same value it is matched on, so the key does not
                    ' change.
                    mySQL = "UPDATE TADocuments SET TAD_ItemStamp=@TAD_ItemStamp, " &
                            "TAD_TaskItemStamp=@TAD_TaskItemStamp, " &
                            "TAD_DocumentItemStamp=@TAD_DocumentItemStamp " &
                            "WHERE TAD_ItemStamp=@TAD_ItemStamp"
                    Dim myCmd2 As New SqlClient.SqlCommand(mySQL, myConn)
                    myCmd2.Parameters.AddWithValue("@TAD_ItemStamp", Me.ItemStamp)
                    myCmd2.Parameters.AddWithValue("@TAD_TaskItemStamp", Me.TaskItemStamp)
                    myCmd2.Parameters.AddWithValue("@TAD_DocumentItemStamp", Me.DocumentItemStamp)

                    Dim intReturn As Integer = myCmd2.ExecuteNonQuery
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intReturn
                Else
                    myRead.Close()
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    ' A missing row writes nothing and is logged as error -2.
                    Me.ExportLogger.SyncError = -2
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTADocument_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                myConn.Dispose()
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
    ''' Soft delete: the row stays and only TAD_IsDeleted becomes True. Returns the rows affected,
    ''' -3 when the row is missing, -4 with no connection string, or 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If Me.ConnectionString <> "" Then
            Dim myConnectionString As String = Me.ConnectionString
            Dim myConn As New SqlClient.SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM TADocuments WHERE TAD_ItemStamp=@TAD_ItemStamp"
            Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
            myCmd.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)

            Try
                myConn.Open()
                Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader
                If myRead.Read = True Then
                    myRead.Close()
                    mySQL = "UPDATE TADocuments SET TAD_IsDeleted=@TAD_IsDeleted WHERE TAD_ItemStamp=@TAD_ItemStamp"
                    Dim myCmd2 As New SqlClient.SqlCommand(mySQL, myConn)
                    ' The field changes before ExecuteNonQuery runs, so it stays True even if that
                    ' command throws.
                    _IsDeleted = True
                    myCmd2.Parameters.AddWithValue("@TAD_ItemStamp", Me._ItemStamp)
                    myCmd2.Parameters.AddWithValue("@TAD_IsDeleted", Me._IsDeleted)

                    Dim intReturn As Integer = myCmd2.ExecuteNonQuery
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intReturn

                Else
                    myRead.Close()
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    ' A missing row is logged as error -3 and _IsDeleted is left unchanged.
                    Me.ExportLogger.SyncError = -3
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTADocument_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                myConn.Dispose()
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
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose only records that it ran. Each Update method opens and disposes its own
        ' connection, so nothing is held between calls.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
