''' <summary>
''' Holds one row of the TAEnclosures table, keyed by the ItemStamp column, with its task number,
''' title, file name, owner position and soft-delete flag. A constructor either starts a new record
''' with a GUID stamp or loads an existing row. UpdateNew, UpdateEdit and UpdateDelete then write
''' the record back after a SELECT shows whether the row exists. Each of these methods reports its
''' outcome to the public ExportLogger, setting Synchronized, SyncFileName and, on failure,
''' SyncError, then calling UpdateEditEntry(False); this includes the Catch path. A successful write
''' returns the rows affected, -1 to -4 mark the expected failure cases, and a caught exception
''' returns 0.
''' </summary>
Public Class _clsExTAEnclosure
    Implements IDisposable

    ''' <summary>
    ''' Both constructors create this logger with the same export-log stamp and connection string.
    ''' Every Update method sets its members and calls UpdateEditEntry on it.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    Private _ExportLoggerItemStamp As String
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal Value As String)
            _ExportLoggerItemStamp = Value
        End Set
    End Property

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
    ''' Written to the TaskNumber column. It gets the fixed default value whenever the constructors
    ''' find no row or a NULL column.
    ''' </summary>
    Private _TANumber As String
    Public Property TANumber() As String
        Get
            Return _TANumber
        End Get
        Set(ByVal Value As String)
            _TANumber = Value
        End Set
    End Property

    ''' <summary>
    ''' True unless the loading constructor finds the row. No Update method reads or changes it.
    ''' </summary>
    Private _IsNew As Boolean
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal Value As Boolean)
            _IsNew = Value
        End Set
    End Property

    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            _IsDeleted = Value
        End Set
    End Property

    Private _Title As String
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal Value As String)
            _Title = Value
        End Set
    End Property

    ''' <summary>
    ''' No query reads or writes this value, and every constructor sets it to an empty string.
    ''' </summary>
    Private _EnclosurePath As String
    Public Property EnclosurePath() As String
        Get
            Return _EnclosurePath
        End Get
        Set(ByVal Value As String)
            _EnclosurePath = Value
        End Set
    End Property

    Private _EnclosureFile As String
    Public Property EnclosureFile() As String
        Get
            Return _EnclosureFile
        End Get
        Set(ByVal Value As String)
            _EnclosureFile = Value
        End Set
    End Property

    ''' <summary>
    ''' For a new record, the first two characters of the current user's login. For a loaded record,
    ''' the OwnerPosition column.
    ''' </summary>
    Private _OwnerPosition As String
    Public Property OwnerPosition() As String
        Get
            Return _OwnerPosition
        End Get
        Set(Value As String)
            _OwnerPosition = Value
        End Set
    End Property

    ''' <summary>
    ''' Set to the loaded file name, or to an empty string. Nothing in this class changes it
    ''' afterwards, and no query writes it.
    ''' </summary>
    Private _EnclosureFileGhost As String
    Public Property EnclosureFileGhost() As String
        Get
            Return _EnclosureFileGhost
        End Get
        Set(ByVal Value As String)
            _EnclosureFileGhost = Value
        End Set
    End Property

    ''' <summary>
    ''' When this is an empty string, each Update method skips the database, logs error -4 and
    ''' returns -4.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal Value As String)
            _ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' A new, unsaved record: fresh GUID stamp, IsNew True, empty text fields and the default task
    ''' number.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal DatabaseConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString
        _TANumber = "ERRO00-TA-0000"
        _IsNew = True
        _IsDeleted = False
        _Title = ""
        _EnclosurePath = ""
        _EnclosureFile = ""
        ' A login shorter than two characters makes Substring throw, so construction fails for
        ' such a user.
        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _EnclosureFileGhost = ""
        _ConnectionString = DatabaseConnectionString
    End Sub

    ''' <summary>
    ''' Loads the row whose ItemStamp matches. There are three outcomes. If the row is found, IsNew
    ''' is False and the fields come from the columns, with NULLs defaulted. If no row is found or
    ''' the connection string is empty, the fields get defaults, IsNew is True and the given stamp
    ''' is kept. If ItemStamp is empty, the fields get defaults and a new GUID becomes the stamp.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal DatabaseConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString

            If _ConnectionString <> "" Then
                Dim myConnectionString As String = _ConnectionString
                Dim myConn As New SqlClient.SqlConnection(myConnectionString)
                Dim mySQL As String = "SELECT * FROM TAEnclosures WHERE ItemStamp = @ItemStamp"
                Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
                myCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    myConn.Open()
                    Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader

                    If myRead.Read = True Then
                        If myRead("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = myRead("TaskNumber").ToString
                        End If

                        _IsNew = False

                        If myRead("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = myRead("IsDeleted")
                        End If

                        If myRead("Title") Is DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = myRead("Title").ToString
                        End If

                        ' There is no path column, so the path is reset to empty even for a loaded
                        ' row.
                        _EnclosurePath = ""

                        If myRead("EnclosureFile") Is DBNull.Value Then
                            _EnclosureFile = ""
                        Else
                            _EnclosureFile = myRead("EnclosureFile").ToString
                        End If

                        If myRead("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = myRead("OwnerPosition").ToString
                        End If

                        ' The ghost starts equal to the stored file name.
                        _EnclosureFileGhost = _EnclosureFile
                    Else
                        ' No row has this stamp. The caller's stamp is kept with IsNew True, so a
                        ' later UpdateNew inserts under it.
                        _TANumber = "ERRO00-TA-0000"
                        _IsNew = True
                        _IsDeleted = False
                        _Title = ""
                        _EnclosurePath = ""
                        _EnclosureFile = ""
                        _OwnerPosition = ""
                        _EnclosureFileGhost = ""
                    End If
                    myRead.Close()
                    myConn.Close()
                Catch ex As Exception
                    ' A database error is only shown. For example, if Open throws, none of the
                    ' assignments in this block run, so IsNew stays at its type default of False
                    ' and TANumber stays Nothing, although no row was loaded.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTAEnclosure_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    ' Close runs on every path. Calling it on a connection that is already closed
                    ' does not throw.
                    myConn.Close()
                End Try
            Else
                ' Nothing is queried here. The given stamp is kept, and the Update methods return
                ' -4 until ConnectionString is set.
                _TANumber = "ERRO00-TA-0000"
                _IsNew = True
                _IsDeleted = False
                _Title = ""
                _EnclosurePath = ""
                _EnclosureFile = ""
                _OwnerPosition = ""
                _EnclosureFileGhost = ""
                _ConnectionString = DatabaseConnectionString
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _TANumber = "ERRO00-TA-0000"
            _IsNew = True
            _IsDeleted = False
            _Title = ""
            _EnclosurePath = ""
            _EnclosureFile = ""
            _OwnerPosition = ""
            _EnclosureFileGhost = ""
            _ConnectionString = DatabaseConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Inserts the record only when no row has its stamp. Returns -1, and writes nothing, when the
    ''' row already exists. A record from the two-argument constructor has a fresh GUID stamp, so
    ''' the SELECT finds no row and the INSERT runs with IsDeleted False and the default task
    ''' number, unless TANumber was set first.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        If Me.ConnectionString <> "" Then
            Dim myConnectionString As String = Me.ConnectionString
            Dim myConn As New SqlClient.SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM TAEnclosures WHERE ItemStamp=@ItemStamp"
            Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
            myCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                myConn.Open()
                Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader

                If myRead.Read = False Then
                    myRead.Close()
                    ' INSERT with no column list, so the six values must match the TAEnclosures
                    ' columns in number and order.
                    mySQL = "INSERT INTO TAEnclosures VALUES (@ItemStamp, @TaskNumber, @IsDeleted, @Title, " &
                            "@EnclosureFile, @OwnerPosition)"
                    Dim myCmd2 As New SqlClient.SqlCommand(mySQL, myConn)
                    myCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    myCmd2.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    myCmd2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    myCmd2.Parameters.AddWithValue("@Title", _Title)
                    myCmd2.Parameters.AddWithValue("@EnclosureFile", _EnclosureFile)
                    myCmd2.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)

                    Dim intReturn As Integer = myCmd2.ExecuteNonQuery
                    myConn.Close()

                    ' The success entry is written only after the insert ran. An exception logs an
                    ' error instead.
                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intReturn
                Else
                    ' Closing the connection also ends the reader that is still open in this
                    ' branch.
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -1
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                ' On an exception the message is shown, the failure is logged and the function
                ' returns 0, the Integer default.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTAEnclosure_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            Finally
                myConn.Close()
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
    ''' Updates the task number, title, file name and owner position of an existing row. IsDeleted
    ''' is not in the SET list, so a soft-deleted row stays deleted. Returns -2, and writes nothing,
    ''' when no row has the stamp.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If Me.ConnectionString <> "" Then
            Dim myConnectionString As String = Me.ConnectionString
            Dim myConn As New SqlClient.SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM TAEnclosures WHERE ItemStamp=@ItemStamp"
            Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
            myCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                myConn.Open()
                Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader

                If myRead.Read = True Then
                    myRead.Close()
                    ' ItemStamp is set to the same value it is matched on, so the key does not
                    ' change.
                    mySQL = "UPDATE TAEnclosures SET ItemStamp=@ItemStamp, " &
                            "TaskNumber=@TaskNumber, " &
                            "Title=@Title, " &
                            "EnclosureFile=@EnclosureFile, " &
                            "OwnerPosition=@OwnerPosition " &
                            "WHERE ItemStamp=@ItemStamp"
                    Dim myCmd2 As New SqlClient.SqlCommand(mySQL, myConn)
                    myCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    myCmd2.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    myCmd2.Parameters.AddWithValue("@Title", _Title)
                    myCmd2.Parameters.AddWithValue("@EnclosureFile", _EnclosureFile)
                    myCmd2.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)

                    Dim intReturn As Integer = myCmd2.ExecuteNonQuery
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intReturn
                Else
                    ' Closing the connection also ends the reader that is still open in this
                    ' branch.
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -2
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                ' On an exception the failure is logged and the function returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTAEnclosure_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            Finally
                myConn.Close()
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
    ''' Soft delete: the row stays and only IsDeleted becomes True. Returns -3, and writes nothing,
    ''' when no row has the stamp.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If Me.ConnectionString <> "" Then
            Dim myConnectionString As String = Me.ConnectionString
            Dim myConn As New SqlClient.SqlConnection(myConnectionString)
            Dim mySQL As String = "SELECT * FROM TAEnclosures WHERE ItemStamp=@ItemStamp"
            Dim myCmd As New SqlClient.SqlCommand(mySQL, myConn)
            myCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                myConn.Open()
                Dim myRead As SqlClient.SqlDataReader = myCmd.ExecuteReader
                If myRead.Read = True Then
                    myRead.Close()
                    ' ItemStamp is assigned its own matched value, so only IsDeleted actually
                    ' changes.
                    mySQL = "UPDATE TAEnclosures SET ItemStamp=@ItemStamp, " &
                            "IsDeleted=@IsDeleted " &
                            "WHERE ItemStamp=@ItemStamp"
                    Dim myCmd2 As New SqlClient.SqlCommand(mySQL, myConn)

                    myCmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' True is passed directly rather than the field, so the row is marked deleted
                    ' whatever _IsDeleted held beforehand.
                    myCmd2.Parameters.AddWithValue("@IsDeleted", True)

                    Dim intReturn As Integer = myCmd2.ExecuteNonQuery
                    ' The flag is set in memory only after the update ran.
                    _IsDeleted = True
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Y"
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return intReturn
                Else
                    ' Closing the connection also ends the reader that is still open in this
                    ' branch.
                    myConn.Close()

                    Me.ExportLogger.Synchronized = "Err"
                    Me.ExportLogger.SyncError = -3
                    Me.ExportLogger.SyncFileName = SyncFileName
                    Me.ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExTAEnclosure_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ' The caught exception's message goes to SyncError in place of a numeric code, and
                ' the function then returns 0.
                Me.ExportLogger.Synchronized = "Err"
                Me.ExportLogger.SyncError = ex.Message
                Me.ExportLogger.SyncFileName = SyncFileName
                Me.ExportLogger.UpdateEditEntry(False)
            Finally
                myConn.Close()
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
        ' Dispose only records that it ran. Each Update method opens and closes its own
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
