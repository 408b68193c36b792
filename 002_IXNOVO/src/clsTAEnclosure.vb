' Holds one enclosure row of the TAEnclosures table, tied to a task number by its ItemStamp key,
' and writes it back. An instance is either built fresh for a new entry or filled from the
' database by stamp. Filling goes through the second constructor or Load, which share the same
' read logic and fall back to ResetToNewEntry when no row is found. Every fill path ends by
' resolving OwnerPosition against the Positions table through the vessels connection, so that
' connection string must be set first. Callers then save with UpdateNew, UpdateEdit or
' UpdateDelete, each of which first checks whether the row exists and returns a row count or a
' negative code.
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

''' <summary>
''' Implements IDisposable only through the standard pattern; no connection stays open between
''' calls, since every method opens and closes its own.
''' </summary>
Public Class clsTAEnclosure : Implements IDisposable

#Region "PropertiesDefinitions"
    ''' <summary>
    ''' Key of the row, a GUID string for new entries; every query and update matches on it.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Task number the enclosure belongs to; a row with no TaskNumber, or a reset, gives the
    ''' placeholder ERRO00-TA-0000.
    ''' </summary>
    Public Property TANumber As String
    ''' <summary>
    ''' Set False only when a row with this stamp is read; UpdateNew leaves it unchanged after
    ''' inserting.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' True for any new or reset entry, and after a load only when OwnerPosition equals
    ''' OpenerPosition.
    ''' </summary>
    Public Property IsEditable As Boolean
    ''' <summary>
    ''' Written to the table only by UpdateDelete; UpdateEdit does not send it.
    ''' </summary>
    Public Property IsDeleted As Boolean

    Public Property Title As String
    ''' <summary>
    ''' Set only by the new-entry constructor; loads and resets clear it, and no update writes it to
    ''' the table.
    ''' </summary>
    Public Property EnclosurePath As String
    Public Property EnclosureFile As String
    ''' <summary>
    ''' Position prefix of the owner, looked up in Positions to fill OwnerPositionDisplayed.
    ''' </summary>
    Public Property OwnerPosition As String
    ''' <summary>
    ''' Filled only by FixOwnerPositionDisplayed; assigning OwnerPosition directly does not refresh
    ''' it.
    ''' </summary>
    Public Property OwnerPositionDisplayed As String
    ''' <summary>
    ''' Position of the user who opened the entry; it is never stored in the table, only compared
    ''' with the owner.
    ''' </summary>
    Public Property OpenerPosition As String
    ''' <summary>
    ''' EnclosureFile as last read or saved through UpdateEdit; UpdateEdit compares the two to tell
    ''' the logger whether the file changed.
    ''' </summary>
    Public Property EnclosureFileGhost As String

    ''' <summary>
    ''' Database holding TAEnclosures; when empty, the update methods return -4 and the loaders skip
    ''' reading.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Database holding the Positions table used to name the owner's position.
    ''' </summary>
    Public Property VesselsConnectionString As String
#End Region

#Region "PropertiesOperations"
    ''' <summary>
    ''' Builds an unsaved entry with a fresh GUID stamp, owned by the opener and editable; no row is
    ''' written until UpdateNew.
    ''' </summary>
    Public Sub New(TaskNumber As String, OpenerPosition As String, EncloserPath As String, DatabaseConnectionString As String, VesselsDatabaseConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = DatabaseConnectionString
        ' Must be assigned before FixOwnerPositionDisplayed below, which reads it to query
        ' Positions.
        _VesselsConnectionString = VesselsDatabaseConnectionString
        _TANumber = TaskNumber
        _IsNew = True
        _IsEditable = True
        _IsDeleted = False
        _Title = ""
        _EnclosurePath = EncloserPath
        _EnclosureFile = ""
        _OpenerPosition = OpenerPosition
        _OwnerPosition = OpenerPosition ' Initially Opener is the Creator so is the owner
        FixOwnerPositionDisplayed(_OwnerPosition)
        _EnclosureFileGhost = ""
    End Sub

    ''' <summary>
    ''' Loads the row with this stamp. An empty stamp gives a new entry under a fresh GUID. An empty
    ''' connection string or a missing row also gives a new entry through ResetToNewEntry, but keeps
    ''' the given stamp.
    ''' </summary>
    Public Sub New(ItemStamp As String, OpenerPosition As String, DatabaseConnectionString As String, VesselsDatabaseConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsDatabaseConnectionString

            If _ConnectionString <> "" Then
                Dim MyConnection As SqlConnection = New SqlConnection(_ConnectionString)
                Dim MyCommand As SqlCommand
                Dim MyReader As SqlDataReader
                Dim MySQL As String

                MySQL = "SELECT * FROM TAEnclosures WHERE ItemStamp = @ItemStamp"
                MyCommand = New SqlCommand(MySQL, MyConnection)
                MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    MyConnection.Open()
                    MyReader = MyCommand.ExecuteReader()

                    ' Only the first matching row is read, as the stamp is treated as unique.
                    If MyReader.Read Then
                        If MyReader.Item("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = MyReader.Item("TaskNumber").ToString
                        End If
                        _IsNew = False

                        If MyReader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' A null IsDeleted counts as not deleted.
                            _IsDeleted = CBool(MyReader.Item("IsDeleted"))
                        End If

                        If MyReader.Item("Title") Is DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = MyReader.Item("Title").ToString
                        End If

                        _EnclosurePath = "" ' So far empty. As designed should be ok
                        If MyReader.Item("EnclosureFile") Is DBNull.Value Then
                            _EnclosureFile = ""
                        Else
                            _EnclosureFile = MyReader.Item("EnclosureFile").ToString
                        End If
                        _OpenerPosition = OpenerPosition

                        If MyReader.Item("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = MyReader.Item("OwnerPosition").ToString
                        End If
                        FixOwnerPositionDisplayed(_OwnerPosition)

                        ' Records the file as loaded, so UpdateEdit can later detect a change of
                        ' file.
                        _EnclosureFileGhost = _EnclosureFile

                        ' Only exact string equality counts. Example: owner CO opened by CO gives
                        ' editable; owner CO opened by AD gives read-only.
                        If _OwnerPosition = _OpenerPosition Then ' Only if the current user/opener corresponds to "Owner" then can edit the document !
                            _IsEditable = True
                        Else
                            _IsEditable = False
                        End If
                    Else
                        ' No row for this stamp: the object keeps the requested stamp but becomes
                        ' a new entry, so a later UpdateNew would insert under it.
                        ResetToNewEntry(OpenerPosition)
                    End If

                    MyReader.Close()
                    MyConnection.Close()

                Catch ex As Exception
                    ' On an error the message is shown and the fields keep whatever was assigned
                    ' before the failure; unlike Load, no reset happens here.
                    MyConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                _ConnectionString = DatabaseConnectionString
                _VesselsConnectionString = VesselsDatabaseConnectionString
                ResetToNewEntry(OpenerPosition)
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsDatabaseConnectionString
            ResetToNewEntry(OpenerPosition)
        End If
    End Sub

    ''' <summary>
    ''' Same read as the second constructor, for reusing an existing instance. It also resets to a
    ''' new entry when the read throws, so a failed load leaves consistent new-entry fields rather
    ''' than a partly filled row.
    ''' </summary>
    Public Sub Load(ItemStamp As String, OpenerPosition As String, DatabaseConnectionString As String, VesselsDatabaseConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsDatabaseConnectionString

            If _ConnectionString <> "" Then
                Dim MyConnection As SqlConnection = New SqlConnection(_ConnectionString)
                Dim MyCommand As SqlCommand
                Dim MyReader As SqlDataReader
                Dim MySQL As String

                MySQL = "SELECT * FROM TAEnclosures WHERE ItemStamp = @ItemStamp"
                MyCommand = New SqlCommand(MySQL, MyConnection)
                MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    MyConnection.Open()
                    MyReader = MyCommand.ExecuteReader()

                    If MyReader.Read Then
                        If MyReader.Item("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = MyReader.Item("TaskNumber").ToString
                        End If
                        _IsNew = False

                        If MyReader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(MyReader.Item("IsDeleted"))
                        End If

                        If MyReader.Item("Title") Is DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = MyReader.Item("Title").ToString
                        End If

                        _EnclosurePath = "" ' So far empty. As designed should be ok
                        If MyReader.Item("EnclosureFile") Is DBNull.Value Then
                            _EnclosureFile = ""
                        Else
                            _EnclosureFile = MyReader.Item("EnclosureFile").ToString
                        End If
                        _OpenerPosition = OpenerPosition

                        If MyReader.Item("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = MyReader.Item("OwnerPosition").ToString
                        End If
                        FixOwnerPositionDisplayed(_OwnerPosition)

                        _EnclosureFileGhost = _EnclosureFile

                        If _OwnerPosition = _OpenerPosition Then ' Only if the current user/opener corresponds to "Owner" then can edit the document !
                            _IsEditable = True
                        Else
                            _IsEditable = False
                        End If
                    Else
                        ResetToNewEntry(OpenerPosition)
                    End If

                    MyReader.Close()
                    MyConnection.Close()

                Catch ex As Exception
                    MyConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Reset after the message, so fields read before the exception are replaced by
                    ' new-entry values.
                    ResetToNewEntry(OpenerPosition)
                End Try
            Else
                _ConnectionString = DatabaseConnectionString
                _VesselsConnectionString = VesselsDatabaseConnectionString
                ResetToNewEntry(OpenerPosition)
            End If
        Else
            ' An empty stamp gets a new GUID, so the entry can later be inserted.
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsDatabaseConnectionString
            ResetToNewEntry(OpenerPosition)
        End If
    End Sub

    ''' <summary>
    ''' The fields of a new, unsaved entry opened by OpenerPosition, as a stamp that no row has or a
    ''' failed load leaves it. The stamp and the connection strings are left as they are.
    ''' </summary>
    Private Sub ResetToNewEntry(OpenerPosition As String)
        _TANumber = "ERRO00-TA-0000"
        _IsNew = True
        _IsEditable = True
        _IsDeleted = False
        _Title = ""
        _EnclosurePath = ""
        _EnclosureFile = ""
        _OpenerPosition = OpenerPosition
        _OwnerPosition = "" ' This a serious error and MUST never happen !!!!
        ' With an empty owner this sets Not found without querying the database.
        FixOwnerPositionDisplayed(_OwnerPosition)
        _EnclosureFileGhost = ""
    End Sub

    ''' <summary>
    ''' Looks up the prefix in Positions and stores its PositionPolish text. An empty prefix or an
    ''' empty vessels connection string gives Not found. Example: prefix AD with no matching row
    ''' gives Administrator, while prefix XY with no row gives Not found.
    ''' </summary>
    Public Sub FixOwnerPositionDisplayed(nOwnerPositionPrefix As String)
        If nOwnerPositionPrefix <> "" Then
            If VesselsConnectionString <> "" Then
                Dim MyConnection As SqlConnection = New SqlConnection(VesselsConnectionString)
                Dim MyCommand As SqlCommand
                Dim MyReader As SqlDataReader
                Dim MySQL As String

                MySQL = "SELECT * FROM Positions WHERE Prefix=@Prefix"
                MyCommand = New SqlCommand(MySQL, MyConnection)
                MyCommand.Parameters.AddWithValue("@Prefix", nOwnerPositionPrefix)

                Try
                    MyConnection.Open()
                    MyReader = MyCommand.ExecuteReader()


                    If MyReader.Read() Then
                        ' A matching row whose name is null also gives Not found.
                        If MyReader("PositionPolish") Is DBNull.Value Then
                            _OwnerPositionDisplayed = "Not found"
                        Else
                            _OwnerPositionDisplayed = MyReader("PositionPolish").ToString
                        End If
                    Else
                        If nOwnerPositionPrefix = "AD" Then
                            _OwnerPositionDisplayed = "Administrator"
                        Else
                            _OwnerPositionDisplayed = "Not found"
                        End If
                    End If
                    MyReader.Close()
                    MyConnection.Close()

                Catch ex As Exception
                    ' On a query error nothing is assigned, so the previously displayed value is
                    ' kept.
                    MyConnection.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                _OwnerPositionDisplayed = "Not found"
            End If
        Else
            _OwnerPositionDisplayed = "Not found"
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current fields as a new row, refusing if the stamp already exists. Returns the
    ''' inserted row count (1 on success), -1 when the stamp is already present, -4 without a
    ''' connection string, and 0 when the insert itself throws. IsFromExport and SyncFileName are
    ''' only passed to the logger.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnection As SqlConnection = New SqlConnection(ConnectionString)
            Dim myResult As Integer = 0
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim MySQL As String

            MySQL = "SELECT * FROM TAEnclosures WHERE ItemStamp=@ItemStamp"
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                MyConnection.Open()
                MyReader = MyCommand.ExecuteReader()

                ' Checking first keeps UpdateNew from inserting a second row for the same stamp.
                If Not MyReader.Read Then
                    ' INSERT !!!
                    MyReader.Close()

                    ' The VALUES list names no columns, so it depends on the table's column order
                    ' being ItemStamp, TaskNumber, IsDeleted, Title, EnclosureFile, OwnerPosition;
                    ' adding or reordering columns breaks this insert.
                    MySQL = "INSERT INTO TAEnclosures VALUES (@ItemStamp, @TaskNumber, @IsDeleted, @Title, @EnclosureFile, @OwnerPosition)"

                    MyCommand = New SqlCommand(MySQL, MyConnection)
                    MyCommand.Parameters.AddWithValue("@ItemStamp", ItemStamp)
                    MyCommand.Parameters.AddWithValue("@TaskNumber", TANumber)
                    MyCommand.Parameters.AddWithValue("@IsDeleted", IsDeleted)
                    MyCommand.Parameters.AddWithValue("@Title", Title)
                    MyCommand.Parameters.AddWithValue("@EnclosureFile", EnclosureFile)
                    MyCommand.Parameters.AddWithValue("@OwnerPosition", OwnerPosition)
                    myResult = MyCommand.ExecuteNonQuery()
                    ' Closed before the logger is built; the logger receives the connection
                    ' string, not this connection.
                    MyConnection.Close()

                    ' BackUp Operation
                    Dim BackUp As New clsExportLogger("_clsExTAEnclosure", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    ' The logger gets operation letter N here. If it throws, the catch returns the
                    ' insert count already obtained, so 1 can be returned while an error is shown.
                    BackUp.UpdateNewEntry(IsFromExport)

                    Return myResult
                Else
                    ' From here on error
                    MyReader.Close()
                    MyConnection.Close()
                    Return -1
                End If
            Catch ex As Exception
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return myResult
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites TaskNumber, Title, EnclosureFile and OwnerPosition of the existing row; IsDeleted
    ''' is not written. Returns the affected row count, -2 when no row has the stamp, -4 without a
    ''' connection string, and 0 if the update throws.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnection As SqlConnection = New SqlConnection(ConnectionString)
            Dim myResult As Integer = 0
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim MySQL As String

            MySQL = "SELECT * FROM TAEnclosures WHERE ItemStamp=@ItemStamp"
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                MyConnection.Open()
                MyReader = MyCommand.ExecuteReader()

                If MyReader.Read Then
                    MyReader.Close()

                    ' ItemStamp is set to its own value, so the key does not change.
                    MySQL = "UPDATE TAEnclosures SET ItemStamp=@ItemStamp, TaskNumber=@TaskNumber, Title=@Title, EnclosureFile=@EnclosureFile, OwnerPosition=@OwnerPosition WHERE ItemStamp=@ItemStamp"

                    MyCommand = New SqlCommand(MySQL, MyConnection)
                    MyCommand.Parameters.AddWithValue("@ItemStamp", ItemStamp)
                    MyCommand.Parameters.AddWithValue("@TaskNumber", TANumber)
                    MyCommand.Parameters.AddWithValue("@Title", Title)
                    MyCommand.Parameters.AddWithValue("@EnclosureFile", EnclosureFile)
                    MyCommand.Parameters.AddWithValue("@OwnerPosition", OwnerPosition)
                    myResult = MyCommand.ExecuteNonQuery()
                    MyConnection.Close()

                    ' Example: a row loaded with a.pdf and edited to b.pdf differs from its ghost,
                    ' so the logger gets Y as its sixth argument and the ghost becomes b.pdf. A
                    ' second save without change then passes an empty string.
                    If EnclosureFile <> EnclosureFileGhost Then
                        ' BackUp Operation
                        Dim BackUp As New clsExportLogger("_clsExTAEnclosure", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "Y", SyncFileName, "")
                        BackUp.UpdateNewEntry(IsFromExport)
                        _EnclosureFileGhost = _EnclosureFile
                    Else
                        ' BackUp Operation
                        Dim BackUp As New clsExportLogger("_clsExTAEnclosure", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        BackUp.UpdateNewEntry(IsFromExport)
                    End If

                    Return myResult
                Else
                    ' From here on error
                    MyReader.Close()
                    MyConnection.Close()
                    Return -2
                End If
            Catch ex As Exception
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return myResult
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Marks the row deleted instead of removing it. Returns the row count, -3 when no row has the
    ''' stamp, and -4 without a connection string.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim MyConnection As SqlConnection = New SqlConnection(ConnectionString)
            Dim myResult As Integer = 0
            ' Kept so a failure before the update runs can restore the in-memory flag.
            Dim PreviousIsDeleted As Boolean = _IsDeleted
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim MySQL As String

            MySQL = "SELECT * FROM TAEnclosures WHERE ItemStamp=@ItemStamp"
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                MyConnection.Open()
                MyReader = MyCommand.ExecuteReader()

                If MyReader.Read Then
                    MyReader.Close()

                    MySQL = "UPDATE TAEnclosures SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    MyCommand = New SqlCommand(MySQL, MyConnection)
                    ' Must be set before the parameter below, which reads IsDeleted and so sends
                    ' True.
                    _IsDeleted = True
                    MyCommand.Parameters.AddWithValue("@ItemStamp", ItemStamp)
                    MyCommand.Parameters.AddWithValue("@IsDeleted", IsDeleted)
                    myResult = MyCommand.ExecuteNonQuery()
                    MyConnection.Close()

                    ' BackUp Operation
                    Dim BackUp As New clsExportLogger("_clsExTAEnclosure", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    BackUp.UpdateNewEntry(IsFromExport)

                    Return myResult
                Else
                    ' From here on error
                    MyReader.Close()
                    MyConnection.Close()
                    Return -3
                End If
            Catch ex As Exception
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The old flag is restored only when no row was updated. If the update succeeded
                ' and the logger then threw, the object stays deleted to match the table.
                If myResult = 0 Then _IsDeleted = PreviousIsDeleted
                Return myResult
            End Try
        Else
            Return -4
        End If
    End Function
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released, as the class holds no open connection between calls; the flag only
        ' records that Dispose ran.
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
        ' Part of the standard pattern; this class declares no finalizer.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
