' Holds one task allocation row of the TAItems table, loads it by ItemStamp and writes it back,
' reporting each write attempt through a clsExportLogger built from the same parent stamp and
' connection string. One constructor builds a fresh unsaved item owned by the current user. The
' other loads an existing row and works out whether the current user may edit it. UpdateNew
' inserts, UpdateEdit overwrites and UpdateDelete flags the row, and each first queries by
' ItemStamp to check whether the row exists. In every branch each of them sets Synchronized,
' SyncFileName and usually SyncError on ExportLogger and then calls UpdateEditEntry(False), so the
' logger always reflects the last attempt.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' CLASS Export TA, contains all information on a Task Allocation
''' </summary>
Public Class _clsExTAItem
    Implements IDisposable

    'Parent info
    Public Property ExportLoggerItemStamp() As String
    ''' <summary>
    ''' Key used by every query in this class; a new instance gets a fresh GUID string, so it
    ''' matches no row until UpdateNew inserts it.
    ''' </summary>
    Public Property ItemStamp() As String

    'TA info
    Public Property TANumber() As String     'Task Allocation number
    ''' <summary>
    ''' Loaded as 0 when the column is null, and starts at 0 for new items.
    ''' </summary>
    Public Property Count() As Integer      'Recurrence number of a specific allocation
    Public Property Type() As String         'Task Allocation type (eg: CIWAT, CIWAT/CAWAM, CIWAM...)
    Public Property Status() As String       'Status of Task Allocation (Project, Allocated, Cancelled, Completed...)

    'Editing info
    Public Property IsNew() As Boolean
    ''' <summary>
    ''' Computed only when a loaded row is found; every other constructor path leaves it True.
    ''' </summary>
    Public Property IsEditable() As Boolean
    ''' <summary>
    ''' Read from the IsDeleted column on load, and set True by UpdateDelete after its write;
    ''' UpdateNew inserts its current value, while UpdateEdit never writes it.
    ''' </summary>
    Public Property IsDeleted() As Boolean   'Is set to True if it was deleted

    'Discussion info
    Public Property OwnerPosition() As String        'Position of the person that last modified it
    ''' <summary>
    ''' Set empty by both constructors and never read from or written to the table.
    ''' </summary>
    Public Property OwnerPositionDisplayed() As String               'Position of the person that last modified it
    Public Property OwnerSignature() As String       'Signature of the person that last modified it

    'Opener's info
    Public Property OpenerPosition() As String
    ''' <summary>
    ''' The opener fields describe whoever is running the program, not the stored row, and no update
    ''' method writes them.
    ''' </summary>
    Public Property OpenerSignature() As String

    'Completion info
    Public Overloads Property DateType() As Date     ''Date of the opening or the vote
    Public Property CompletedBy() As String

    'Mail notification
    Public Property IsMailNotified() As Boolean
    Public Property MailAddress() As String

    'Comments
    Public Property Comments() As String

    ''' <summary>
    ''' An empty value makes every update method return -4 without opening a connection.
    ''' </summary>
    Public Property ConnectionString() As String
    ''' <summary>
    ''' Both constructors set this to an empty string, and nothing else in this class reads it.
    ''' </summary>
    Public Property VesselsConnectionString() As String

    ''' <summary>
    ''' Created in each constructor from the parent stamp and the same connection string; every
    ''' update method reports its outcome here.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a new, unsaved item under a fresh GUID stamp, owned and opened by the current user.
    ''' frmZALVINIA.ZALVINIA.User must be set and its Login must be at least two characters long, or Substring
    ''' throws. A login beginning "AB" gives position "AB".
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, DatabaseConnectionString As String)
        'instance export logger
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)

        'Parent Info
        _ExportLoggerItemStamp = ExportLoggerItemStamp

        'TA infos
        _ItemStamp = Guid.NewGuid.ToString
        _TANumber = ""
        _Count = 0
        _Type = ""
        ' New items start as "Project", the same default used when a loaded Status is null.
        _Status = "Project"

        'Editing info
        _IsNew = True
        ' A new item is editable because the opener is also its owner.
        _IsEditable = True
        _IsDeleted = False


        'Discussion info
        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _OwnerPositionDisplayed = ""
        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature

        'Opener's info
        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature

        'Completion info
        _DateType = Date.Today
        _CompletedBy = ""

        'Mail notification
        _IsMailNotified = False
        _MailAddress = ""

        'Comments
        _Comments = ""
        ' Kept so the update methods can reach the same database the logger was given.
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = ""
    End Sub

    ''' <summary>
    ''' Chooses one of four paths: an empty ItemStamp gives a new GUID and defaults; an empty
    ''' connection string gives defaults under the given stamp; otherwise the row is queried, and a
    ''' found row fills the fields while a missing one gives defaults under the given stamp. On a
    ''' query exception the error is shown in a message box, and fields already assigned keep their
    ''' values while the rest stay at their type defaults.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, DatabaseConnectionString As String)


        'Parent Info
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)

        ' With no stamp the database is skipped and the item behaves like a new one, except that
        ' the owner fields are left empty.
        If Not ItemStamp = "" Then
            'TA infos
            _ItemStamp = ItemStamp
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = ""

            ' With no connection string the defaults are set and the constructor returns without
            ' querying.
            If Not _ConnectionString = "" Then
                Dim connection As New SqlConnection(_ConnectionString)
                ' The stamp is passed as a parameter rather than joined into the SQL text.
                Dim sql As String = "SELECT * FROM TAItems WHERE ItemStamp = @ItemStamp"
                Dim command As New SqlCommand(sql, connection)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    connection.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    ' Only the first matching row is read.
                    If reader.Read Then

                        'TA info
                        If reader("TaskNumber") Is DBNull.Value Then
                            ' A null TaskNumber yields this placeholder task number, which is also
                            ' used when no row is found or no query runs.
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = reader("TaskNumber").ToString
                        End If
                        If reader("Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = reader("Count")
                        End If
                        If reader("Type") Is DBNull.Value Then
                            _Type = ""
                        Else
                            _Type = reader("Type").ToString
                        End If
                        If reader("Status") Is DBNull.Value Then
                            _Status = "Project"
                        Else
                            _Status = reader("Status").ToString
                        End If
                        ' A found row is not new, so calling UpdateNew on this instance would
                        ' return -1.
                        _IsNew = False

                        'Editing info
                        If reader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("IsDeleted")
                        End If

                        'Discussion infos
                        If reader("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = reader("OwnerPosition").ToString
                        End If
                        ' Always empty after loading; this property has no column.
                        _OwnerPositionDisplayed = ""
                        If reader("OwnerSignature") Is DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = reader("OwnerSignature").ToString
                        End If

                        'Opener's info
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        ' The opener is the current user, whose Login must be at least two
                        ' characters long, so the editability test below compares the stored owner
                        ' with whoever is running the program.
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature

                        'Completion info
                        If reader("DateType") Is DBNull.Value Then
                            ' A null date falls back to today.
                            _DateType = Date.Today
                        Else
                            _DateType = reader("DateType")
                        End If
                        If reader("CompletedBy") Is DBNull.Value Then
                            _CompletedBy = ""
                        Else
                            _CompletedBy = reader("CompletedBy").ToString
                        End If

                        'Mail notification
                        If reader("IsMailNotified") Is DBNull.Value Then
                            _IsMailNotified = False
                        Else
                            _IsMailNotified = reader("IsMailNotified")
                        End If
                        If reader("MailAddress") Is DBNull.Value Then
                            _MailAddress = ""
                        Else
                            _MailAddress = reader("MailAddress").ToString
                        End If

                        'Comments
                        If reader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("Comments").ToString
                        End If


                        'to know if it is editable...
                        'Position is the same
                        If _OwnerPosition = _OpenerPosition Then
                            'Zero signature
                            If _OwnerSignature = "" Then
                                'My sign, my ball
                                _IsEditable = True
                                'Different signatures
                            Else
                                'Mine
                                If _OpenerSignature = _OwnerSignature Then
                                    ' The item is editable only when the positions match and the
                                    ' stored signature is either empty or equal to the opener's.
                                    ' For example, with owner "AB" signed "X", opener "AB" signed
                                    ' "X" gets True here, while opener "AB" signed "Y" falls to
                                    ' the next branch.
                                    _IsEditable = True
                                    'Not mine...
                                Else
                                    ' Same position but a different non-empty signature makes the
                                    ' item read-only.
                                    _IsEditable = False
                                End If
                            End If
                        Else
                            ' A different position makes the item read-only whatever the
                            ' signatures are; for example, owner "AB" and opener "CD" gives False.
                            _IsEditable = False
                        End If

                    Else
                        'TA infos
                        _TANumber = "ERRO00-TA-0000"
                        ' No row with this stamp: the item is treated as new under the given
                        ' stamp, so a later UpdateNew can insert it there.
                        _Count = 0
                        _Type = ""
                        _Status = "Project"
                        _IsNew = True

                        'Editing info
                        _IsEditable = True
                        _IsDeleted = False

                        'Discussion info
                        _OwnerPosition = ""
                        _OwnerPositionDisplayed = ""
                        _OwnerSignature = ""

                        'Opener's info
                        _OpenerPosition = OpenerPosition
                        _OpenerSignature = OpenerSignature

                        'Completion info
                        _DateType = Date.Today
                        _CompletedBy = ""

                        'Mail notification
                        _IsMailNotified = False
                        _MailAddress = ""

                        'Comments
                        _Comments = ""

                    End If
                    ' The reader is closed before the connection, and only on the success path;
                    ' the Finally below still closes the connection if anything throws.
                    reader.Close()
                    connection.Close()
                Catch ex As Exception
                    'An error occured
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExTAItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on every path, including after the explicit Close above, since Close
                    ' may be called on an already-closed SqlConnection.
                    connection.Close()
                End Try
            Else
                'TA infos
                _TANumber = "ERRO00-TA-0000"
                ' Same defaults as the not-found branch, keeping the given stamp.
                _Count = 0
                _Type = ""
                _Status = "Project"
                _IsNew = True

                'Editing info
                _IsEditable = True
                _IsDeleted = False

                'Discussion info
                _OwnerPosition = ""
                _OwnerPositionDisplayed = ""
                _OwnerSignature = ""

                'Opener's info
                _OpenerPosition = OpenerPosition
                _OpenerSignature = OpenerSignature

                'Completion info
                _DateType = Date.Today
                _CompletedBy = ""


                'Mail notification
                _IsMailNotified = False
                _MailAddress = ""

                'Comments
                _Comments = ""

                _ConnectionString = DatabaseConnectionString

                Exit Sub
            End If
        Else
            ' A fresh GUID so the item can later be inserted as a new row.
            _ItemStamp = Guid.NewGuid.ToString

            'TA infos
            _TANumber = "ERRO00-TA-0000"
            _Count = 0
            _Type = ""
            _Status = "Project"
            _IsNew = True

            'Editing info
            _IsEditable = True
            _IsDeleted = False

            'Discussion info
            _OwnerPosition = ""
            _OwnerPositionDisplayed = ""
            _OwnerSignature = ""

            'Opener's info
            _OpenerPosition = OpenerPosition
            _OpenerSignature = OpenerSignature

            'Completion info
            _DateType = Date.Today
            _CompletedBy = ""
            'Mail notification
            _IsMailNotified = False
            _MailAddress = ""

            'Comments
            _Comments = ""

            ' Kept so the item can still be written by the update methods.
            _ConnectionString = DatabaseConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Inserts the item only when no row has its stamp. It returns the affected row count from
    ''' ExecuteNonQuery (1 for a single inserted row), -1 when the row already exists, -4 when there
    ''' is no connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        If Not ConnectionString = "" Then
            Dim connection As New SqlConnection(ConnectionString)
            Dim sql As String = "SELECT * FROM TAItems WHERE ItemStamp=@ItemStamp"
            Dim command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()

                'not exist
                'reader has found no corresponding record
                If reader.Read = False Then
                    ' The reader must be closed before another command runs on the same
                    ' connection.
                    reader.Close()
                    'Insert the new record
                    sql = "INSERT INTO TAItems VALUES (@ItemStamp, @TaskNumber, @Count, " &
                          "@Type, @Status, @IsDeleted, @OwnerPosition, @OwnerSignature, @DateType, " &
                          "@CompletedBy, @IsMailNotified, @MailAddress, @Comments)"
                    ' With no column list, the INSERT relies on the table's column order being
                    ' exactly these 13 values, from ItemStamp through Comments.
                    Dim insertCommand As New SqlCommand(sql, connection)
                    'Parameters
                    insertCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    insertCommand.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    insertCommand.Parameters.AddWithValue("@Count", _Count)
                    insertCommand.Parameters.AddWithValue("@Type", _Type)
                    insertCommand.Parameters.AddWithValue("@Status", _Status)
                    ' Inserts the in-memory deleted flag as it stands, normally False for a new
                    ' item.
                    insertCommand.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    insertCommand.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                    insertCommand.Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                    insertCommand.Parameters.AddWithValue("@DateType", _DateType)
                    insertCommand.Parameters.AddWithValue("@CompletedBy", _CompletedBy)
                    insertCommand.Parameters.AddWithValue("@IsMailNotified", _IsMailNotified)
                    insertCommand.Parameters.AddWithValue("@MailAddress", _MailAddress)
                    insertCommand.Parameters.AddWithValue("@Comments", _Comments)
                    'execute and return result
                    Dim Result As Integer = insertCommand.ExecuteNonQuery()
                    connection.Close()
                    ' On success SyncError is not assigned here, so it keeps whatever value the
                    ' logger already held.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result

                    'exist
                Else
                    reader.Close()
                    connection.Close()
                    ' An existing row is reported as -1, both in SyncError and as the return
                    ' value.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                ' Falling out of the Try yields 0, the Integer default; the failure is shown in a
                ' message box and logged as an error.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExTAItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                connection.Close()
            End Try
        Else
            ' A missing connection string is reported as -4 without any database call.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored row with the in-memory fields when a row with this stamp exists. It
    ''' returns the affected row count, -2 when the row is missing, -4 when there is no connection
    ''' string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer

        If Not ConnectionString = "" Then
            Dim connection As New SqlConnection(ConnectionString)
            Dim sql As String = "SELECT * FROM TAItems WHERE ItemStamp=@ItemStamp"
            Dim command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()

                'exist
                If reader.Read Then
                    ' Closed before the UPDATE runs on the same connection.
                    reader.Close()
                    'Update the existing record
                    sql = "UPDATE TAItems SET ItemStamp=@ItemStamp, TaskNumber=@TaskNumber, Count=@Count, " &
                        "Type=@Type, Status=@Status, OwnerPosition=@OwnerPosition, " &
                        "OwnerSignature=@OwnerSignature, DateType=@DateType, CompletedBy=@CompletedBy, " &
                        "IsMailNotified=@IsMailNotified, MailAddress=@MailAddress, Comments=@Comments  WHERE ItemStamp=@ItemStamp"
                    ' ItemStamp is set to its own value, so the key never changes. IsDeleted is
                    ' absent from the SET list, so an edit cannot clear or set the deleted flag.
                    Dim insertCommand As New SqlCommand(sql, connection)
                    insertCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    insertCommand.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    insertCommand.Parameters.AddWithValue("@Count", _Count)
                    insertCommand.Parameters.AddWithValue("@Type", _Type)
                    insertCommand.Parameters.AddWithValue("@Status", _Status)
                    insertCommand.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                    insertCommand.Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                    insertCommand.Parameters.AddWithValue("@DateType", _DateType)
                    insertCommand.Parameters.AddWithValue("@CompletedBy", _CompletedBy)
                    insertCommand.Parameters.AddWithValue("@IsMailNotified", _IsMailNotified)
                    insertCommand.Parameters.AddWithValue("@MailAddress", _MailAddress)
                    insertCommand.Parameters.AddWithValue("@Comments", _Comments)
                    'execute and return result
                    Dim Result As Integer = insertCommand.ExecuteNonQuery()
                    connection.Close()

                    ' Marked "Y" with the file name; SyncError is left as it was.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result


                    'not exist
                Else
                    reader.Close()
                    connection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' A missing row is reported as -2, both logged and returned.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                ' As in UpdateNew, the exception message goes to SyncError and the method falls
                ' through to return 0.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExTAItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                connection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ' -4 for a missing connection string, the same code the other update methods use.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Marks the row as deleted instead of removing it, so the row stays in TAItems. It returns the
    ''' affected row count, -3 when the row is missing, -4 when there is no connection string, and 0
    ''' after an exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer

        If Not ConnectionString = "" Then
            Dim connection As New SqlConnection(ConnectionString)
            Dim sql As String = "SELECT * FROM TAItems WHERE ItemStamp=@ItemStamp"
            Dim command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()

                'exist
                If reader.Read Then
                    ' Closed so the UPDATE can run on the same connection.
                    reader.Close()
                    'Mark the record as deleted
                    sql = "UPDATE TAItems SET ItemStamp=@ItemStamp, IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    ' Only IsDeleted changes in the table; other unsaved in-memory edits are not
                    ' written by this method.
                    Dim insertCommand As New SqlCommand(sql, connection)
                    insertCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' True is sent regardless of the current _IsDeleted value.
                    insertCommand.Parameters.AddWithValue("@IsDeleted", True)
                    'execute and return result
                    Dim Result As Integer = insertCommand.ExecuteNonQuery()
                    ' The instance is flagged once the write has run.
                    _IsDeleted = True
                    connection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result

                    'not exist
                Else
                    reader.Close()
                    connection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' A missing row is reported as -3.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                ' If the UPDATE throws, _IsDeleted keeps its earlier value, because it is only set
                ' after ExecuteNonQuery returns.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExTAItem_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                connection.Close()
            End Try
        Else
            ' -4 when there is no connection string.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If

    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' Nothing is released here, only the flag is set; each update method opens and closes its own
    ''' connection, so no connection outlives a call.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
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
        ' The class declares no finalizer, so suppressing finalization has no visible effect here.
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
