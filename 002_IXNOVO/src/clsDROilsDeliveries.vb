' Loads delivery rows (OperationKind 'D') of DROilOperation into OilsDeliveries, building one
' clsDROilDelivery per row from its ItemStamp and the same connection string. Rows are chosen
' either by DR item stamp (first constructor or Load) or by an operation date range. Each loader
' clears the list first and queries nothing when the connection string is empty. On an error it
' shows the message and keeps the rows added so far. DisposeMe disposes every delivery and then
' drops the list.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class clsDROilsDeliveries
    Implements IDisposable
    Private _ConnectionString As String
    Private _DRItemItemStamp As String
    ''' <summary>
    ''' The first constructor keys entries by ItemStamp, while the date constructor and Load key
    ''' them by modCom.NumExtender of a running row counter; SortedList.Add throws on a repeated
    ''' key.
    ''' </summary>
    Public OilsDeliveries As New SortedList(Of String, clsDROilDelivery)

    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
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
    ''' Loads the deliveries of one DR item. With LoadDeleted True the IsDeleted filter is dropped,
    ''' so deleted deliveries are loaded too.
    ''' </summary>
    Sub New(DRItemItemStamp As String, VesselConnectionString As String, Optional LoadDeleted As Boolean = False)
        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp
        OilsDeliveries.Clear()
        ' An empty connection string skips the query and leaves the list empty. Nothing compares
        ' equal to "" in Visual Basic, so a Nothing connection string is skipped as well.
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim str As String = ""
            Dim rst As SqlDataReader = Nothing

            Select Case LoadDeleted
                Case True
                    str = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='D'"
                Case False
                    str = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='D' AND IsDeleted='False'"
            End Select

            Dim cmd As New SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
            Try
                cn.Open()
                rst = cmd.ExecuteReader
                ' This test consumes the first row and the loop reads the rest, so an empty result
                ' adds nothing. A duplicate ItemStamp makes Add throw, which lands in the Catch
                ' with the earlier rows kept.
                If rst.Read Then
                    OilsDeliveries.Add(rst.Item("ItemStamp").ToString, New clsDROilDelivery(rst.Item("ItemStamp").ToString, _ConnectionString, False))
                    Do While rst.Read
                        OilsDeliveries.Add(rst.Item("ItemStamp").ToString, New clsDROilDelivery(rst.Item("ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If
                rst.Close()
                cn.Close()
            Catch ex As Exception
                ' Errors are not rethrown: the constructor completes, and the caller gets whatever
                ' was loaded before the failure.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If rst IsNot Nothing Then rst.Close()
                cn.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loads non-deleted deliveries dated between DateBegin and DateEnd, with both ends included by
    ''' BETWEEN. Rows arrive ordered by OilName, then OperationDate, and the counter numbers them 1,
    ''' 2, 3 in that order before modCom.NumExtender turns each number into a key. DRItemItemStamp
    ''' stays unset.
    ''' </summary>
    Sub New(DateBegin As Date, DateEnd As Date, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        OilsDeliveries.Clear()
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim str As String = ""
            Dim rst As SqlDataReader = Nothing
            str = "SELECT * FROM DROilOperation WHERE OperationDate BETWEEN @DateBegin AND @DateEnd AND OperationKind='D' AND IsDeleted='False' ORDER BY OilName, OperationDate ASC"
            Dim cmd As New SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@DateBegin", DateBegin)
            cmd.Parameters.AddWithValue("@DateEnd", DateEnd)
            Try
                cn.Open()
                rst = cmd.ExecuteReader
                Dim counter As Integer = 0
                If rst.Read Then
                    counter += 1
                    OilsDeliveries.Add(modCom.NumExtender(counter.ToString, 10), New clsDROilDelivery(rst.Item("ItemStamp").ToString, _ConnectionString, False))
                    Do While rst.Read
                        counter += 1
                        OilsDeliveries.Add(modCom.NumExtender(counter.ToString, 10), New clsDROilDelivery(rst.Item("ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If
                rst.Close()
                cn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If rst IsNot Nothing Then rst.Close()
                cn.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Reloads the list for a DR item on an existing instance, replacing the connection string and
    ''' stamp. Unlike the first constructor, it never includes deleted rows and keys entries by
    ''' counter rather than by ItemStamp.
    ''' </summary>
    Sub Load(DRItemItemStamp As String, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp
        OilsDeliveries.Clear()
        If _ConnectionString <> "" Then
            Dim cn As New SqlConnection(_ConnectionString)
            Dim str As String = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='D' AND IsDeleted='False'"
            Dim rst As SqlDataReader = Nothing
            Dim cmd As New SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
            Try
                cn.Open()
                rst = cmd.ExecuteReader
                Dim counter As Integer = 0
                If rst.Read Then
                    counter += 1
                    OilsDeliveries.Add(modCom.NumExtender(counter.ToString, 10), New clsDROilDelivery(rst.Item("ItemStamp").ToString, _ConnectionString, False))
                    Do While rst.Read
                        counter += 1
                        OilsDeliveries.Add(modCom.NumExtender(counter.ToString, 10), New clsDROilDelivery(rst.Item("ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If
                rst.Close()
                cn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If rst IsNot Nothing Then rst.Close()
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Disposes each delivery from the last index down to the first, then sets OilsDeliveries to
    ''' Nothing, so any later use of the list throws NullReferenceException.
    ''' </summary>
    Public Sub DisposeMe()
        Dim I As Integer
        For I = OilsDeliveries.Count - 1 To 0 Step -1
            OilsDeliveries.ElementAt(I).Value.Dispose()
        Next
        OilsDeliveries = Nothing
        Dispose()
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that disposal happened; the deliveries themselves are disposed by
        ' DisposeMe, not here.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
