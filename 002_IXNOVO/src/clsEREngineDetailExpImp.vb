' Maps one ERItems row, keyed by the text ItemStamp, to these properties and writes it back. The
' two-argument constructor builds an unsaved item with a fresh GUID stamp and defaults. The stamp
' constructor reads the matching row. It falls back to those same defaults when the stamp or
' ConnectionString is empty or no row matches. Callers build or load an item, set its properties,
' then call UpdateNew to insert it only when no row has its stamp, or UpdateDelete to remove that
' row.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsEREngineDetailExpImp
    Implements IDisposable

    Private disposedValue As Boolean

    ''' <summary>
    ''' Key of the ERItems row. Every query and command in this class matches ERI_ItemStamp against
    ''' it, so changing it after loading points UpdateNew and UpdateDelete at a different row.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsCommon As Boolean
    Public Property ComponentNumber As String
    Public Property JobNumber As String
    Public Property ItemCode As String
    Public Property EngineName As String
    Public Property EngineBlockNumber As Integer
    Public Property ArrowDirection As Integer
    Public Property X As Integer
    Public Property Y As Integer
    Public Property AlterNumber As String

    Public Property ConnectionString As String
    Public Property VesselsConnectionString As String

    ''' <summary>
    ''' Builds an unsaved item. The new GUID stamp means a later UpdateNew will not normally find an
    ''' existing row, and the other fields take the same defaults the loading constructor falls back
    ''' to.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        Me.ItemStamp = Guid.NewGuid.ToString
        Me.IsCommon = False
        Me.ComponentNumber = ""
        Me.JobNumber = ""
        Me.ItemCode = ""
        Me.EngineName = ""
        Me.EngineBlockNumber = Nothing
        Me.ArrowDirection = 1
        Me.X = Nothing
        Me.Y = Nothing
        Me.AlterNumber = ""
        ConnectionString = DatabaseConnectionString
        Me.VesselsConnectionString = VesselsConnectionString
    End Sub

    ''' <summary>
    ''' Loads the ERItems row whose stamp equals ItemStamp. The requested stamp survives only when a
    ''' row is found or an error occurs. In each fallback branch (empty stamp, empty
    ''' ConnectionString, no matching row) it is replaced by a new GUID, so the object becomes a new
    ''' item rather than the requested one.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        If ItemStamp <> "" Then
            Me.ItemStamp = ItemStamp
            ConnectionString = DatabaseConnectionString
            Me.VesselsConnectionString = VesselsConnectionString

            If ConnectionString <> "" Then
                Dim Connection As New SqlConnection(ConnectionString)
                Dim Command As New SqlCommand("SELECT * FROM ERItems WHERE ERI_ItemStamp=@ERI_ItemStamp", Connection)
                Command.Parameters.AddWithValue("@ERI_ItemStamp", Me.ItemStamp)
                Try
                    Connection.Open()
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    Dim Reader As SqlDataReader = Command.ExecuteReader()
                    If Reader.Read Then
                        ' A null IsCommon loads as True, whereas new items and every fallback
                        ' branch default to False.
                        If Reader("ERI_IsCommon") Is DBNull.Value Then
                            Me.IsCommon = True
                        Else
                            Me.IsCommon = Reader("ERI_IsCommon")
                        End If

                        If Reader("ERI_ComponentNumber") Is DBNull.Value Then
                            Me.ComponentNumber = ""
                        Else
                            Me.ComponentNumber = Reader("ERI_ComponentNumber").ToString
                        End If

                        If Reader("ERI_JobNumber") Is DBNull.Value Then
                            Me.JobNumber = ""
                        Else
                            Me.JobNumber = Reader("ERI_JobNumber").ToString
                        End If

                        If Reader("ERI_ItemCode") Is DBNull.Value Then
                            Me.ItemCode = ""
                        Else
                            Me.ItemCode = Reader("ERI_ItemCode").ToString
                        End If

                        If Reader("ERI_EngineName") Is DBNull.Value Then
                            Me.EngineName = ""
                        Else
                            Me.EngineName = Reader("ERI_EngineName").ToString
                        End If

                        ' Assigning Nothing to an Integer property stores 0, so a null block
                        ' number, X or Y cannot be told apart from a stored 0 after loading.
                        If Reader("ERI_EngineBlockNumber") Is DBNull.Value Then
                            Me.EngineBlockNumber = Nothing
                        Else
                            Me.EngineBlockNumber = Reader("ERI_EngineBlockNumber")
                        End If

                        If Reader("ERI_ArrowDirection") Is DBNull.Value Then
                            Me.ArrowDirection = 1
                        Else
                            Me.ArrowDirection = Reader("ERI_ArrowDirection")
                        End If

                        If Reader("ERI_X") Is DBNull.Value Then
                            Me.X = Nothing
                        Else
                            Me.X = Reader("ERI_X")
                        End If

                        If Reader("ERI_Y") Is DBNull.Value Then
                            Me.Y = Nothing
                        Else
                            Me.Y = Reader("ERI_Y")
                        End If

                        If Reader("ERI_AlterNumber") Is DBNull.Value Then
                            Me.AlterNumber = ""
                        Else
                            Me.AlterNumber = Reader("ERI_AlterNumber").ToString
                        End If
                    Else
                        ' No row has this stamp: the stamp is dropped and the fields are reset to
                        ' the same defaults as the first constructor.
                        Me.ItemStamp = Guid.NewGuid.ToString
                        Me.IsCommon = False
                        Me.ComponentNumber = ""
                        Me.JobNumber = ""
                        Me.ItemCode = ""
                        Me.EngineName = ""
                        Me.EngineBlockNumber = Nothing
                        Me.ArrowDirection = 1
                        Me.X = Nothing
                        Me.Y = Nothing
                        Me.AlterNumber = ""
                    End If
                    Reader.Close()
                    Connection.Close()
                Catch ex As Exception
                    ' After the message, construction still completes. The stamp keeps the
                    ' requested value, and any field not yet assigned keeps its type default
                    ' (Nothing for strings, False, 0 for ArrowDirection) instead of the usual ""
                    ' and 1.
                    Connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                Me.ItemStamp = Guid.NewGuid.ToString
                Me.IsCommon = False
                Me.ComponentNumber = ""
                Me.JobNumber = ""
                Me.ItemCode = ""
                Me.EngineName = ""
                Me.EngineBlockNumber = Nothing
                Me.ArrowDirection = 1
                Me.X = Nothing
                Me.Y = Nothing
                Me.AlterNumber = ""
            End If
        Else
            Me.ItemStamp = Guid.NewGuid.ToString
            Me.IsCommon = False
            Me.ComponentNumber = ""
            Me.JobNumber = ""
            Me.ItemCode = ""
            Me.EngineName = ""
            Me.EngineBlockNumber = Nothing
            Me.ArrowDirection = 1
            Me.X = Nothing
            Me.Y = Nothing
            Me.AlterNumber = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this item as a new ERItems row. It returns the rows inserted (1 on success), -1 when
    ''' a row with this stamp already exists and nothing is written, and -4 when ConnectionString is
    ''' empty. After an error message it returns 0, because the Catch falls through without a
    ''' Return.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim Connection As New SqlConnection(ConnectionString)
            Dim Command As New SqlCommand("SELECT * FROM ERItems WHERE ERI_ItemStamp=@ERI_ItemStamp", Connection)
            Command.Parameters.AddWithValue("@ERI_ItemStamp", Me.ItemStamp)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                If Not Reader.Read() Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, since SqlConnection allows one open reader at a time unless
                    ' multiple active result sets are enabled.
                    Reader.Close()
                    ' VALUES names no columns, so the eleven parameters must follow the physical
                    ' column order of ERItems. Adding or reordering a table column changes what
                    ' this insert writes or makes it fail.
                    Command.CommandText = "INSERT INTO ERItems VALUES (@ERI_ItemStamp, @ERI_IsCommon, @ERI_ComponentNumber, @ERI_JobNumber, @ERI_ItemCode, @ERI_EngineName, @ERI_EngineBlockNumber, @ERI_ArrowDirection, @ERI_X, @ERI_Y, @ERI_AlterNumber)"
                    ' A fresh command is built from the new text so it starts without the SELECT's
                    ' parameter.
                    Dim Command2 As New SqlCommand(Command.CommandText, Connection)
                    Command2.Parameters.AddWithValue("@ERI_ItemStamp", Me.ItemStamp)
                    Command2.Parameters.AddWithValue("@ERI_IsCommon", Me.IsCommon)
                    Command2.Parameters.AddWithValue("@ERI_ComponentNumber", Me.ComponentNumber)
                    Command2.Parameters.AddWithValue("@ERI_JobNumber", Me.JobNumber)
                    Command2.Parameters.AddWithValue("@ERI_ItemCode", Me.ItemCode)
                    Command2.Parameters.AddWithValue("@ERI_EngineName", Me.EngineName)
                    ' EngineBlockNumber, X and Y are Integers, so an item never given these values
                    ' writes 0 rather than NULL.
                    Command2.Parameters.AddWithValue("@ERI_EngineBlockNumber", Me.EngineBlockNumber)
                    Command2.Parameters.AddWithValue("@ERI_ArrowDirection", Me.ArrowDirection)
                    Command2.Parameters.AddWithValue("@ERI_X", Me.X)
                    Command2.Parameters.AddWithValue("@ERI_Y", Me.Y)
                    Command2.Parameters.AddWithValue("@ERI_AlterNumber", Me.AlterNumber)

                    Dim Number As Integer = Command2.ExecuteNonQuery()
                    Connection.Close()
                    Return Number
                Else
                    Reader.Close()
                    Connection.Close()
                    Return -1
                End If
            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Deletes the row with this stamp. Returns the rows deleted, -3 if no row matches, and -4 when
    ''' ConnectionString is empty. After an error message it returns 0.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim Connection As New SqlConnection(ConnectionString)
            Dim Command As New SqlCommand("SELECT * FROM ERItems WHERE ERI_ItemStamp=@ERI_ItemStamp", Connection)
            Command.Parameters.AddWithValue("@ERI_ItemStamp", Me.ItemStamp)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                If Reader.Read Then
                    Reader.Close()
                    Command.CommandText = "DELETE ERItems WHERE ERI_ItemStamp=@ERI_ItemStamp"
                    Dim Command2 As New SqlCommand(Command.CommandText, Connection)
                    Command2.Parameters.AddWithValue("@ERI_ItemStamp", Me.ItemStamp)

                    ' Number counts every deleted row with this stamp, so it exceeds 1 when the
                    ' stamp appears in several rows.
                    Dim Number As Integer = Command2.ExecuteNonQuery()
                    Connection.Close()
                    Return Number
                Else
                    Connection.Close()
                    Return -3
                End If
            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' No resources are held between calls, since each method opens and closes its own connection.
    ''' This only records that disposal happened.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
