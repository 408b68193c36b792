' Loads fuel delivery operations (OperationKind "D") from DRFuelOperation into FuelsDeliveries,
' building one clsDRFuelDelivery per row from its ItemStamp. The first constructor and Load select
' rows by DRItemItemStamp, and the second constructor selects them by an inclusive date range. The
' first constructor keys the list by ItemStamp, while the other two key it by a running row
' counter passed through NumExtender. DisposeMe disposes every loaded delivery and then drops the
' list.
Imports System.Data.SqlClient
Imports System.Security.Cryptography.MD5
Imports System.Net.Mail
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.XtraMessageBox
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors.Controls

Public Class clsDRFuelsDeliveries
    Implements IDisposable

    Private _ConnectionString As String
    Private _DRItemItemStamp As String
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
    ''' SortedList orders entries by key string and rejects a duplicate key. Add then throws, the
    ''' catch shows a message box, and the list keeps only the rows loaded before the duplicate.
    ''' </summary>
    Public FuelsDeliveries As New SortedList(Of String, clsDRFuelDelivery)
    ''' <summary>
    ''' LoadDeleted set to True also returns rows flagged IsDeleted.
    ''' </summary>
    Public Sub New(nDRItemItemStamp As String, VesselConnectionString As String, Optional LoadDeleted As Boolean = False)
        _ConnectionString = VesselConnectionString

        _DRItemItemStamp = nDRItemItemStamp

        FuelsDeliveries.Clear()
        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim query As String = ""
            Select Case LoadDeleted
                Case False
                    query = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='D' AND IsDeleted='False'"
                Case True
                    query = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='D'"
            End Select
            Dim command As New SqlCommand(query, connection)
            command.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
            Try
                connection.Open()
                Dim sdr As SqlDataReader = command.ExecuteReader()
                ' Reading the first row before the loop gives the same result as a plain while
                ' loop; no rows leave the list empty.
                If sdr.Read() Then
                    ' Keying by ItemStamp orders the list by stamp text rather than by read order.
                    FuelsDeliveries.Add(sdr.Item("ItemStamp").ToString(), New clsDRFuelDelivery(sdr.Item("ItemStamp").ToString(), _ConnectionString, False))
                    While sdr.Read()
                        FuelsDeliveries.Add(sdr.Item("ItemStamp").ToString(), New clsDRFuelDelivery(sdr.Item("ItemStamp").ToString(), _ConnectionString, False))
                    End While
                End If
                sdr.Close()
                connection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Disposing in Finally releases the connection whether or not the read failed.
                connection.Dispose()
            End Try
        End If
    End Sub
    Public Sub New(DateBegin As Date, DateEnd As Date, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString

        FuelsDeliveries.Clear()
        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            Dim query As String = ""
            ' BETWEEN includes both end dates; rows come sorted by FuelName and then by date, and
            ' the counter keys keep that read order.
            query = "SELECT * FROM DRFuelOperation WHERE OperationDate BETWEEN @DateBegin AND @DateEnd AND OperationKind='D' AND IsDeleted='False' ORDER BY FuelName, OperationDate ASC"
            Dim command As New SqlCommand(query, connection)
            command.Parameters.AddWithValue("@DateBegin", DateBegin)
            command.Parameters.AddWithValue("@DateEnd", DateEnd)
            Try
                connection.Open()
                Dim sdr As SqlDataReader = command.ExecuteReader()
                Dim i As Integer = 0
                If sdr.Read() Then
                    i += 1
                    ' The key comes from the 1-based counter i rather than from the stamp, so the
                    ' first row uses i = 1.
                    FuelsDeliveries.Add(NumExtender(i.ToString(), 10), New clsDRFuelDelivery(sdr.Item("ItemStamp").ToString(), _ConnectionString, False))
                    While sdr.Read()
                        i += 1
                        FuelsDeliveries.Add(NumExtender(i.ToString(), 10), New clsDRFuelDelivery(sdr.Item("ItemStamp").ToString(), _ConnectionString, False))
                    End While
                End If
                sdr.Close()
                connection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connection.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Unlike the first constructor, Load always excludes deleted rows and keys by counter.
    ''' Clearing first means each call replaces the previous contents.
    ''' </summary>
    Public Sub Load(DRItemItemStamp As String, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString

        _DRItemItemStamp = DRItemItemStamp

        FuelsDeliveries.Clear()
        If _ConnectionString <> "" Then
            Dim connection As New SqlConnection(_ConnectionString)
            ' Without an ORDER BY, the counter keys follow whatever row order the server returns.
            Dim query As String = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='D' AND IsDeleted='False'"

            Dim command As New SqlCommand(query, connection)
            command.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
            Try
                connection.Open()
                Dim sdr As SqlDataReader = command.ExecuteReader()
                Dim i As Integer = 0
                If sdr.Read() Then
                    i += 1
                    FuelsDeliveries.Add(NumExtender(i.ToString(), 10), New clsDRFuelDelivery(sdr.Item("ItemStamp").ToString(), _ConnectionString, False))
                    While sdr.Read()
                        i += 1
                        FuelsDeliveries.Add(NumExtender(i.ToString(), 10), New clsDRFuelDelivery(sdr.Item("ItemStamp").ToString(), _ConnectionString, False))
                    End While
                End If
                sdr.Close()
                connection.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                connection.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Disposes each delivery from last to first, then sets the list to Nothing, so a later Load or
    ''' any access to FuelsDeliveries raises a NullReferenceException.
    ''' </summary>
    Public Sub DisposeMe()
        For i As Integer = FuelsDeliveries.Count - 1 To 0 Step -1
            FuelsDeliveries.ElementAt(i).Value.Dispose()
        Next
        FuelsDeliveries = Nothing
        Me.Dispose()
    End Sub
    Private disposedValue As Boolean

    ''' <summary>
    ''' Nothing is released here; only the flag is set.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then

        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
