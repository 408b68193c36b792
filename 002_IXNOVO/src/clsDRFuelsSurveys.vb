' Loads fuel survey records, which are DRFuelOperation rows of kind 'S', into a sorted collection
' of survey objects, either for one DR item or for a date range. The DR-item constructor keys
' entries by ItemStamp. The date-range constructor and Load key them by a running row counter
' passed through NumExtender, so what a key means depends on how the list was filled. Every path
' opens its own connection, reads rows with one SqlDataReader, gives each child the same
' connection string, and shows any failure in a message box.
Imports System.Data.SqlClient

Public Class clsDRFuelsSurveys
    Implements IDisposable

    Private _ConnectionString As String

    Private _DRItemItemStamp As String

#Region "---------------------------------------------------------------->>> PROPERTIES"
    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Keyed by ItemStamp when filled by the first constructor, and by the NumExtender row counter
    ''' when filled by the date-range constructor or Load.
    ''' </summary>
    Public FuelsSurveys As New SortedList(Of String, clsDRFuelSurvey)

    ''' <summary>
    ''' Child surveys receive only their ItemStamp, the connection string and False.
    ''' </summary>
    Public Sub New(DRItemItemStamp As String, VesselConnectionString As String, Optional ByVal LoadDeleted As Boolean = False)
        Me._ConnectionString = VesselConnectionString
        Me._DRItemItemStamp = DRItemItemStamp

        FuelsSurveys.Clear()

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim Connection As New SqlConnection(ConnectionString)

            Dim SQLString As String = ""

            ' Case 0 is taken for the default False and excludes rows flagged deleted; the Case 1
            ' query has no IsDeleted filter.
            Select Case LoadDeleted
                Case 0
                    SQLString = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='S' AND IsDeleted='False'"
                Case 1
                    SQLString = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='S'"
            End Select

            Dim Command As New SqlCommand(SQLString, Connection)
            Command.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
            Try
                Connection.Open()

                Dim SQLReader As SqlDataReader
                SQLReader = Command.ExecuteReader()
                ' First row here, the rest in the loop. A duplicate ItemStamp would make Add
                ' throw, and the Catch stops loading with earlier entries kept.
                If SQLReader.Read = True Then
                    FuelsSurveys.Add(SQLReader("ItemStamp").ToString, New clsDRFuelSurvey(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Do While SQLReader.Read
                        FuelsSurveys.Add(SQLReader("ItemStamp").ToString, New clsDRFuelSurvey(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Loop
                End If
                SQLReader.Close()
                Connection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Connection.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Covers surveys of all DR items in the range, so _DRItemItemStamp is left unset.
    ''' </summary>
    Public Sub New(DateBegin As Date, DateEnd As Date, VesselConnectionString As String)
        Me._ConnectionString = VesselConnectionString
        FuelsSurveys.Clear()

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim Connection As New SqlConnection(ConnectionString)

            Dim SQLString As String = ""

            ' BETWEEN includes both ends, so a DateEnd at midnight leaves out surveys later that
            ' day. The ORDER BY means counter 1 is the earliest survey of the first fuel name.
            SQLString = "SELECT * FROM DRFuelOperation WHERE OperationDate BETWEEN @DateBegin AND @DateEnd AND OperationKind='S' AND IsDeleted='False' ORDER BY FuelName, OperationDate ASC"

            Dim Command As New SqlCommand(SQLString, Connection)
            Command.Parameters.AddWithValue("@DateBegin", DateBegin)
            Command.Parameters.AddWithValue("@DateEnd", DateEnd)
            Try
                Connection.Open()

                Dim SQLReader As SqlDataReader
                SQLReader = Command.ExecuteReader()
                ' Incremented before each Add, so the keys come from 1, 2, 3 and so on; three rows
                ' give NumExtender("1", 10) through NumExtender("3", 10).
                Dim Cntr As Integer = 0
                If SQLReader.Read = True Then
                    Cntr += 1
                    FuelsSurveys.Add(NumExtender(Cntr.ToString, 10), New clsDRFuelSurvey(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Do While SQLReader.Read
                        Cntr += 1
                        FuelsSurveys.Add(NumExtender(Cntr.ToString, 10), New clsDRFuelSurvey(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Loop
                End If
                SQLReader.Close()
                Connection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Connection.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Refills an existing instance. It replaces the stamp and connection string, clears the list,
    ''' and always excludes deleted rows. Unlike the DR-item constructor, it keys entries by the row
    ''' counter.
    ''' </summary>
    Public Sub Load(DRItemItemStamp As String, VesselConnectionString As String)
        Me._ConnectionString = VesselConnectionString
        Me._DRItemItemStamp = DRItemItemStamp
        FuelsSurveys.Clear()

        If Me._ConnectionString <> "" Then
            Dim ConnectionString As String = Me._ConnectionString
            Dim Connection As New SqlConnection(ConnectionString)

            Dim SQLString As String = "SELECT * FROM DRFuelOperation WHERE DRItemItemStamp=@DRItemItemStamp AND OperationKind='S' AND IsDeleted='False'"

            Dim Command As New SqlCommand(SQLString, Connection)
            Command.Parameters.AddWithValue("@DRItemItemStamp", Me._DRItemItemStamp)
            Try
                Connection.Open()

                Dim SQLReader As SqlDataReader
                SQLReader = Command.ExecuteReader()
                ' Restarts at 1 on every call. The query has no ORDER BY, so counter order follows
                ' whatever row order the server returns.
                Dim Cntr As Integer = 0
                If SQLReader.Read = True Then
                    Cntr += 1
                    FuelsSurveys.Add(NumExtender(Cntr.ToString, 10), New clsDRFuelSurvey(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Do While SQLReader.Read
                        Cntr += 1
                        FuelsSurveys.Add(NumExtender(Cntr.ToString, 10), New clsDRFuelSurvey(SQLReader("ItemStamp").ToString, Me._ConnectionString, False))
                    Loop
                End If
                SQLReader.Close()
                Connection.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Connection.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Disposes every survey from last to first and sets the list to Nothing; the instance cannot
    ''' be reused or reloaded afterwards.
    ''' </summary>
    Public Sub DisposeMe()
        For Cntr As Integer = FuelsSurveys.Count - 1 To 0 Step -1
            FuelsSurveys.ElementAt(Cntr).Value.Dispose()
        Next
        FuelsSurveys = Nothing
        Me.Dispose()
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records the flag; the surveys are released only by DisposeMe.
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
