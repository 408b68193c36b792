''' <summary>
''' Loads rows of the MAUnits table into a bindable list and offers lookups by title, English title
''' and item stamp. Every query goes to the database named by the vessels connection string; the
''' other connection string is only passed on to each clsMAUnit. IsUnit, IsUnitENG, both
''' GetItemStampByName functions and IsItemStamp_OLD query the database and ignore the loaded items.
''' IsItemStamp searches only the loaded items, so its answer depends on which constructor filled
''' the list. Errors are handled three ways: the constructor shows a message box, IsUnit and
''' IsUnitENG rethrow, and the stamp lookups return their empty or False default.
''' </summary>
Public Class clsMAUnitList : Inherits System.ComponentModel.BindingList(Of clsMAUnit) : Implements System.IDisposable

#Region "IDisposable Support"
    ''' <summary>
    ''' True after the first Dispose(disposing) call, so the guarded block runs at most once.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ''' <summary>
    ''' Creates an empty list that callers fill themselves; nothing is read from a database.
    ''' </summary>
    Public Sub New()
        ' For Select Visu
    End Sub

    ''' <summary>
    ''' Reads the units through VesselsConnectionString only. DatabaseConnectionString is never
    ''' queried here and is just handed to each unit. An empty vessels connection string leaves the
    ''' list empty.
    ''' </summary>
    Public Sub New(ByVal WithDeleted As Boolean, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ' For Combo list
        If VesselsConnectionString <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(VesselsConnectionString)
            Dim SqlSt As String = ""
            ' WithDeleted False excludes soft-deleted units. True loads every unit, with deleted
            ' ones carrying their flag. Both queries sort by title.
            Select Case WithDeleted
                Case False
                    SqlSt = "SELECT * FROM MAUnits WHERE MAU_IsDeleted='False' ORDER BY MAU_UnitTitle ASC"
                Case True
                    SqlSt = "SELECT * FROM MAUnits ORDER BY MAU_UnitTitle ASC"
            End Select
            Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
            Try
                DBConnection.Open()
                Dim DBReader As SqlClient.SqlDataReader
                DBReader = SqlComm.ExecuteReader
                Do While DBReader.Read
                    Dim TrendUnitMAU As New clsMAUnit(DatabaseConnectionString, VesselsConnectionString)
                    With TrendUnitMAU
                        ' NULL text columns become empty strings through ToString.
                        .ItemStamp = DBReader.Item("MAU_ItemStamp").ToString
                        .IsDeleted = DBReader.Item("MAU_IsDeleted")
                        .UnitTitle = DBReader.Item("MAU_UnitTitle").ToString
                        .UnitTitleEng = DBReader.Item("MAU_UnitTitleEng").ToString
                        .UnitDescription = DBReader.Item("MAU_UnitDescription").ToString
                        .DateModified = DBReader.Item("MAU_DateModified")
                    End With
                    Me.Add(TrendUnitMAU)
                Loop
                DBReader.Close()
                DBConnection.Close()
            Catch ex As Exception
                ' On any failure, the units read so far stay in the list, the error is shown in a
                ' message box and the constructor returns normally.
                DBConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAUnitList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks the database, not the loaded items, for a non-deleted unit with this title. An empty
    ''' connection string returns False; a database error is passed on to the caller.
    ''' </summary>
    Public Function IsUnit(ByVal UnitName As String, ByVal VesselsConnectionString As String) As Boolean
        Dim bResult As Boolean = False
        Select Case VesselsConnectionString
            Case Is <> ""

                Dim DBConnection As New SqlClient.SqlConnection(VesselsConnectionString)
                Dim SqlSt As String = "SELECT * FROM MAUnits WHERE " &
                "MAU_UnitTitle=@MAU_UnitTitle AND " &
                "MAU_IsDeleted='False'"
                Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
                SqlComm.Parameters.AddWithValue("@MAU_UnitTitle", UnitName)
                Try
                    DBConnection.Open()
                    Dim DBReader As SqlClient.SqlDataReader
                    DBReader = SqlComm.ExecuteReader
                    ' Every matching row is read only to set the flag. One match or several give
                    ' True; no match gives False.
                    Do While DBReader.Read
                        bResult = True
                    Loop
                    DBReader.Close()
                    DBConnection.Close()
                Catch ex As Exception
                    DBConnection.Close()
                    ' The connection is closed first, then Throw passes the same exception on with
                    ' its stack trace intact.
                    Throw
                End Try
        End Select
        Return bResult
    End Function

    ''' <summary>
    ''' Same check as IsUnit, against the English title column. It returns False for an empty
    ''' connection string or no non-deleted match, True for at least one match, and rethrows
    ''' database errors.
    ''' </summary>
    Public Function IsUnitENG(ByVal UnitNameEng As String, ByVal VesselsConnectionString As String) As Boolean
        Dim bResult As Boolean = False
        Select Case VesselsConnectionString
            Case Is <> ""

                Dim DBConnection As New SqlClient.SqlConnection(VesselsConnectionString)
                Dim SqlSt As String = "SELECT * FROM MAUnits WHERE " &
                "MAU_UnitTitleEng=@MAU_UnitTitleEng AND " &
                "MAU_IsDeleted='False'"
                Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
                SqlComm.Parameters.AddWithValue("@MAU_UnitTitleEng", UnitNameEng)
                Try
                    DBConnection.Open()
                    Dim DBReader As SqlClient.SqlDataReader
                    DBReader = SqlComm.ExecuteReader
                    Do While DBReader.Read
                        bResult = True
                    Loop
                    DBReader.Close()
                    DBConnection.Close()
                Catch ex As Exception
                    DBConnection.Close()
                    Throw
                End Try
        End Select
        Return bResult
    End Function

    ''' <summary>
    ''' Returns the stamp of the first non-deleted unit with this title. It returns an empty string
    ''' when the connection string is empty, nothing matches or the query fails. With no ORDER BY,
    ''' the database decides which of several units with the same title comes first.
    ''' </summary>
    Public Function GetItemStampByName(ByVal UnitName As String, ByVal VesselsConnectionString As String) As String
        Dim sResult As String = ""
        Select Case VesselsConnectionString
            Case Is <> ""
                Dim DBConnection As New SqlClient.SqlConnection(VesselsConnectionString)
                Dim SqlSt As String = "SELECT MAU_ItemStamp FROM MAUnits WHERE " &
                "MAU_UnitTitle=@MAU_UnitTitle AND " &
                "MAU_IsDeleted='False'"
                Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
                SqlComm.Parameters.AddWithValue("@MAU_UnitTitle", UnitName)
                Try
                    DBConnection.Open()
                    Dim DBReader As SqlClient.SqlDataReader
                    DBReader = SqlComm.ExecuteReader
                    If DBReader.Read Then
                        ' A NULL stamp gives the same empty string as no match.
                        If DBReader.Item("MAU_ItemStamp") Is DBNull.Value Then
                            sResult = ""
                        Else
                            sResult = DBReader.Item("MAU_ItemStamp").ToString
                        End If

                    End If
                    DBReader.Close()
                    DBConnection.Close()
                Catch ex As Exception
                    ' The error is not rethrown, so a failed query returns the same empty string
                    ' as a missing unit.
                    DBConnection.Close()
                End Try
        End Select
        Return sResult
    End Function

    ''' <summary>
    ''' English-title counterpart of GetItemStampByName. It returns an empty string for no
    ''' connection string, no match, a NULL stamp or a failed query.
    ''' </summary>
    Public Function GetItemStampByNameENG(ByVal UnitNameEng As String, ByVal VesselsConnectionString As String) As String
        Dim sResult As String = ""
        Select Case VesselsConnectionString
            Case Is <> ""
                Dim DBConnection As New SqlClient.SqlConnection(VesselsConnectionString)
                Dim SqlSt As String = "SELECT MAU_ItemStamp FROM MAUnits WHERE " &
                "MAU_UnitTitleEng=@MAU_UnitTitleEng AND " &
                "MAU_IsDeleted='False'"
                Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
                SqlComm.Parameters.AddWithValue("@MAU_UnitTitleEng", UnitNameEng)
                Try
                    DBConnection.Open()
                    Dim DBReader As SqlClient.SqlDataReader
                    DBReader = SqlComm.ExecuteReader
                    If DBReader.Read Then
                        If DBReader.Item("MAU_ItemStamp") Is DBNull.Value Then
                            sResult = ""
                        Else
                            sResult = DBReader.Item("MAU_ItemStamp").ToString
                        End If

                    End If
                    DBReader.Close()
                    DBConnection.Close()
                Catch ex As Exception
                    DBConnection.Close()
                End Try
        End Select
        Return sResult
    End Function

    ''' <summary>
    ''' Checks the database for a unit with this stamp without the deleted filter, so soft-deleted
    ''' units count. It returns False for an empty connection string, no row, a NULL stamp or a
    ''' query error.
    ''' </summary>
    Public Function IsItemStamp_OLD(ByVal ItemStamp As String, ByVal VesselsConnectionString As String) As Boolean
        Dim bResult As Boolean = False
        Select Case VesselsConnectionString
            Case Is <> ""

                Dim DBConnection As New SqlClient.SqlConnection(VesselsConnectionString)
                Dim SqlSt As String = "SELECT MAU_ItemStamp FROM MAUnits WHERE " &
                "MAU_ItemStamp=@MAU_ItemStamp"
                Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
                SqlComm.Parameters.AddWithValue("@MAU_ItemStamp", ItemStamp)
                Try
                    DBConnection.Open()
                    Dim DBReader As SqlClient.SqlDataReader
                    DBReader = SqlComm.ExecuteReader
                    If DBReader.Read Then
                        If DBReader.Item("MAU_ItemStamp") Is DBNull.Value Then
                            bResult = False
                        Else
                            bResult = True
                        End If
                    Else
                        bResult = False
                    End If
                    DBReader.Close()
                    DBConnection.Close()
                Catch ex As Exception
                    DBConnection.Close()
                End Try
        End Select
        Return bResult
    End Function

    ''' <summary>
    ''' Searches only the loaded items, so the answer depends on the constructor used. After
    ''' New(False, ...) a deleted unit's stamp is not found, after New(True, ...) it is found, and
    ''' on a list from New() only the items the caller added are checked.
    ''' </summary>
    Public Function IsItemStamp(ByVal ItemStamp As String, ByVal VesselsConnectionString As String) As Boolean
        Dim bRes As Boolean = False
        For i As Integer = 0 To Me.Count - 1
            If Me.Item(i).ItemStamp = ItemStamp Then
                bRes = True
                Exit For
            End If
        Next
        Return bRes
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Each method closes its own connection, so the list holds no open connection and
        ' disposing only sets the flag.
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
