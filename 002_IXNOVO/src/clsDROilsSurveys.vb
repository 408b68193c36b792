''' <summary>
''' Loads survey rows ('S' operations) from the DROilOperation table and holds each one as a
''' clsDROilSurvey in the public OilsSurveys list. Rows can be selected by a DRItemItemStamp (the
''' first constructor or Load) or by an operation-date range (the second constructor). Every loader
''' opens its own SqlConnection, reads the matching ItemStamp values, and passes each one with the
''' stored connection string to a clsDROilSurvey constructor. A load error is shown in a message box
''' and not thrown, so the caller gets whatever entries were added before the failure. DisposeMe
''' disposes every held survey and then the list itself.
''' </summary>
Public Class clsDROilsSurveys
    Implements IDisposable
    Private _ConnectionString As String
    Private _DRItemItemStamp As String
    Public OilsSurveys As New SortedList(Of String, clsDROilSurvey)
    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' The list is keyed by ItemStamp, so its order follows the string order of the stamps and not
    ''' the order of the query, which has no ORDER BY. An empty connection string skips the query
    ''' and leaves OilsSurveys empty.
    ''' </summary>
    Public Sub New(DRItemItemStamp As String, VesselConnectionString As String, Optional ByVal LoadDeleted As Boolean = False)
        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp

        OilsSurveys.Clear()
        If _ConnectionString <> "" Then
            Dim strConnectionString As String = _ConnectionString
            Dim conn As New SqlClient.SqlConnection(strConnectionString)
            Dim sql As String = ""

            ' When LoadDeleted is True the IsDeleted filter is dropped, so deleted and live
            ' surveys for the item are both loaded.
            Select Case LoadDeleted
                Case True
                    sql = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='S'"
                Case False
                    sql = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='S' AND IsDeleted='False'"
            End Select

            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
            Dim reader As SqlClient.SqlDataReader = Nothing
            Try
                conn.Open()
                reader = cmd.ExecuteReader
                ' The first row is read on its own and the rest in the loop, which together visits
                ' every row once. A repeated ItemStamp makes SortedList.Add throw; the Catch then
                ' reports it and the list keeps the rows added before it.
                If reader.Read Then
                    OilsSurveys.Add(reader("ItemStamp").ToString, New clsDROilSurvey(reader("ItemStamp").ToString, _ConnectionString, False))
                    While reader.Read
                        OilsSurveys.Add(reader("ItemStamp").ToString, New clsDROilSurvey(reader("ItemStamp").ToString, _ConnectionString, False))
                    End While
                End If
                reader.Close()
                conn.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If reader IsNot Nothing Then reader.Close()
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This constructor does not set DRItemItemStamp, so that property stays Nothing for a
    ''' date-range list.
    ''' </summary>
    Public Sub New(DateBegin As Date, DateEnd As Date, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString

        OilsSurveys.Clear()
        If _ConnectionString <> "" Then
            Dim strConnectionString As String = _ConnectionString
            Dim conn As New SqlClient.SqlConnection(strConnectionString)
            Dim sql As String = ""

            ' BETWEEN includes both ends, so surveys dated exactly DateBegin or DateEnd are
            ' returned. Rows come ordered by OilName and then by date.
            sql = "SELECT * FROM DROilOperation WHERE OperationDate BETWEEN @DateBegin AND @DateEnd AND OperationKind='S' AND IsDeleted='False' ORDER BY OilName, OperationDate ASC"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@DateBegin", DateBegin)
            cmd.Parameters.AddWithValue("@DateEnd", DateEnd)
            Dim reader As SqlClient.SqlDataReader = Nothing
            Try
                conn.Open()
                reader = cmd.ExecuteReader
                ' Keys are built from a running counter starting at 1 instead of from ItemStamp.
                ' Two rows with the same stamp therefore cannot collide, and the SortedList holds
                ' the rows in query order as long as the NumExtender keys sort the same way as the
                ' counter.
                Dim indx_ As Integer = 0
                If reader.Read Then
                    indx_ += 1
                    OilsSurveys.Add(NumExtender(indx_.ToString, 10), New clsDROilSurvey(reader("ItemStamp").ToString, _ConnectionString, False))
                    While reader.Read
                        indx_ += 1
                        OilsSurveys.Add(NumExtender(indx_.ToString, 10), New clsDROilSurvey(reader("ItemStamp").ToString, _ConnectionString, False))
                    End While
                End If
                reader.Close()
                conn.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If reader IsNot Nothing Then reader.Close()
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reloads an existing instance for a new item. Unlike the first constructor it never includes
    ''' deleted rows, it sorts by OilName, and it keys entries by the counter, so code that looks
    ''' entries up by ItemStamp works only on lists built by the first constructor.
    ''' </summary>
    Public Sub Load(DRItemItemStamp As String, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp

        ' Entries from an earlier load are dropped, but they are not disposed here.
        OilsSurveys.Clear()
        If _ConnectionString <> "" Then
            Dim strConnectionString As String = _ConnectionString
            Dim conn As New SqlClient.SqlConnection(strConnectionString)
            Dim sql As String = "SELECT * FROM DROilOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='S' AND IsDeleted='False' ORDER BY OilName"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
            Dim reader As SqlClient.SqlDataReader = Nothing
            Try
                conn.Open()
                reader = cmd.ExecuteReader
                Dim indx_ As Integer = 0
                If reader.Read Then
                    indx_ += 1
                    OilsSurveys.Add(NumExtender(indx_.ToString, 10), New clsDROilSurvey(reader("ItemStamp").ToString, _ConnectionString, False))
                    While reader.Read
                        indx_ += 1
                        OilsSurveys.Add(NumExtender(indx_.ToString, 10), New clsDROilSurvey(reader("ItemStamp").ToString, _ConnectionString, False))
                    End While
                End If
                reader.Close()
                conn.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If reader IsNot Nothing Then reader.Close()
                conn.Close()
            End Try
        End If
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' Surveys are disposed from the last index down to the first. OilsSurveys is then set to
    ''' Nothing, so any later use of the list, including a second call to DisposeMe, meets Nothing.
    ''' </summary>
    Public Sub DisposeMe()
        For indx = OilsSurveys.Count - 1 To 0 Step -1
            OilsSurveys.ElementAt(indx).Value.Dispose()
        Next
        OilsSurveys = Nothing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Only the flag changes here. The held surveys are released by DisposeMe, not by Dispose.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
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
