' Loads audit entries from the MALogItems table into a bindable list of clsMALogItemItem. The four
' constructors differ only in their filter: all rows, one item stamp, an item stamp with a value
' type, or a date range with optional sets of value types and user positions. Every query sorts by
' item number ascending and then newest entry first, and every row is mapped onto the same
' thirteen item properties. An empty connection string leaves the list empty. A database error is
' shown in a message box and leaves any rows already read in the list.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class clsMALogItemItemList
    Inherits System.ComponentModel.BindingList(Of clsMALogItemItem)
    Implements IDisposable

    Dim myItem As clsMALogItemItem
    ' Flag to detect redundant calls when disposing.
    Private disposedValue As Boolean = False        ' To detect redundant calls.
    ''' <summary>
    ''' Loads every log entry with no filter. This can be the whole table.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            ' Within one item number, entries are listed newest first. For example, entries for
            ' item 5 made at 09:00 and 14:00 appear as 14:00, then 09:00.
            Dim Query As String = "SELECT * FROM MALogItems ORDER BY MAI_ItemNumber ASC, MAI_DateTime DESC"
            Dim Command As New SqlCommand(Query, Connection)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                While Reader.Read()
                    ' Each entry receives the list's connection string, so it can reach the same
                    ' database.
                    Dim aItem As New clsMALogItemItem(DatabaseConnectionString)
                    aItem.ItemItemStamp = Reader.Item("MAI_ItemItemStamp").ToString
                    aItem.ItemType = Reader.Item("MAI_ItemType").ToString
                    aItem.ItemNumber = Reader.Item("MAI_ItemNumber").ToString
                    aItem.ItemTitle = Reader.Item("MAI_ItemTitle").ToString
                    ' DateTime is the one column assigned without ToString, so the property
                    ' receives the reader's date value rather than text.
                    aItem.DateTime = Reader.Item("MAI_DateTime")
                    aItem.Operation = Reader.Item("MAI_Operation").ToString
                    aItem.LogUserName = Reader.Item("MAI_LogUserName").ToString
                    aItem.LogUserPosition = Reader.Item("MAI_LogUserPosition").ToString
                    aItem.ValueType = Reader.Item("MAI_ValueType").ToString
                    aItem.FromValue = Reader.Item("MAI_FromValue").ToString
                    aItem.ToValue = Reader.Item("MAI_ToValue").ToString
                    aItem.LogPicture = Reader.Item("MAI_LogPicture").ToString
                    aItem.DongleNumber = Reader.Item("MAI_DongleNumber").ToString
                    Me.Add(aItem)
                End While
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "clsMALogItemItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Loads only the entries whose MAI_ItemItemStamp equals the given stamp. The stamp is passed
    ''' as a parameter, so it is never placed into the SQL text.
    ''' </summary>
    Public Sub New(ByVal ItemItemStamp As String, ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            ' The order matches the unfiltered constructor, so views built from either list sort
            ' entries the same way.
            Dim Query As String = "SELECT * FROM MALogItems WHERE MAI_ItemItemStamp=@MAI_ItemItemStamp ORDER BY MAI_ItemNumber ASC, MAI_DateTime DESC"
            Dim Command As New SqlCommand(Query, Connection)
            Command.Parameters.AddWithValue("@MAI_ItemItemStamp", ItemItemStamp)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                While Reader.Read()
                    Dim aItem As New clsMALogItemItem(DatabaseConnectionString)
                    aItem.ItemItemStamp = Reader.Item("MAI_ItemItemStamp").ToString
                    aItem.ItemType = Reader.Item("MAI_ItemType").ToString
                    aItem.ItemNumber = Reader.Item("MAI_ItemNumber").ToString
                    aItem.ItemTitle = Reader.Item("MAI_ItemTitle").ToString
                    aItem.DateTime = Reader.Item("MAI_DateTime")
                    aItem.Operation = Reader.Item("MAI_Operation").ToString
                    aItem.LogUserName = Reader.Item("MAI_LogUserName").ToString
                    aItem.LogUserPosition = Reader.Item("MAI_LogUserPosition").ToString
                    aItem.ValueType = Reader.Item("MAI_ValueType").ToString
                    aItem.FromValue = Reader.Item("MAI_FromValue").ToString
                    aItem.ToValue = Reader.Item("MAI_ToValue").ToString
                    aItem.LogPicture = Reader.Item("MAI_LogPicture").ToString
                    aItem.DongleNumber = Reader.Item("MAI_DongleNumber").ToString
                    Me.Add(aItem)
                End While
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "clsMALogItemItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Both conditions must hold: an entry is loaded only if its stamp and its value type both
    ''' equal the arguments.
    ''' </summary>
    Public Sub New(ByVal ItemItemStamp As String, ByVal ValueType As String, ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            Dim Query As String = "SELECT * FROM MALogItems WHERE MAI_ItemItemStamp=@MAI_ItemItemStamp AND MAI_ValueType=@MAI_ValueType ORDER BY MAI_ItemNumber ASC, MAI_DateTime DESC"
            Dim Command As New SqlCommand(Query, Connection)
            Command.Parameters.AddWithValue("@MAI_ItemItemStamp", ItemItemStamp)
            Command.Parameters.AddWithValue("@MAI_ValueType", ValueType)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                While Reader.Read()
                    Dim aItem As New clsMALogItemItem(DatabaseConnectionString)
                    aItem.ItemItemStamp = Reader.Item("MAI_ItemItemStamp").ToString
                    aItem.ItemType = Reader.Item("MAI_ItemType").ToString
                    aItem.ItemNumber = Reader.Item("MAI_ItemNumber").ToString
                    aItem.ItemTitle = Reader.Item("MAI_ItemTitle").ToString
                    aItem.DateTime = Reader.Item("MAI_DateTime")
                    aItem.Operation = Reader.Item("MAI_Operation").ToString
                    aItem.LogUserName = Reader.Item("MAI_LogUserName").ToString
                    aItem.LogUserPosition = Reader.Item("MAI_LogUserPosition").ToString
                    aItem.ValueType = Reader.Item("MAI_ValueType").ToString
                    aItem.FromValue = Reader.Item("MAI_FromValue").ToString
                    aItem.ToValue = Reader.Item("MAI_ToValue").ToString
                    aItem.LogPicture = Reader.Item("MAI_LogPicture").ToString
                    aItem.DongleNumber = Reader.Item("MAI_DongleNumber").ToString
                    Me.Add(aItem)
                End While
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "clsMALogItemItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Builds the WHERE clause at run time from the two lists. Both lists are read before the Try,
    ''' so if either is Nothing, the exception reaches the caller instead of the message box. An
    ''' empty list adds no condition, so every value type or position passes.
    ''' </summary>
    Public Sub New(ByVal ValueType As ArrayList, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal SelectedPositions As ArrayList, ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            Dim Query As String = "SELECT * FROM MALogItems WHERE MAI_DateTime >= @DateFrom AND MAI_DateTime < @DateTo"
            Dim ValueTypeString As String = ""
            Dim SelectedPositionsString As String = ""
            Dim FirstCommand As Boolean = True
            ' For two value types, this appends " AND (MAI_ValueType=@MAI_ValueType0 OR
            ' MAI_ValueType=@MAI_ValueType1)". The parentheses keep the OR terms inside the AND
            ' with the date range. Without them, a match on a later value type would skip the date
            ' check.
            If ValueType.Count <> 0 Then
                For i As Integer = 0 To ValueType.Count - 1
                    If FirstCommand Then
                        ValueTypeString += " AND (MAI_ValueType=@MAI_ValueType" & i.ToString
                        FirstCommand = False
                    Else
                        ValueTypeString += " OR MAI_ValueType=@MAI_ValueType" & i.ToString
                    End If
                Next
                ValueTypeString += ")"
                Query += ValueTypeString
            End If
            ' Works like the value-type clause. For positions A and B, it appends " AND
            ' (MAI_LogUserPosition=@MAI_LogUserPosition0 OR
            ' MAI_LogUserPosition=@MAI_LogUserPosition1)". The opening parenthesis is written
            ' before the loop, so the first term needs no leading OR.
            If SelectedPositions.Count <> 0 Then
                Dim FirstCommand2 As Boolean = True
                SelectedPositionsString += " AND ("
                For i As Integer = 0 To SelectedPositions.Count - 1
                    If FirstCommand2 Then
                        SelectedPositionsString += "MAI_LogUserPosition=@MAI_LogUserPosition" & i.ToString
                        FirstCommand2 = False
                    Else
                        SelectedPositionsString += " OR MAI_LogUserPosition=@MAI_LogUserPosition" & i.ToString
                    End If
                Next
                SelectedPositionsString += ")"
                Query += SelectedPositionsString
            End If
            ' The ORDER BY is added last, after all WHERE conditions, because SQL requires it to
            ' follow them.
            Query += " ORDER BY MAI_ItemNumber ASC, MAI_DateTime DESC"
            Dim Command As New SqlCommand(Query, Connection)
            Command.Parameters.AddWithValue("@DateFrom", DateFrom)
            ' The lower bound is inclusive and the upper bound is exclusive. Moving the upper bound
            ' one day forward includes all entries on the DateTo day. If DateTo is day D at midnight,
            ' the bound is midnight of D+1, so an entry at D 17:30 is included. An entry stamped
            ' exactly at midnight of D+1 is not included. If DateTo carries a time of day, the
            ' bound is that same time on the next day.
            Command.Parameters.AddWithValue("@DateTo", DateTo.AddDays(1))
            ' The parameter names must use the same zero-based suffixes as the clause built above.
            ' Every name in the query text needs a matching parameter, or the command fails when
            ' executed. Each element is converted with ToString, so it is compared as text.
            For i As Integer = 0 To ValueType.Count - 1
                Command.Parameters.AddWithValue("@MAI_ValueType" & i.ToString, ValueType.Item(i).ToString)
            Next
            ' Positions are added the same way. A position whose text is empty is still added and
            ' matches only entries whose position equals that value.
            For i As Integer = 0 To SelectedPositions.Count - 1
                Command.Parameters.AddWithValue("@MAI_LogUserPosition" & i.ToString, SelectedPositions.Item(i).ToString)
            Next
            Try
                Connection.Open()
                ' The rows are mapped exactly as in the other constructors. A change to the
                ' columns must be repeated in all four constructors.
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                While Reader.Read()
                    Dim aItem As New clsMALogItemItem(DatabaseConnectionString)
                    aItem.ItemItemStamp = Reader.Item("MAI_ItemItemStamp").ToString
                    aItem.ItemType = Reader.Item("MAI_ItemType").ToString
                    aItem.ItemNumber = Reader.Item("MAI_ItemNumber").ToString
                    aItem.ItemTitle = Reader.Item("MAI_ItemTitle").ToString
                    aItem.DateTime = Reader.Item("MAI_DateTime")
                    aItem.Operation = Reader.Item("MAI_Operation").ToString
                    aItem.LogUserName = Reader.Item("MAI_LogUserName").ToString
                    aItem.LogUserPosition = Reader.Item("MAI_LogUserPosition").ToString
                    aItem.ValueType = Reader.Item("MAI_ValueType").ToString
                    aItem.FromValue = Reader.Item("MAI_FromValue").ToString
                    aItem.ToValue = Reader.Item("MAI_ToValue").ToString
                    aItem.LogPicture = Reader.Item("MAI_LogPicture").ToString
                    aItem.DongleNumber = Reader.Item("MAI_DongleNumber").ToString
                    Me.Add(aItem)
                End While
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                ' Closing here also releases the reader that was left open when the failure
                ' happened. The message box then reports the error, and the list keeps whatever
                ' rows were added before it.
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "clsMALogItemItemList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#Region "Dispose Code"
    ' This new code is added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The body of this check is empty, so disposing frees nothing. It only sets the flag, and
        ' the loaded items stay in the list.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    ' This new code is added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' This tells the garbage collector not to run a finalizer for this object, since Dispose
        ' has already been called.
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
