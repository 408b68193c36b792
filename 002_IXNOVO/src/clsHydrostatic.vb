' Keeps one row of the Hydrostatics table in memory, keyed by the GUID string in ItemStamp, and
' writes it back with SqlClient commands that each open and close their own connection. The
' constructors and Load read the row by stamp. When a column is null, or no row matches, they fill
' in the defaults: empty Comments, Draft 0, Density 1.025, V 0 and D 0. UpdateNew inserts the row,
' UpdateEdit rewrites it and UpdateDelete removes it, each returning a row count or a negative
' code. ConnectionString must be set before Load or any Update call, and database errors are shown
' in an XtraMessageBox rather than thrown.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors

Public Class clsHydrostatic
    Implements IDisposable

    ''' <summary>
    ''' Key of the row: a new GUID string unless an existing stamp is passed in, and every SELECT,
    ''' UPDATE and DELETE here except the UpdateNew check matches on it.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property Comments As String
    ''' <summary>
    ''' Acts as a second key: UpdateNew refuses to insert when any row already holds this exact
    ''' Draft, and clsHydrostaticList sorts rows by it and interpolates V, D and Density between
    ''' neighbouring drafts.
    ''' </summary>
    Public Property Draft As Single
    ''' <summary>
    ''' Set to 1.025 for a new object, for a missing row or for a null HYD_Density, while V and D
    ''' fall back to 0 in the same cases.
    ''' </summary>
    Public Property Density As Single
    Public Property V As Single
    Public Property D As Single
    ''' <summary>
    ''' An empty value makes Load and every Update method skip all database work, and the Update
    ''' methods then return -4.
    ''' </summary>
    Public Property ConnectionString As String

    ''' <summary>
    ''' Starts an unsaved item with a fresh stamp and default values; UpdateNew is the call that
    ''' creates its row.
    ''' </summary>
    Public Sub New(ByVal nConnectionString As String)
        Me.ConnectionString = nConnectionString
        Me.ItemStamp = Guid.NewGuid.ToString()
        Me.Comments = ""
        Me.Draft = 0
        Me.Density = 1.025
        Me.V = 0
        Me.D = 0
    End Sub

    ''' <summary>
    ''' Loads an existing row when nItemStamp is not empty. If the stamp is set but
    ''' nConnectionString is empty, only the stamp and connection string are assigned, so Comments
    ''' stays Nothing and Density stays 0 rather than 1.025.
    ''' </summary>
    Public Sub New(ByVal nItemStamp As String, ByVal nConnectionString As String)

        If nItemStamp <> "" Then
            Me.ItemStamp = nItemStamp
            Me.ConnectionString = nConnectionString
            If Me.ConnectionString <> "" Then
                Dim ConnectionString = Me.ConnectionString ' Precisa, pois não reconhece a variável diretamente
                Dim SqlConnection1 As New SqlConnection(ConnectionString)
                Dim Sqlcmd1 As String = "SELECT * FROM Hydrostatics WHERE HYD_ItemStamp=@HYD_ItemStamp"
                Dim SqlCommand1 As New SqlCommand(Sqlcmd1, SqlConnection1)
                SqlCommand1.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
                Try
                    Dim SqlDataReader1 As SqlDataReader
                    SqlConnection1.Open()
                    SqlDataReader1 = SqlCommand1.ExecuteReader
                    ' Only the first matching row is read, so a stamp held by several rows loads
                    ' just one of them.
                    If (SqlDataReader1.Read()) Then
                        If SqlDataReader1("HYD_Comments") Is DBNull.Value Then
                            Me.Comments = ""
                        Else
                            Me.Comments = SqlDataReader1("HYD_Comments").ToString
                        End If
                        If SqlDataReader1("HYD_Draft") Is DBNull.Value Then
                            Me.Draft = 0
                        Else
                            ' The Object-to-Single conversion is implicit, which compiles only
                            ' with Option Strict Off; a value that cannot convert raises an
                            ' exception handled by the Catch below.
                            Me.Draft = SqlDataReader1("HYD_Draft")
                        End If

                        If SqlDataReader1("HYD_Density") Is DBNull.Value Then
                            Me.Density = 1.025
                        Else
                            Me.Density = SqlDataReader1("HYD_Density")
                        End If
                        If SqlDataReader1("HYD_V") Is DBNull.Value Then
                            Me.V = 0
                        Else
                            Me.V = SqlDataReader1("HYD_V")
                        End If

                        If SqlDataReader1("HYD_D") Is DBNull.Value Then
                            Me.D = 0
                        Else
                            Me.D = SqlDataReader1("HYD_D")
                        End If
                    Else
                        ' No row for this stamp: the object keeps the requested stamp with default
                        ' values, so a later UpdateEdit returns -2 while UpdateNew can insert it.
                        Me.Comments = ""
                        Me.Draft = 0
                        Me.Density = 1.025
                        Me.V = 0
                        Me.D = 0
                        Me.ConnectionString = nConnectionString
                    End If
                    SqlDataReader1.Close()
                    SqlConnection1.Close()
                Catch ex As Exception
                    ' The error is shown and not rethrown, so construction still completes with
                    ' whatever properties were set before the failure.
                    SqlConnection1.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "clsHydrostatic", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp means a new item, with a fresh GUID and the same defaults as the
            ' one-argument constructor.
            Me.ItemStamp = Guid.NewGuid.ToString()
            Me.Comments = ""
            Me.Draft = 0
            Me.Density = 1.025
            Me.V = 0
            Me.D = 0
            Me.ConnectionString = nConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Reloads this object from another stamp using the ConnectionString it already holds. With an
    ''' empty connection string, every property except ItemStamp is left unchanged.
    ''' </summary>
    Public Sub Load(ByVal nItemStamp As String)

        If nItemStamp <> "" Then
            Me.ItemStamp = nItemStamp
            If Me.ConnectionString <> "" Then
                Dim ConnectionString = Me.ConnectionString ' Precisa, pois não reconhece a variável diretamente
                Dim SqlConnection1 As New SqlConnection(ConnectionString)
                Dim Sqlcmd1 As String = "SELECT * FROM Hydrostatics WHERE HYD_ItemStamp=@HYD_ItemStamp"
                Dim SqlCommand1 As New SqlCommand(Sqlcmd1, SqlConnection1)
                SqlCommand1.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
                Try
                    Dim SqlDataReader1 As SqlDataReader
                    SqlConnection1.Open()
                    SqlDataReader1 = SqlCommand1.ExecuteReader
                    If (SqlDataReader1.Read()) Then
                        If SqlDataReader1("HYD_Comments") Is DBNull.Value Then
                            Me.Comments = ""
                        Else
                            Me.Comments = SqlDataReader1("HYD_Comments").ToString
                        End If
                        If SqlDataReader1("HYD_Draft") Is DBNull.Value Then
                            Me.Draft = 0
                        Else
                            Me.Draft = SqlDataReader1("HYD_Draft")
                        End If

                        If SqlDataReader1("HYD_Density") Is DBNull.Value Then
                            Me.Density = 1.025
                        Else
                            Me.Density = SqlDataReader1("HYD_Density")
                        End If
                        If SqlDataReader1("HYD_V") Is DBNull.Value Then
                            Me.V = 0
                        Else
                            Me.V = SqlDataReader1("HYD_V")
                        End If

                        If SqlDataReader1("HYD_D") Is DBNull.Value Then
                            Me.D = 0
                        Else
                            Me.D = SqlDataReader1("HYD_D")
                        End If
                    Else
                        ' Missing row: values are reset to defaults, but ItemStamp keeps
                        ' nItemStamp and ConnectionString is untouched.
                        Me.Comments = ""
                        Me.Draft = 0
                        Me.Density = 1.025
                        Me.V = 0
                        Me.D = 0
                    End If
                    SqlDataReader1.Close()
                    SqlConnection1.Close()
                Catch ex As Exception
                    SqlConnection1.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "clsHydrostatic", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp turns the object into a new unsaved item with a fresh GUID, and the
            ' connection string is kept.
            Me.ItemStamp = Guid.NewGuid.ToString()
            Me.Comments = ""
            Me.Draft = 0
            Me.Density = 1.025
            Me.V = 0
            Me.D = 0
        End If
    End Sub

    'RetCode < 0 = Errors
    'RetCode -1 = This draft is already present
    'RetCode -2 = NEW draft not present in the table
    'RetCode -3 = DRAFT not present in the table
    'RetCode -4 = Connection string is empty
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Uniqueness is by Draft alone, and the check ignores ItemStamp. Example: with rows at
        ' drafts 2.0 and 3.0, a new item at 2.0 returns -1 and one at 2.5 is inserted.
        If Me.ConnectionString <> "" Then
            Dim ConnectionString = Me.ConnectionString ' Precisa, pois não reconhece a variável diretamente
            Dim SqlConnection1 As New SqlConnection(ConnectionString)
            Dim Sqlcmd1 As String = "SELECT * FROM Hydrostatics WHERE HYD_Draft=@HYD_Draft"
            Dim SqlCommand1 As New SqlCommand(Sqlcmd1, SqlConnection1)
            SqlCommand1.Parameters.AddWithValue("@HYD_Draft", Me.Draft)
            Try
                Dim SqlDataReader1 As SqlDataReader
                SqlConnection1.Open()
                SqlDataReader1 = SqlCommand1.ExecuteReader
                If (SqlDataReader1.Read()) Then
                    SqlDataReader1.Close()
                    SqlConnection1.Close
                    Return -1
                Else
                    ' The reader must be closed before SqlCommand2 runs on the same connection,
                    ' since a SqlConnection allows only one open reader at a time unless multiple
                    ' active result sets are enabled.
                    SqlDataReader1.Close()
                    ' VALUES without a column list relies on the table having exactly these six
                    ' columns in this order.
                    Sqlcmd1 = "INSERT INTO Hydrostatics VALUES (@HYD_ItemStamp, @HYD_Comments, @HYD_Draft, @HYD_Density, @HYD_V, @HYD_D)"
                    Dim SqlCommand2 As New SqlCommand(Sqlcmd1, SqlConnection1)
                    SqlCommand2.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
                    SqlCommand2.Parameters.AddWithValue("@HYD_Comments", Me.Comments)
                    SqlCommand2.Parameters.AddWithValue("@HYD_Draft", Me.Draft)
                    SqlCommand2.Parameters.AddWithValue("@HYD_Density", Me.Density)
                    SqlCommand2.Parameters.AddWithValue("@HYD_V", Me.V)
                    SqlCommand2.Parameters.AddWithValue("@HYD_D", Me.D)
                    Dim rowsAffected As Integer = SqlCommand2.ExecuteNonQuery()
                    SqlConnection1.Close
                    Return rowsAffected
                End If
            Catch ex As Exception
                ' After the message box the function reaches its end without a Return, so it
                ' yields 0, the default Integer.
                SqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsHydrostatic", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    'RetCode < 0 = Errors
    'RetCode -1 = This draft is already present
    'RetCode -2 = NEW draft not present in the table
    'RetCode -3 = DRAFT not present in the table
    'RetCode -4 = Connection string is empty
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Overwrites every column of the row with this object's values. The preceding SELECT makes
        ' a missing stamp return -2 instead of running an update that affects zero rows.
        If Me.ConnectionString <> "" Then
            Dim ConnectionString = Me.ConnectionString ' Precisa, pois não reconhece a variável diretamente
            Dim SqlConnection1 As New SqlConnection(ConnectionString)
            Dim Sqlcmd1 As String = "SELECT * FROM Hydrostatics WHERE HYD_ItemStamp=@HYD_ItemStamp"
            Dim SqlCommand1 As New SqlCommand(Sqlcmd1, SqlConnection1)
            SqlCommand1.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
            Try
                Dim SqlDataReader1 As SqlDataReader
                SqlConnection1.Open()
                SqlDataReader1 = SqlCommand1.ExecuteReader
                If (SqlDataReader1.Read()) Then
                    SqlDataReader1.Close()
                    ' HYD_ItemStamp is set to the same value it is matched on, so the key stays as
                    ' it is. Draft is not checked against other rows here, unlike in UpdateNew.
                    Sqlcmd1 = "UPDATE Hydrostatics SET HYD_ItemStamp=@HYD_ItemStamp, HYD_Comments=@HYD_Comments, HYD_Draft=@HYD_Draft, HYD_Density=@HYD_Density, HYD_V=@HYD_V, HYD_D=@HYD_D WHERE HYD_ItemStamp=@HYD_ItemStamp"
                    Dim SqlCommand2 As New SqlCommand(Sqlcmd1, SqlConnection1)
                    SqlCommand2.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
                    SqlCommand2.Parameters.AddWithValue("@HYD_Comments", Me.Comments)
                    SqlCommand2.Parameters.AddWithValue("@HYD_Draft", Me.Draft)
                    SqlCommand2.Parameters.AddWithValue("@HYD_Density", Me.Density)
                    SqlCommand2.Parameters.AddWithValue("@HYD_V", Me.V)
                    SqlCommand2.Parameters.AddWithValue("@HYD_D", Me.D)
                    Dim rowsAffected As Integer = SqlCommand2.ExecuteNonQuery()
                    SqlConnection1.Close
                    Return rowsAffected
                Else
                    SqlDataReader1.Close()
                    SqlConnection1.Close
                    Return -2
                End If
            Catch ex As Exception
                ' As in UpdateNew, an exception leaves the function with 0 after the message box.
                SqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsHydrostatic", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    'RetCode < 0 = Errors
    'RetCode -1 = This draft is already present
    'RetCode -2 = NEW draft not present in the table
    'RetCode -3 = DRAFT not present in the table
    'RetCode -4 = Connection string is empty
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        ' Deletes by stamp after confirming the row exists. clsHydrostaticList.DeleteAll counts
        ' only a result of exactly 1 as success for each item, so -3, -4 and 0 all make it return
        ' -1.
        If Me.ConnectionString <> "" Then
            Dim ConnectionString = Me.ConnectionString ' Precisa, pois não reconhece a variável diretamente
            Dim SqlConnection1 As New SqlConnection(ConnectionString)
            Dim Sqlcmd1 As String = "SELECT * FROM Hydrostatics WHERE HYD_ItemStamp=@HYD_ItemStamp"
            Dim SqlCommand1 As New SqlCommand(Sqlcmd1, SqlConnection1)
            SqlCommand1.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
            Try
                Dim SqlDataReader1 As SqlDataReader
                SqlConnection1.Open()
                SqlDataReader1 = SqlCommand1.ExecuteReader
                If (SqlDataReader1.Read()) Then
                    SqlDataReader1.Close()
                    ' DELETE without FROM is accepted by SQL Server's T-SQL.
                    Sqlcmd1 = "DELETE Hydrostatics WHERE HYD_ItemStamp=@HYD_ItemStamp"
                    Dim SqlCommand2 As New SqlCommand(Sqlcmd1, SqlConnection1)
                    SqlCommand2.Parameters.AddWithValue("@HYD_ItemStamp", Me.ItemStamp)
                    Dim rowsAffected As Integer = SqlCommand2.ExecuteNonQuery()
                    SqlConnection1.Close
                    Return rowsAffected
                Else
                    SqlDataReader1.Close()
                    SqlConnection1.Close
                    Return -3
                End If
            Catch ex As Exception
                ' An exception here also ends the function with 0, which DeleteAll treats as a
                ' failed item.
                SqlConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsHydrostatic", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

        ''' <summary>
        ''' No resources are held, so only the flag is set; connections and readers are closed
        ''' inside each method instead.
        ''' </summary>
        Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Not to change this code. Put your cleanup code to Dispose(disposing As Boolean)
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Come determinare le chiamate ridondanti

    

#End Region

End Class
