' Narrows a report date range to a chosen subrange (owner voyage numbers, charterer voyage
' numbers, months or years) and passes it to a graph series. The constructor stores the vessel,
' masters, dates and options, then refreshes the range from the subrange. Only after that does it
' build the series, handing over both the narrowed dates and the fixed dates from the caller. For
' the voyage subranges, the dates come from DRHeaders rows in a SQL Server database.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Linq
Imports DevExpress.XtraEditors

Public Class clsEEOIGraphReport
    Implements IDisposable
    Public Property DateInitial As Date
    Public Property DateFinal As Date
    Public Property ConnectionString As String
    Public Property SubrangeInitial As String
    Public Property SubrangeFinal As String
    Public Property SubrangeType As String
    Public Property Grouping As String
    Public Property ResultsCompare As String

    ''' <summary>
    ''' Keeps the caller's original start so the refresh can compare against it after DateInitial
    ''' and DateFinal have been overwritten.
    ''' </summary>
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date
    Private Vessel As clsVessel
    Private FuelsUsed As New List(Of String)
    Private SubrangesSelected As New List(Of String)
    Private MastersSelected As New List(Of String)
    Public EEOIGraphSeries As clsEEOIGraphSerie

    ''' <summary>
    ''' The refresh must run before the series is created, since the series reads DateInitial and
    ''' DateFinal at construction.
    ''' </summary>
    Sub New(ByRef refVessel As clsVessel, ByVal FuelsUsed As List(Of String), MastersCollection As List(Of String), ByVal DateFrom As Date, ByVal DateTo As Date, ByVal SubrangeFrom As String, ByVal SubrangeTo As String, ByVal SubrangeType As String, Grouping As String, ByVal ResultsCompare As String, ByVal ConnectionString As String)
        Vessel = refVessel
        FuelsUsed = FuelsUsed
        MastersSelected = MastersCollection
        datDateInitialFixed = DateFrom
        datDateFinalFixed = DateTo
        DateInitial = DateFrom
        DateFinal = DateTo
        Me.SubrangeInitial = SubrangeFrom
        Me.SubrangeFinal = SubrangeTo
        Me.SubrangeType = SubrangeType
        Me.Grouping = Grouping
        Me.ResultsCompare = ResultsCompare
        Me.ConnectionString = ConnectionString

        procRefreshSubrangesSelected()

        EEOIGraphSeries = New clsEEOIGraphSerie(Vessel, FuelsUsed, DateInitial, DateFinal, datDateInitialFixed, datDateFinalFixed, Me.Grouping, MastersCollection, Me.ResultsCompare, Me.ConnectionString)

    End Sub

    ''' <summary>
    ''' With an empty connection string it returns before the Select, so even the Months and Years
    ''' cases leave the constructor dates unchanged.
    ''' </summary>
    Private Sub procRefreshSubrangesSelected()
        SubrangesSelected.Clear()
        If ConnectionString = "" Then Exit Sub
        Dim ConnectionDB As New SqlConnection(ConnectionString)
        ' IN matches rows whose voyage number equals either endpoint exactly, not voyages in
        ' between. Ordering by DateDREnd makes the first row the earliest and the last row the
        ' latest.
        Dim strSQL As String = "SELECT OwnerVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE OwnerVoyageNumber IN (@From, @To) AND IsDeleted='False' ORDER BY DateDREnd ASC"
        Dim strSQLcp As String = "SELECT ChartererVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE ChartererVoyageNumber IN (@From, @To) AND IsDeleted='False' ORDER BY DateDREnd ASC"

        Dim cmdVoyages As New SqlCommand(strSQL, ConnectionDB)
        Dim cmdVoyagesCP As New SqlCommand(strSQLcp, ConnectionDB)
        ' "-none-" and any unlisted value leave the dates as given by the caller.
        Select Case SubrangeType
            Case "-none-"

            Case "Owner voyage numbers"
                Try
                    cmdVoyages.Parameters.AddWithValue("@From", SubrangeInitial)
                    cmdVoyages.Parameters.AddWithValue("@To", SubrangeFinal)
                    ConnectionDB.Open()
                    ' i flags the first non-null row, so only that row sets DateInitial, while
                    ' every later row overwrites DateFinal.
                    Dim i As Integer = 1
                    Dim dtrVoyages As SqlDataReader = cmdVoyages.ExecuteReader
                    Do While dtrVoyages.Read
                        If dtrVoyages("OwnerVoyageNumber") IsNot DBNull.Value Then
                            If i = 1 Then
                                ' HourFrom text is split as two hour digits, a separator, then two
                                ' minute digits; "08:30" adds 8 hours and 30 minutes to the day.
                                DateInitial = CDate(dtrVoyages("DateDRBegin")).AddHours(dtrVoyages("HourFrom").ToString.Substring(0, 2)).AddMinutes(dtrVoyages("HourFrom").ToString.Substring(3, 2))
                                i += 1
                            End If
                            DateFinal = CDate(dtrVoyages("DateDREnd")).AddHours(dtrVoyages("HourTo").ToString.Substring(0, 2)).AddMinutes(dtrVoyages("HourTo").ToString.Substring(3, 2))
                        End If
                    Loop
                    ' Raises DateInitial to the fixed start when the voyage began earlier.
                    ' DateFinal is likewise raised to the fixed start, so a range ending before it
                    ' collapses to that point.
                    If DateInitial.ToBinary < datDateInitialFixed.ToBinary Then DateInitial = datDateInitialFixed
                    If DateFinal.ToBinary < datDateInitialFixed.ToBinary Then DateFinal = datDateInitialFixed
                    dtrVoyages.Close()
                Catch ex As Exception
                    ' The error is shown and passed on to the caller, so no series is built on a
                    ' half-read range.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ConnectionDB.Close()
                    Throw
                End Try
            Case "Charterer voyage numbers"
                Try
                    cmdVoyagesCP.Parameters.AddWithValue("@From", SubrangeInitial)
                    cmdVoyagesCP.Parameters.AddWithValue("@To", SubrangeFinal)
                    ConnectionDB.Open()
                    Dim i As Integer = 1
                    Dim dtrVoyages As SqlDataReader = cmdVoyagesCP.ExecuteReader
                    Do While dtrVoyages.Read
                        ' Same reading as the owner case, but keyed on the charterer voyage number
                        ' column.
                        If dtrVoyages("ChartererVoyageNumber") IsNot DBNull.Value Then
                            If i = 1 Then
                                DateInitial = CDate(dtrVoyages("DateDRBegin")).AddHours(dtrVoyages("HourFrom").ToString.Substring(0, 2)).AddMinutes(dtrVoyages("HourFrom").ToString.Substring(3, 2))
                                i += 1
                            End If
                            DateFinal = CDate(dtrVoyages("DateDREnd")).AddHours(dtrVoyages("HourTo").ToString.Substring(0, 2)).AddMinutes(dtrVoyages("HourTo").ToString.Substring(3, 2))
                        End If
                    Loop
                    If DateInitial.ToBinary < datDateInitialFixed.ToBinary Then DateInitial = datDateInitialFixed
                    If DateFinal.ToBinary < datDateInitialFixed.ToBinary Then DateFinal = datDateInitialFixed
                    dtrVoyages.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ConnectionDB.Close()
                    Throw
                End Try
            Case "Months"
                ' The year is read from the first four characters and the month from everything
                ' after the fifth, so the month may have one or two digits.
                Dim dateMonthInitial As New Date(Me.SubrangeInitial.Substring(0, 4), Me.SubrangeInitial.Substring(5, Me.SubrangeInitial.Length - 5), 1)
                ' DaysInMonth sets the range end to the final month's last day, for example 29 for
                ' February in a leap year.
                Dim dateMonthFinal As New Date(Me.SubrangeFinal.Substring(0, 4), Me.SubrangeFinal.Substring(5, Me.SubrangeFinal.Length - 5), Date.DaysInMonth(CInt(Me.SubrangeFinal.Substring(0, 4)), CInt(Me.SubrangeFinal.Substring(5, Me.SubrangeFinal.Length - 5))))
                DateInitial = dateMonthInitial
                DateFinal = dateMonthFinal
                If DateInitial.ToBinary < datDateInitialFixed.ToBinary Then DateInitial = datDateInitialFixed
                If DateFinal.ToBinary < datDateInitialFixed.ToBinary Then DateFinal = datDateInitialFixed
            Case "Years"
                ' Only the first four characters are read, giving 1 January of the start year
                ' through 31 December of the end year.
                Dim dateYearInitial As New Date(Me.SubrangeInitial.Substring(0, 4), 1, 1)
                Dim dateYearFinal As New Date(Me.SubrangeFinal.Substring(0, 4), 12, 31)
                DateInitial = dateYearInitial
                DateFinal = dateYearFinal
                If DateInitial.ToBinary < datDateInitialFixed.ToBinary Then DateInitial = datDateInitialFixed
                If DateFinal.ToBinary < datDateInitialFixed.ToBinary Then DateFinal = datDateInitialFixed

        End Select
        ' Reached on every path that does not throw. In the Months, Years and -none- cases the
        ' connection was never opened.
        ConnectionDB.Close()

    End Sub


#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose has run, so repeated calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            ' No managed resources are released here; the class holds no open connection between
            ' calls.
            If disposing Then

            End If
        End If
        Me.disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Dispose already did the cleanup, so the finalizer is skipped.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
