' Maps one row of the AccessDetails table, keyed by ItemStamp, onto an object with text fields and
' ten Boolean flags L0 to L9, and writes it back. A connection string comes either from the
' current user's registry through RegistryLoad or from the caller of the two-argument constructor.
' The constructors and Load fill the fields from the row or from defaults. UpdateNew, UpdateEdit
' and UpdateDelete each first run a SELECT on the same key to decide whether to write. They return
' the affected row count, or a negative code: -1 means the row exists, -2 and -3 mean it is
' missing, and -4 means there is no connection string.
Imports System.Data.SqlClient

Public Class clsLevelAccessDetails
    Implements IDisposable
#Region "Public Properties"
    ''' <summary>
    ''' Key of the row. Every SELECT, INSERT, UPDATE and DELETE in this class filters or writes on
    ''' this value, so changing it after loading points the object at a different row.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return Me._ItemStamp
        End Get
        Set(value As String)
            Me._ItemStamp = value
        End Set
    End Property

    Private _AccessKey As String
    Public Property AccessKey() As String
        Get
            Return Me._AccessKey
        End Get
        Set(value As String)
            Me._AccessKey = value
        End Set
    End Property

    Private _FrameName As String
    Public Property FrameName() As String
        Get
            Return Me._FrameName
        End Get
        Set(value As String)
            Me._FrameName = value
        End Set
    End Property

    Private _ControlName As String
    Public Property ControlName() As String
        Get
            Return Me._ControlName
        End Get
        Set(value As String)
            Me._ControlName = value
        End Set
    End Property

    Private _Description As String
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(value As String)
            Me._Description = value
        End Set
    End Property


    ''' <summary>
    ''' L0 to L9 are read from and written to table columns of the same names. Every default path
    ''' here sets L0 to L8 to False and L9 to True.
    ''' </summary>
    Private _L0 As Boolean
    Public Property L0() As Boolean
        Get
            Return Me._L0
        End Get
        Set(value As Boolean)
            Me._L0 = value
        End Set
    End Property

    Private _L1 As Boolean
    Public Property L1() As Boolean
        Get
            Return Me._L1
        End Get
        Set(value As Boolean)
            Me._L1 = value
        End Set
    End Property

    Private _L2 As Boolean
    Public Property L2() As Boolean
        Get
            Return Me._L2
        End Get
        Set(value As Boolean)
            Me._L2 = value
        End Set
    End Property

    Private _L3 As Boolean
    Public Property L3() As Boolean
        Get
            Return Me._L3
        End Get
        Set(value As Boolean)
            Me._L3 = value
        End Set
    End Property

    Private _L4 As Boolean
    Public Property L4() As Boolean
        Get
            Return Me._L4
        End Get
        Set(value As Boolean)
            Me._L4 = value
        End Set
    End Property

    Private _L5 As Boolean
    Public Property L5() As Boolean
        Get
            Return Me._L5
        End Get
        Set(value As Boolean)
            Me._L5 = value
        End Set
    End Property

    Private _L6 As Boolean
    Public Property L6() As Boolean
        Get
            Return Me._L6
        End Get
        Set(value As Boolean)
            Me._L6 = value
        End Set
    End Property

    Private _L7 As Boolean
    Public Property L7() As Boolean
        Get
            Return Me._L7
        End Get
        Set(value As Boolean)
            Me._L7 = value
        End Set
    End Property

    Private _L8 As Boolean
    Public Property L8() As Boolean
        Get
            Return Me._L8
        End Get
        Set(value As Boolean)
            Me._L8 = value
        End Set
    End Property

    ''' <summary>
    ''' L9 is the one flag that defaults to True, both for a new object and when its database column
    ''' is NULL.
    ''' </summary>
    Private _L9 As Boolean
    Public Property L9() As Boolean
        Get
            Return Me._L9
        End Get
        Set(value As Boolean)
            Me._L9 = value
        End Set
    End Property

    ''' <summary>
    ''' Every database method returns early or skips its work when this is empty. RegistryLoad
    ''' overwrites it, so calling Load discards any value passed to the constructor.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return Me._ConnectionString
        End Get
        Set(value As String)
            Me._ConnectionString = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Registry load
    ''' </summary>
    Private Sub RegistryLoad()
        RegistryCheck()

        'vessels
        Dim RegData As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser
        ' OpenSubKey with only a path opens the key read-only. RegistryCheck runs before this
        ' line.
        Dim OpenRegKey As Microsoft.Win32.RegistryKey = RegData.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ' A missing value falls back to an empty string, and the stored value is passed through
        ' funUnCode before being kept. An empty result makes the later database methods return -4
        ' without connecting.
        _ConnectionString = funUnCode(OpenRegKey.GetValue("CS_VESSELSDB", ""))
        OpenRegKey.Close()
    End Sub

    ''' <summary>
    ''' Builds an unsaved record: the connection comes from the registry and the key is a fresh
    ''' GUID, and no row is read. A later UpdateNew inserts it as a new row.
    ''' </summary>
    Sub New()
        Me.RegistryLoad()

        ' Guid.ToString gives the hyphenated 36-character form, such as 8-4-4-4-12 hexadecimal
        ' groups.
        _ItemStamp = Guid.NewGuid.ToString
        _AccessKey = ""
        _FrameName = ""
        _ControlName = ""
        _Description = "New access point"
        _L0 = False
        _L1 = False
        _L2 = False
        _L3 = False
        _L4 = False
        _L5 = False
        _L6 = False
        _L7 = False
        _L8 = False
        _L9 = True
    End Sub
    ''' <param name="ItemStamp">item stamp</param>
    ''' <param name="VesselsConnectionString">connection string</param>
    Sub New(ItemStamp As String, VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        ' An empty stamp skips the database and produces the same defaults as the parameterless
        ' constructor. This constructor never reads the registry; it uses only the connection
        ' string it is given.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselsConnectionString

            ' With a non-empty stamp but an empty connection string, only _ItemStamp is set. The
            ' other fields keep their language defaults (Nothing strings and all flags False,
            ' including L9), which differ from the defaults used elsewhere.
            If ConnectionString <> "" Then
                Dim ConnString As String = ConnectionString
                Dim CONN As New SqlConnection(ConnString)
                ' The stamp goes in as a parameter, so its text is never spliced into the SQL.
                ' Only the first matching row is read below.
                Dim SQLString As String = "SELECT * FROM AccessDetails WHERE ItemStamp=@ItemStamp"
                Dim CMD As New SqlCommand(SQLString, CONN)

                CMD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    CONN.Open()
                    Dim SQLReader As SqlDataReader = CMD.ExecuteReader()
                    If SQLReader.Read Then
                        ' Each text column maps NULL to an empty string, so readers of these
                        ' properties never see DBNull from a loaded row.
                        If SQLReader.Item("AccessKey") Is DBNull.Value Then
                            _AccessKey = ""
                        Else
                            _AccessKey = SQLReader.Item("AccessKey").ToString
                        End If
                        If SQLReader.Item("FrameName") Is DBNull.Value Then
                            _FrameName = ""
                        Else
                            _FrameName = SQLReader.Item("FrameName").ToString
                        End If
                        If SQLReader.Item("ControlName") Is DBNull.Value Then
                            _ControlName = ""
                        Else
                            _ControlName = SQLReader.Item("ControlName").ToString
                        End If
                        If SQLReader.Item("Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = SQLReader.Item("Description").ToString
                        End If
                        If SQLReader.Item("L0") Is DBNull.Value Then
                            _L0 = False
                        Else
                            ' CBool converts the column value. For example, a bit column holding 1
                            ' gives True and 0 gives False.
                            _L0 = CBool(SQLReader.Item("L0"))
                        End If
                        If SQLReader.Item("L1") Is DBNull.Value Then
                            _L1 = False
                        Else
                            _L1 = CBool(SQLReader.Item("L1"))
                        End If
                        If SQLReader.Item("L2") Is DBNull.Value Then
                            _L2 = False
                        Else
                            _L2 = CBool(SQLReader.Item("L2"))
                        End If
                        If SQLReader.Item("L3") Is DBNull.Value Then
                            _L3 = False
                        Else
                            _L3 = CBool(SQLReader.Item("L3"))
                        End If
                        If SQLReader.Item("L4") Is DBNull.Value Then
                            _L4 = False
                        Else
                            _L4 = CBool(SQLReader.Item("L4"))
                        End If
                        If SQLReader.Item("L5") Is DBNull.Value Then
                            _L5 = False
                        Else
                            _L5 = CBool(SQLReader.Item("L5"))
                        End If
                        If SQLReader.Item("L6") Is DBNull.Value Then
                            _L6 = False
                        Else
                            _L6 = CBool(SQLReader.Item("L6"))
                        End If
                        If SQLReader.Item("L7") Is DBNull.Value Then
                            _L7 = False
                        Else
                            _L7 = CBool(SQLReader.Item("L7"))
                        End If
                        If SQLReader.Item("L8") Is DBNull.Value Then
                            _L8 = False
                        Else
                            _L8 = CBool(SQLReader.Item("L8"))
                        End If
                        If SQLReader.Item("L9") Is DBNull.Value Then
                            ' A NULL L9 becomes True, matching the default for new records, while
                            ' NULL L0 to L8 become False.
                            _L9 = True
                        Else
                            _L9 = CBool(SQLReader.Item("L9"))
                        End If
                    Else
                        'SET default values
                        _ItemStamp = Guid.NewGuid.ToString
                        ' When no row matches, the requested stamp has already been replaced by a
                        ' new GUID, so the caller's key is lost. A following UpdateNew would
                        ' insert under that new GUID, and the description marks the object as not
                        ' found.
                        _AccessKey = ""
                        _FrameName = ""
                        _ControlName = ""
                        _Description = "Not found access point"
                        _L0 = False
                        _L1 = False
                        _L2 = False
                        _L3 = False
                        _L4 = False
                        _L5 = False
                        _L6 = False
                        _L7 = False
                        _L8 = False
                        _L9 = True
                        ' Reassigns the same connection string the constructor received, keeping
                        ' the object usable for a later UpdateNew.
                        _ConnectionString = VesselsConnectionString
                    End If

                    ' The reader is closed before the connection. Closing the connection alone
                    ' would also end the reader.
                    SQLReader.Close()
                    CONN.Close()
                Catch ex As Exception
                    ' Errors are shown in a DevExpress message box and not rethrown, so the
                    ' constructor still returns. Fields already read before the failure keep their
                    ' values, and the rest keep what they had before.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both the normal and the error path. Calling Close again on an
                    ' already closed connection does nothing, so the earlier Close in the Try is
                    ' harmless.
                    CONN.Close()
                End Try
            End If
        Else
            ' Same defaults as the parameterless constructor, but with the caller's connection
            ' string instead of the registry value.
            _ItemStamp = Guid.NewGuid.ToString
            _AccessKey = ""
            _FrameName = ""
            _ControlName = ""
            _Description = "New access point"
            _L0 = False
            _L1 = False
            _L2 = False
            _L3 = False
            _L4 = False
            _L5 = False
            _L6 = False
            _L7 = False
            _L8 = False
            _L9 = True
            _ConnectionString = VesselsConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Γεμίζει την κλάση με δεδομένα από τον πίνακα AccessDetails.
    ''' </summary>
    ''' <param name="ItemStamp">Αναγνωριστικό εγγραφής</param>
    Sub Load(ItemStamp As String)
        ' Refreshes the connection string from the registry first, replacing any value set by a
        ' constructor or the property. The rest mirrors the two-argument constructor.
        Call RegistryLoad()
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' If the registry yields an empty connection string, only _ItemStamp changes and every
            ' other field keeps its previous value.
            If ConnectionString <> "" Then
                Dim ConnString As String = ConnectionString
                Dim CONN As New SqlConnection(ConnString)
                Dim SQLString As String = "SELECT * FROM AccessDetails WHERE ItemStamp=@ItemStamp"
                Dim CMD As New SqlCommand(SQLString, CONN)

                CMD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    CONN.Open()
                    Dim SQLReader As SqlDataReader = CMD.ExecuteReader()
                    If SQLReader.Read Then
                        ' NULL handling matches the constructor: empty strings for text, False for
                        ' L0 to L8, and True for L9.
                        If SQLReader.Item("AccessKey") Is DBNull.Value Then
                            _AccessKey = ""
                        Else
                            _AccessKey = SQLReader.Item("AccessKey").ToString
                        End If
                        If SQLReader.Item("FrameName") Is DBNull.Value Then
                            _FrameName = ""
                        Else
                            _FrameName = SQLReader.Item("FrameName").ToString
                        End If
                        If SQLReader.Item("ControlName") Is DBNull.Value Then
                            _ControlName = ""
                        Else
                            _ControlName = SQLReader.Item("ControlName").ToString
                        End If
                        If SQLReader.Item("Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = SQLReader.Item("Description").ToString
                        End If
                        If SQLReader.Item("L0") Is DBNull.Value Then
                            _L0 = False
                        Else
                            _L0 = CBool(SQLReader.Item("L0"))
                        End If
                        If SQLReader.Item("L1") Is DBNull.Value Then
                            _L1 = False
                        Else
                            _L1 = CBool(SQLReader.Item("L1"))
                        End If
                        If SQLReader.Item("L2") Is DBNull.Value Then
                            _L2 = False
                        Else
                            _L2 = CBool(SQLReader.Item("L2"))
                        End If
                        If SQLReader.Item("L3") Is DBNull.Value Then
                            _L3 = False
                        Else
                            _L3 = CBool(SQLReader.Item("L3"))
                        End If
                        If SQLReader.Item("L4") Is DBNull.Value Then
                            _L4 = False
                        Else
                            _L4 = CBool(SQLReader.Item("L4"))
                        End If
                        If SQLReader.Item("L5") Is DBNull.Value Then
                            _L5 = False
                        Else
                            _L5 = CBool(SQLReader.Item("L5"))
                        End If
                        If SQLReader.Item("L6") Is DBNull.Value Then
                            _L6 = False
                        Else
                            _L6 = CBool(SQLReader.Item("L6"))
                        End If
                        If SQLReader.Item("L7") Is DBNull.Value Then
                            _L7 = False
                        Else
                            _L7 = CBool(SQLReader.Item("L7"))
                        End If
                        If SQLReader.Item("L8") Is DBNull.Value Then
                            _L8 = False
                        Else
                            _L8 = CBool(SQLReader.Item("L8"))
                        End If
                        If SQLReader.Item("L9") Is DBNull.Value Then
                            _L9 = True
                        Else
                            _L9 = CBool(SQLReader.Item("L9"))
                        End If
                    Else
                        'SET default values
                        _ItemStamp = Guid.NewGuid.ToString
                        ' Unlike the constructor's not-found branch, the connection string is left
                        ' as RegistryLoad set it.
                        _AccessKey = ""
                        _FrameName = ""
                        _ControlName = ""
                        _Description = "Not found access point"
                        _L0 = False
                        _L1 = False
                        _L2 = False
                        _L3 = False
                        _L4 = False
                        _L5 = False
                        _L6 = False
                        _L7 = False
                        _L8 = False
                        _L9 = True
                    End If

                    SQLReader.Close()
                    CONN.Close()
                Catch ex As Exception
                    ' The error is reported and swallowed, so the object may hold a mix of newly
                    ' read and earlier values.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    CONN.Close()
                End Try
            End If
        Else
            ' Resets to new-record defaults. The connection string stays the registry value just
            ' loaded.
            _ItemStamp = Guid.NewGuid.ToString
            _AccessKey = ""
            _FrameName = ""
            _ControlName = ""
            _Description = "New access point"
            _L0 = False
            _L1 = False
            _L2 = False
            _L3 = False
            _L4 = False
            _L5 = False
            _L6 = False
            _L7 = False
            _L8 = False
            _L9 = True
        End If
    End Sub
    ''' <summary>
    ''' Updates the AccessDetails database table with a new record
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        'Update SQL
        If ConnectionString <> "" Then
            ' Inserts only when no row with this stamp exists, decided by a SELECT on the same
            ' connection. The parameters are accepted but do not affect the SQL sent.
            Dim ConnString As String = ConnectionString
            Dim CONN As New SqlConnection(ConnString)
            Dim SQLString As String = "SELECT * FROM AccessDetails WHERE ItemStamp=@ItemStamp"
            Dim CMD As New SqlCommand(SQLString, CONN)

            CMD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                CONN.Open()
                Dim SQLReader As SqlDataReader = CMD.ExecuteReader()
                ' No row means the key is free, so the insert goes ahead. An existing row leads to
                ' -1 below.
                If SQLReader.Read = False Then
                    ' The reader must be closed before a second command runs on the same
                    ' connection, because a connection allows one open reader unless multiple
                    ' active result sets are enabled.
                    SQLReader.Close()
                    ' The INSERT has no column list, so the values bind by position. The table's
                    ' columns must be exactly these fifteen, in this order.
                    SQLString = "INSERT INTO AccessDetails VALUES (@ItemStamp, @AccessKey, @FrameName, @ControlName, @Description, @L0, @L1, @L2, @L3, @L4, @L5, @L6, @L7, @L8, @L9)"

                    Dim cmd2 As New SqlCommand(SQLString, CONN)
                    cmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@AccessKey", _AccessKey)
                    cmd2.Parameters.AddWithValue("@FrameName", _FrameName)
                    cmd2.Parameters.AddWithValue("@ControlName", _ControlName)
                    cmd2.Parameters.AddWithValue("@Description", _Description)
                    cmd2.Parameters.AddWithValue("@L0", _L0)
                    cmd2.Parameters.AddWithValue("@L1", _L1)
                    cmd2.Parameters.AddWithValue("@L2", _L2)
                    cmd2.Parameters.AddWithValue("@L3", _L3)
                    cmd2.Parameters.AddWithValue("@L4", _L4)
                    cmd2.Parameters.AddWithValue("@L5", _L5)
                    cmd2.Parameters.AddWithValue("@L6", _L6)
                    cmd2.Parameters.AddWithValue("@L7", _L7)
                    cmd2.Parameters.AddWithValue("@L8", _L8)
                    cmd2.Parameters.AddWithValue("@L9", _L9)

                    ' For this single-row INSERT, ExecuteNonQuery normally returns 1.
                    Dim n As Integer = cmd2.ExecuteNonQuery()
                    CONN.Close()
                    Return n
                Else
                    SQLReader.Close()
                    CONN.Close()

                    ' -1 tells the caller the stamp already exists, so nothing was written.
                    ' UpdateEdit is the method that changes an existing row.
                    Return -1   'record already exists
                End If

            Catch ex As Exception
                ' After the message box, control reaches End Function with no Return, so a VB
                ' Function returns Integer's default of 0. Callers therefore see 0 on error.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                CONN.Close()
            End Try
        Else
            ' -4 is shared by all three write methods for an empty connection string.
            Return -4   'connection string is empty
        End If
    End Function
    ''' <summary>
    ''' Updates the AccessDetails database table with the existing record
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        'Update SQL
        If ConnectionString <> "" Then
            ' Updates only when the row exists. ItemStamp is used as the key and is not itself
            ' changed by the UPDATE.
            Dim ConnString As String = ConnectionString
            Dim CONN As New SqlConnection(ConnString)
            Dim SQLString As String = "SELECT * FROM AccessDetails WHERE ItemStamp=@ItemStamp"
            Dim CMD As New SqlCommand(SQLString, CONN)

            CMD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                CONN.Open()
                Dim SQLReader As SqlDataReader = CMD.ExecuteReader()
                If SQLReader.Read Then
                    SQLReader.Close()
                    ' All fourteen non-key columns are overwritten with the object's current
                    ' values, so fields the caller never set are written as they are.
                    SQLString = "UPDATE AccessDetails SET AccessKey=@AccessKey, FrameName=@FrameName, ControlName=@ControlName, Description=@Description, " _
                                 & "L0=@L0, L1=@L1, L2=@L2, L3=@L3, L4=@L4, L5=@L5, L6=@L6, L7=@L7, L8=@L8, L9=@L9 " _
                                 & "WHERE ItemStamp=@ItemStamp"
                    Dim cmd2 As New SqlCommand(SQLString, CONN)
                    cmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@AccessKey", _AccessKey)
                    cmd2.Parameters.AddWithValue("@FrameName", _FrameName)
                    cmd2.Parameters.AddWithValue("@ControlName", _ControlName)
                    cmd2.Parameters.AddWithValue("@Description", _Description)

                    cmd2.Parameters.AddWithValue("@L0", _L0)
                    cmd2.Parameters.AddWithValue("@L1", _L1)
                    cmd2.Parameters.AddWithValue("@L2", _L2)
                    cmd2.Parameters.AddWithValue("@L3", _L3)
                    cmd2.Parameters.AddWithValue("@L4", _L4)
                    cmd2.Parameters.AddWithValue("@L5", _L5)
                    cmd2.Parameters.AddWithValue("@L6", _L6)
                    cmd2.Parameters.AddWithValue("@L7", _L7)
                    cmd2.Parameters.AddWithValue("@L8", _L8)
                    cmd2.Parameters.AddWithValue("@L9", _L9)
                    ' Returns the number of rows updated. That is 1 when the stamp is unique; more
                    ' if duplicates of the stamp exist.
                    Dim n As Integer = cmd2.ExecuteNonQuery()
                    CONN.Close()
                    Return n
                Else
                    SQLReader.Close()
                    CONN.Close()

                    ' -2 is UpdateEdit's code for a missing row, distinct from UpdateDelete's -3.
                    Return -2   'record does not exist
                End If

            Catch ex As Exception
                ' As in UpdateNew, an exception ends with a message box and a return value of 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                CONN.Close()
            End Try
        Else
            Return -4   'connection string is empty
        End If
    End Function
    ''' <summary>
    ''' Updates the AccessDetails database table by deleting existing record
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        'Update SQL
        If ConnectionString <> "" Then
            ' Deletes the row for this stamp after confirming it exists. The object's fields are
            ' left unchanged afterwards.
            Dim ConnString As String = ConnectionString
            Dim CONN As New SqlConnection(ConnString)
            Dim SQLString As String = "SELECT * FROM AccessDetails WHERE ItemStamp=@ItemStamp"
            Dim CMD As New SqlCommand(SQLString, CONN)

            CMD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                CONN.Open()
                Dim SQLReader As SqlDataReader = CMD.ExecuteReader()
                If SQLReader.Read Then
                    SQLReader.Close()
                    ' T-SQL accepts DELETE without FROM, so this removes every row whose ItemStamp
                    ' matches.
                    SQLString = "DELETE AccessDetails WHERE ItemStamp=@ItemStamp"
                    Dim cmd2 As New SqlCommand(SQLString, CONN)
                    cmd2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                    ' The row count, typically 1. Calling UpdateNew afterwards would insert the
                    ' same stamp again, because the fields are unchanged.
                    Dim n As Integer = cmd2.ExecuteNonQuery()
                    CONN.Close()
                    Return n
                Else
                    SQLReader.Close()
                    CONN.Close()

                    ' -3 marks a delete attempted on a stamp with no row.
                    Return -3   'record does not exist
                End If

            Catch ex As Exception
                ' Errors produce a message box and a 0 result, as in the other write methods.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                CONN.Close()
            End Try
        Else
            Return -4   'connection string is empty
        End If
    End Function
#End Region

#Region " IDisposable Support"
    ''' <summary>
    ''' Records that Dispose has run. The class holds no open connection or reader between calls,
    ''' because each method opens and closes its own.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' This check has no cleanup inside, so disposing only sets the flag.
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer, so this call has no effect on finalization here, though
        ' it completes the standard pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
