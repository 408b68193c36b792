' Loads stoppage records from the DRStoppages table into a sorted list keyed by each row's
' DRS_ItemStamp, building one clsDRStoppage per row with the same connection string. Rows are
' picked either by parent item stamp, optionally including soft-deleted rows, or by a stoppage
' date range that always excludes deleted rows. The first constructor and Load run the same query,
' so Load refills an existing instance, and every loader clears the list first. Database errors
' are shown in a message box instead of being thrown, so the caller gets back whatever rows were
' added before the failure. DisposeMe disposes each child and then drops the list.
Option Explicit On
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors


Public Class clsDRStoppages : Implements IDisposable

#Region "Class Members"
    Private _ConnectionString As String
    Private _DRItemItemStamp As String
    ''' <summary>
    ''' Keyed by DRS_ItemStamp, so a repeated stamp makes Add throw inside the loaders' Try blocks;
    ''' the error is shown and loading stops with the earlier rows kept.
    ''' </summary>
    Public DRStoppages As New SortedList(Of String, clsDRStoppage)


#End Region

#Region "Class Properties"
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

#End Region

#Region "Class Creation and Destruction"
    ''' <summary>
    ''' An empty connection string skips the query entirely and leaves the list empty, with the
    ''' stamp and connection string still stored.
    ''' </summary>
    Public Sub New(ByVal DRItemItemStamp As String, ByVal VesselConnectionString As String,
                   Optional LoadDeleted As Boolean = False)

        Dim tmpSQL As String


        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp

        DRStoppages.Clear()
        If _ConnectionString <> "" Then
            Dim DBConn As New SqlConnection(_ConnectionString)
            Dim DBCmd As SqlCommand


            tmpSQL = ""
            ' False adds the IsDeleted='False' filter, while True returns every row for the item
            ' whatever its deletion state.
            Select Case LoadDeleted
                Case False
                    tmpSQL = "SELECT * FROM DRStoppages WHERE DRS_DRItemItemStamp=@DRS_DRItemItemStamp AND IsDeleted='False'"
                Case True
                    tmpSQL = "SELECT * FROM DRStoppages WHERE DRS_DRItemItemStamp=@DRS_DRItemItemStamp"
            End Select


            DBCmd = New SqlCommand(tmpSQL, DBConn)

            DBCmd.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)

            Dim rdr As SqlDataReader = Nothing
            Try
                DBConn.Open()
                rdr = DBCmd.ExecuteReader()
                ' The first Read guards the loop, and the loop keeps adding while rows remain, so
                ' together they add every row; a query with no rows leaves the list empty.
                If rdr.Read Then
                    ' Each child gets its own item stamp and this collection's connection string,
                    ' with False as the third argument.
                    DRStoppages.Add(rdr("DRS_ItemStamp").ToString, New clsDRStoppage(rdr("DRS_ItemStamp").ToString, _ConnectionString, False))

                    Do While rdr.Read
                        DRStoppages.Add(rdr("DRS_ItemStamp").ToString, New clsDRStoppage(rdr("DRS_ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If

                rdr.Close()
                DBConn.Close()

            Catch ex As Exception
                ' Any failure in opening, reading or adding is caught here and displayed, so the
                ' constructor still returns normally.
                XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                ' Runs after both success and failure, so the reader and connection are closed
                ' even when an exception skipped the closes above; closing an already closed
                ' SqlClient connection does nothing.
                If rdr IsNot Nothing Then rdr.Close()
                DBConn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' DRItemItemStamp is not set here and stays Nothing, so only the stoppage date decides which
    ''' rows load.
    ''' </summary>
    Public Sub New(ByVal DateBegin As Date, ByVal DateEnd As DateTime, ByVal VesselConnectionString As String)

        Dim tmpSQL As String

        _ConnectionString = VesselConnectionString
        DRStoppages.Clear()
        If _ConnectionString <> "" Then
            Dim DBConn As New SqlConnection(_ConnectionString)
            Dim DBCmd As SqlCommand

            tmpSQL = ""

            ' BETWEEN includes both ends, so rows dated exactly DateBegin or DateEnd are loaded,
            ' and deleted rows are always left out.
            tmpSQL = "SELECT * FROM DRStoppages WHERE DRS_StoppageDate BETWEEN @DRS_DateBegin AND @DRS_DateEnd AND IsDeleted='False'"
            DBCmd = New SqlCommand(tmpSQL, DBConn)

            DBCmd.Parameters.AddWithValue("@DRS_DateBegin", DateBegin)
            DBCmd.Parameters.AddWithValue("@DRS_DateEnd", DateEnd)
            Dim rdr As SqlDataReader = Nothing
            Try
                DBConn.Open()
                rdr = DBCmd.ExecuteReader()
                If rdr.Read Then
                    DRStoppages.Add(rdr("DRS_ItemStamp").ToString, New clsDRStoppage(rdr("DRS_ItemStamp").ToString, _ConnectionString, False))
                    Do While rdr.Read
                        DRStoppages.Add(rdr("DRS_ItemStamp").ToString, New clsDRStoppage(rdr("DRS_ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If

                rdr.Close()
                DBConn.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                If rdr IsNot Nothing Then rdr.Close()
                DBConn.Close()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Repeats the first constructor's query on an existing instance, replacing the stored stamp
    ''' and connection string and emptying the list before reading.
    ''' </summary>
    Public Sub Load(ByVal DRItemItemStamp As String, ByVal VesselConnectionString As String,
                    Optional LoadDeleted As Boolean = False)

        Dim tmpSQL As String


        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp

        DRStoppages.Clear()
        If _ConnectionString <> "" Then
            Dim DBConn As New SqlConnection(_ConnectionString)
            Dim DBCmd As SqlCommand


            tmpSQL = ""
            Select Case LoadDeleted
                Case False
                    tmpSQL = "SELECT * FROM DRStoppages WHERE DRS_DRItemItemStamp=@DRS_DRItemItemStamp AND IsDeleted='False'"
                Case True
                    tmpSQL = "SELECT * FROM DRStoppages WHERE DRS_DRItemItemStamp=@DRS_DRItemItemStamp"
            End Select


            DBCmd = New SqlCommand(tmpSQL, DBConn)

            DBCmd.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)

            Dim rdr As SqlDataReader = Nothing
            Try
                DBConn.Open()
                rdr = DBCmd.ExecuteReader()
                If rdr.Read Then
                    DRStoppages.Add(rdr("DRS_ItemStamp").ToString, New clsDRStoppage(rdr("DRS_ItemStamp").ToString, _ConnectionString, False))

                    Do While rdr.Read
                        DRStoppages.Add(rdr("DRS_ItemStamp").ToString, New clsDRStoppage(rdr("DRS_ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If

                rdr.Close()
                DBConn.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                If rdr IsNot Nothing Then rdr.Close()
                DBConn.Close()
            End Try
        End If
    End Sub


#End Region

#Region "Class Methods"
    ''' <summary>
    ''' Must be the last call on the instance, because DRStoppages becomes Nothing and a later Load
    ''' would fail at DRStoppages.Clear.
    ''' </summary>
    Public Sub DisposeMe()

        ' Walks from the last index down to 0, calling Dispose on every child before the list is
        ' released.
        For xR = DRStoppages.Count - 1 To 0 Step -1
            DRStoppages.ElementAt(xR).Value.Dispose()
        Next
        DRStoppages = Nothing
        ' Only sets the disposed flag, since Dispose(disposing) releases nothing itself.
        Me.Dispose()
    End Sub

#End Region



#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so the only effect of any Dispose call is setting the
        ' flag below.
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
