''' <summary>
''' Holds one row of the MAAutomationCodes table (a stamp, a deleted flag, a code and a description)
''' and reads and writes it through SqlClient, using the connection string kept on the object. An
''' object starts empty with a new GUID stamp, or is filled by stamp through the second constructor
''' or LoadByItemStamp. UpdateNew, UpdateEdit, UpdateDelete and UpdateUnDelete then write it back.
''' UpdateNew and UpdateUnDelete match rows by code, while loading, UpdateEdit and UpdateDelete
''' match by stamp, and UpdateNew hands off to UpdateUnDelete when the code already exists. The
''' update methods return the affected row count or a negative status, and each call opens and
''' closes its own connection.
''' </summary>
Public Class clsMAAutomationCode
    Implements IDisposable

    ''' <summary>
    ''' Row key matched against MAN_ItemStamp; it is a fresh GUID string when the object is created
    ''' without a stored row.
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

    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Private _AutomationCode As String
    Public Property AutomationCode() As String
        Get
            Return _AutomationCode
        End Get
        Set(ByVal value As String)
            _AutomationCode = value
        End Set
    End Property

    Private _AutomationCodeDescription As String
    Public Property AutomationCodeDescription() As String
        Get
            Return _AutomationCodeDescription
        End Get
        Set(ByVal value As String)
            _AutomationCodeDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Connection string used by every load and update method on this object; IsAutomationCode
    ''' takes its own as an argument instead.
    ''' </summary>
    Private _VesselsConnectionString As String
    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Creates an unsaved item: a fresh GUID stamp, not deleted, and an empty code and description.
    ''' </summary>
    Public Sub New(relVesselsConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString()
        _VesselsConnectionString = relVesselsConnectionString
        _IsDeleted = False
        _AutomationCode = ""
        _AutomationCodeDescription = ""
    End Sub

    ''' <summary>
    ''' Loads the row whose MAN_ItemStamp equals ItemStamp. An empty stamp gives the same state as
    ''' the one-argument constructor. If the connection string is empty, only the stamp and the
    ''' connection string are set, and the other fields keep their type defaults (False and
    ''' Nothing).
    ''' </summary>
    Public Sub New(ItemStamp As String, relVesselsConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VesselsConnectionString = relVesselsConnectionString

            ' Reads the property, which returns the value just stored in _VesselsConnectionString;
            ' the local declared on the next line shadows that property name for the rest of this
            ' block.
            If VesselsConnectionString <> "" Then
                Dim VesselsConnectionString As String = _VesselsConnectionString
                Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
                Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_ItemStamp=@MAN_ItemStamp"
                Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

                clsCommand.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)

                Try
                    clsConnection.Open()

                    Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                    If sqlReader.Read() Then
                        ' NULL columns are mapped to False or an empty string instead of being
                        ' cast, so a row with missing values still loads.
                        If sqlReader("MAN_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(sqlReader("MAN_IsDeleted"))
                        End If
                        If sqlReader("MAN_AutomationCode") Is DBNull.Value Then
                            _AutomationCode = ""
                        Else
                            _AutomationCode = sqlReader("MAN_AutomationCode").ToString()
                        End If
                        If sqlReader("MAN_AutomationCodeDescription") Is DBNull.Value Then
                            _AutomationCodeDescription = ""
                        Else
                            _AutomationCodeDescription = sqlReader("MAN_AutomationCodeDescription").ToString()
                        End If
                    Else
                        ' No row has this stamp: the passed stamp is kept and the other fields are
                        ' reset, so a later UpdateEdit or UpdateDelete on this object returns its
                        ' not-found status.
                        _VesselsConnectionString = relVesselsConnectionString
                        _IsDeleted = False
                        _AutomationCode = ""
                        _AutomationCodeDescription = ""
                    End If
                    sqlReader.Close()

                    clsConnection.Close()
                Catch ex As System.Exception
                    clsConnection.Close()
                    ' On a database error the message is shown, and the fields keep whatever was
                    ' assigned before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString()
            _VesselsConnectionString = relVesselsConnectionString
            _IsDeleted = False
            _AutomationCode = ""
            _AutomationCodeDescription = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as the loading constructor, but on an existing object and using the connection
    ''' string it already holds. An empty stamp gives a new GUID and resets the fields without
    ''' touching the connection string. An empty connection string only replaces the stamp.
    ''' </summary>
    Public Sub LoadByItemStamp(ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            If VesselsConnectionString <> "" Then
                Dim VesselsConnectionString As String = Me.VesselsConnectionString
                Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
                Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_ItemStamp=@MAN_ItemStamp"
                Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

                clsCommand.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)

                Try
                    clsConnection.Open()

                    Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                    If sqlReader.Read() Then
                        If sqlReader("MAN_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(sqlReader("MAN_IsDeleted"))
                        End If
                        If sqlReader("MAN_AutomationCode") Is DBNull.Value Then
                            _AutomationCode = ""
                        Else
                            _AutomationCode = sqlReader("MAN_AutomationCode").ToString()
                        End If
                        If sqlReader("MAN_AutomationCodeDescription") Is DBNull.Value Then
                            _AutomationCodeDescription = ""
                        Else
                            _AutomationCodeDescription = sqlReader("MAN_AutomationCodeDescription").ToString()
                        End If
                    Else
                        ' Stamp not found: the new stamp stays and the other fields are cleared.
                        _IsDeleted = False
                        _AutomationCode = ""
                        _AutomationCodeDescription = ""
                    End If
                    sqlReader.Close()

                    clsConnection.Close()
                Catch ex As System.Exception
                    clsConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString()
            _IsDeleted = False
            _AutomationCode = ""
            _AutomationCodeDescription = ""
        End If
    End Sub

    ''' <summary>
    ''' Uses the connection string passed in, not the one on this object. Returns True if any
    ''' non-deleted row has exactly this code; an empty string, no match or a database error return
    ''' False without a message.
    ''' </summary>
    Public Function IsAutomationCode(AutomationCodeName As String, VesselsConnectionString As String) As Boolean
        Dim RelVesselsConnectionString As String = VesselsConnectionString
        Dim IsAutomationCodeReturn As Boolean = False

        If RelVesselsConnectionString <> "" Then
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(RelVesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_AutomationCode=@MAN_AutomationCode AND MAN_IsDeleted='False'"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAN_AutomationCode", AutomationCodeName)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                While sqlReader.Read
                    IsAutomationCodeReturn = True
                End While
                sqlReader.Close()
                clsConnection.Close()
            Catch ex As System.Exception
                clsConnection.Close()
            End Try
        End If

        Return IsAutomationCodeReturn
    End Function

    ''' <summary>
    ''' Inserts this code unless a row with the same MAN_AutomationCode already exists, whether
    ''' deleted or not. Returns the insert's row count, 1 when an existing row is restored by
    ''' UpdateUnDelete, -1 when that restore affects other than exactly one row, and -4 with no
    ''' connection string. After an exception the Catch has no Return, so the caller gets the
    ''' Integer default of 0.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim VesselsConnectionString As String = _VesselsConnectionString
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_AutomationCode=@MAN_AutomationCode"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAN_AutomationCode", _AutomationCode)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                ' The reader is closed before the INSERT runs on the same connection, because a
                ' SqlConnection allows only one open reader at a time unless multiple active
                ' result sets are enabled.
                If Not sqlReader.Read Then
                    sqlReader.Close()

                    ' VALUES is positional, so this relies on the table's columns being in the
                    ' order stamp, deleted flag, code, description.
                    sqlQuery = "INSERT INTO MAAutomationCodes VALUES (@MAN_ItemStamp, @MAN_IsDeleted, @MAN_AutomationCode, @MAN_AutomationCodeDescription)"

                    Dim clsCommand1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)
                    ' The stamp is replaced with a new GUID before inserting, so after a
                    ' successful insert the object's ItemStamp matches the stored row.
                    _ItemStamp = System.Guid.NewGuid.ToString()
                    clsCommand1.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)
                    clsCommand1.Parameters.AddWithValue("@MAN_IsDeleted", _IsDeleted)
                    clsCommand1.Parameters.AddWithValue("@MAN_AutomationCode", _AutomationCode)
                    clsCommand1.Parameters.AddWithValue("@MAN_AutomationCodeDescription", _AutomationCodeDescription)
                    Dim iReturn As Integer = clsCommand1.ExecuteNonQuery()
                    clsConnection.Close()
                    Return iReturn
                Else
                    sqlReader.Close()
                    ' The connection is closed first because UpdateUnDelete opens its own
                    ' connection.
                    clsConnection.Close()

                    ' Example: if two rows share this code, UpdateUnDelete updates both and
                    ' returns 2, which maps to -1 here. In this branch the object's ItemStamp is
                    ' not taken from the existing row.
                    If UpdateUnDelete() = 1 Then    ' Undo the deletion of the automation code
                        Return 1
                    Else
                        Return -1
                    End If
                End If
            Catch ex As System.Exception
                clsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   ' No database selected
        End If
    End Function

    ''' <summary>
    ''' Writes the code and description to the row whose MAN_ItemStamp equals this object's stamp,
    ''' leaving MAN_IsDeleted as stored. Returns the number of rows updated, -2 if no row has the
    ''' stamp, -4 with no connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim VesselsConnectionString As String = _VesselsConnectionString
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_ItemStamp=@MAN_ItemStamp"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                If sqlReader.Read Then
                    sqlReader.Close()

                    ' The same @MAN_ItemStamp value is used in SET and in WHERE, so the stamp
                    ' itself does not change.
                    sqlQuery = "UPDATE MAAutomationCodes SET MAN_ItemStamp=@MAN_ItemStamp, MAN_AutomationCode=@MAN_AutomationCode, MAN_AutomationCodeDescription=@MAN_AutomationCodeDescription WHERE MAN_ItemStamp=@MAN_ItemStamp"
                    Dim clsCommand1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)
                    clsCommand1.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)
                    clsCommand1.Parameters.AddWithValue("@MAN_AutomationCode", _AutomationCode)
                    clsCommand1.Parameters.AddWithValue("@MAN_AutomationCodeDescription", _AutomationCodeDescription)
                    Dim iReturn As Integer = clsCommand1.ExecuteNonQuery()
                    clsConnection.Close()
                    Return iReturn
                Else
                    sqlReader.Close()
                    clsConnection.Close()

                    Return -2   ' Update edited failed
                End If
            Catch ex As System.Exception
                clsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   ' No database selected
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes by stamp: sets MAN_IsDeleted to True on the row with this object's stamp.
    ''' Returns the number of rows updated, -3 if the stamp is not found, -4 with no connection
    ''' string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim VesselsConnectionString As String = _VesselsConnectionString
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_ItemStamp=@MAN_ItemStamp"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                If sqlReader.Read Then
                    sqlReader.Close()

                    sqlQuery = "UPDATE MAAutomationCodes SET MAN_IsDeleted=@MAN_IsDeleted WHERE MAN_ItemStamp=@MAN_ItemStamp"
                    Dim clsCommand1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)
                    ' The in-memory flag is set before the UPDATE runs, so it reads True even if
                    ' the command then fails.
                    _IsDeleted = True
                    clsCommand1.Parameters.AddWithValue("@MAN_ItemStamp", _ItemStamp)
                    clsCommand1.Parameters.AddWithValue("@MAN_IsDeleted", _IsDeleted)
                    Dim iReturn As Integer = clsCommand1.ExecuteNonQuery()
                    clsConnection.Close()
                    Return iReturn
                Else
                    sqlReader.Close()
                    clsConnection.Close()

                    Return -3   ' Update delete failed
                End If
            Catch ex As System.Exception
                clsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   ' No database selected
        End If
    End Function

    ''' <summary>
    ''' Restores by code rather than by stamp: every row with this MAN_AutomationCode gets
    ''' MAN_IsDeleted set to False. Returns that row count, -3 if no row has the code, -4 with no
    ''' connection string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim VesselsConnectionString As String = _VesselsConnectionString
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_AutomationCode=@MAN_AutomationCode"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAN_AutomationCode", _AutomationCode)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                If sqlReader.Read Then
                    sqlReader.Close()

                    ' Because the WHERE is on the code, duplicate rows are all restored together,
                    ' and UpdateNew treats any count other than 1 as failure.
                    sqlQuery = "UPDATE MAAutomationCodes SET MAN_IsDeleted=@MAN_IsDeleted WHERE MAN_AutomationCode=@MAN_AutomationCode"
                    Dim clsCommand1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)
                    ' The in-memory flag is cleared before the UPDATE runs, so it reads False even
                    ' if the command then fails.
                    _IsDeleted = False
                    clsCommand1.Parameters.AddWithValue("@MAN_AutomationCode", _AutomationCode)
                    clsCommand1.Parameters.AddWithValue("@MAN_IsDeleted", _IsDeleted)
                    Dim iReturn As Integer = clsCommand1.ExecuteNonQuery()
                    clsConnection.Close()
                    Return iReturn
                Else
                    sqlReader.Close()
                    clsConnection.Close()

                    Return -3   ' Update undelete failed
                End If
            Catch ex As System.Exception
                clsConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4   ' No database selected
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Records that Dispose has already run.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Neither branch holds cleanup code, so a call only sets the flag.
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
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
