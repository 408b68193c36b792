' Builds one graph series per selected cargo for a report, after narrowing the report's working
' date range to a chosen subrange. The constructor stores the filters and the requested dates,
' then calls procRefreshSubrangesSelected, which may replace _DateInitial and _DateFinal using
' voyage rows read from DRHeaders or month and year strings. The requested dates stay in
' datDateInitialFixed and datDateFinalFixed, and the narrowed dates are raised to the requested
' start when they fall before it. Each clsCargoGraphSerie receives both the narrowed and the
' requested dates, and the shared master and port lists.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Holds the report filters and the finished series, which callers read through CargosGraphSeries
''' once the constructor returns.
''' </summary>
Public Class clsCargosGraphReport : Implements IDisposable
    Public Property DateInitial As Date
    Public Property DateFinal As Date
    Public Property SubrangeInitial As String
    Public Property SubrangeFinal As String
    Public Property SubrangeType As String
    Public Property ConsumptionSelected As Boolean
    Public Property DeliverySelected As Boolean
    Public Property ConnectionString As String
    Public Property Grouping As String
    Public Property ResultsCompare As String

    ''' <summary>
    ''' Requested range, kept unchanged so the working dates can be raised to its start after a
    ''' subrange moves them earlier.
    ''' </summary>
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date

    Private CargosSelected As New List(Of String)
    Private SubrangesSelected As New List(Of String)
    Private MastersSelected As New List(Of String)
    Private PortsSelected As New List(Of String)

    ''' <summary>
    ''' Keyed by the cargo string, so the series are ordered by cargo name rather than by selection
    ''' order.
    ''' </summary>
    Public CargosGraphSeries As New SortedList(Of String, clsCargoGraphSerie)

    Public Sub New(ByVal CargosCollection As List(Of String), ByVal MastersCollection As List(Of String), _
                   ByVal PortsCollection As List(Of String), ByVal IsDischargingSelected As Boolean, _
                   ByVal IsLoadingSelected As Boolean, ByVal DateFrom As Date, ByVal DateTo As Date, _
                   ByVal SubrangeFrom As String, ByVal SubrangeTo As String, ByVal SubrangeType As String, _
                   ByVal Grouping As String, ByVal ResultsCompare As String, ByVal ConnectionString As String)

        CargosSelected = CargosCollection
        PortsSelected = PortsCollection
        MastersSelected = MastersCollection
        datDateInitialFixed = DateFrom
        datDateFinalFixed = DateTo
        _DateInitial = DateFrom
        _DateFinal = DateTo
        _ConsumptionSelected = IsDischargingSelected
        _DeliverySelected = IsLoadingSelected
        _SubrangeInitial = SubrangeFrom
        _SubrangeFinal = SubrangeTo
        _SubrangeType = SubrangeType
        _Grouping = Grouping
        _ResultsCompare = ResultsCompare
        _ConnectionString = ConnectionString

        ' Must run before the loop so each series is built with the narrowed working dates.
        procRefreshSubrangesSelected()

        ' An empty cargo list produces no series, and a cargo listed twice makes SortedList.Add
        ' throw on the duplicate key.
        For i = 0 To CargosSelected.Count - 1 Step 1
            Dim cargoGraphSerie As clsCargoGraphSerie = New clsCargoGraphSerie(CargosSelected(i).ToString, _DateInitial, _DateFinal, _
                                                                           datDateInitialFixed, datDateFinalFixed, _
                                                                           _Grouping, MastersSelected, PortsSelected, _
                                                                           _ResultsCompare, _ConnectionString)
            CargosGraphSeries.Add(CargosSelected(i).ToString, cargoGraphSerie)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the working dates according to SubrangeType. An empty connection string, "-none-"
    ''' or an unknown type leaves them as the constructor set them.
    ''' </summary>
    Private Sub procRefreshSubrangesSelected()
        SubrangesSelected.Clear()

        If _ConnectionString <> "" Then
            Dim sqlConnection1 As New SqlConnection(_ConnectionString)
            ' IN matches only the two given voyage numbers, not the voyages between them. Ordering
            ' by DateDREnd means the first row read supplies the start and the last row supplies
            ' the end.
            Dim sqlComm1 As String = "SELECT OwnerVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE OwnerVoyageNumber IN (@From, @To) AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim sqlComm2 As String = "SELECT ChartererVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE ChartererVoyageNumber IN (@From, @To) AND IsDeleted='False' ORDER BY DateDREnd ASC"

            Dim cmd1 As SqlCommand = New SqlCommand(sqlComm1, sqlConnection1)
            Dim cmd2 As SqlCommand = New SqlCommand(sqlComm2, sqlConnection1)

            Select Case SubrangeType
                Case "-none-"

                Case "Owner voyage numbers"
                    Try
                        cmd1.Parameters.AddWithValue("@From", _SubrangeInitial)
                        cmd1.Parameters.AddWithValue("@To", _SubrangeFinal)
                        sqlConnection1.Open()
                        ' Acts as a first-row flag: only the first row with a non-null voyage
                        ' number sets the start.
                        Dim intQueroAsignar As Integer = 1
                        Dim readerStatus As SqlDataReader = cmd1.ExecuteReader
                        Do While readerStatus.Read
                            If readerStatus("OwnerVoyageNumber") IsNot System.DBNull.Value Then
                                If intQueroAsignar = 1 Then
                                    ' HourFrom is read as "HH?mm": characters 0-1 are hours
                                    ' and 3-4 are minutes, so "07:30" on the begin date adds 7
                                    ' h 30 min. A value shorter than five characters throws,
                                    ' and the Catch below shows the message and passes it on.
                                    _DateInitial = CDate(readerStatus("DateDRBegin")).AddHours(readerStatus("HourFrom").ToString.Substring(0, 2)).AddMinutes(readerStatus("HourFrom").ToString.Substring(3, 2))
                                    intQueroAsignar = intQueroAsignar + 1
                                End If
                                ' Overwritten on every matching row, so the last row wins. For
                                ' example, rows ending on 5 and 20 March give a final date of 20
                                ' March plus that row's HourTo.
                                _DateFinal = CDate(readerStatus("DateDREnd")).AddHours(readerStatus("HourTo").ToString.Substring(0, 2)).AddMinutes(readerStatus("HourTo").ToString.Substring(3, 2))
                            End If
                        Loop
                        ' Clamp to the requested start. A final date before it is also raised to
                        ' it, which gives an empty range at that instant. If no row matches, both
                        ' dates keep their constructor values.
                        If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                            _DateInitial = datDateInitialFixed
                        End If
                        If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                            _DateFinal = datDateInitialFixed
                        End If
                        readerStatus.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        sqlConnection1.Close()
                        Throw
                    End Try

                ' Same steps as the owner case, matching on the charterer voyage number instead.
                Case "Charterer voyage numbers"
                    Try
                        cmd2.Parameters.AddWithValue("@From", _SubrangeInitial)
                        cmd2.Parameters.AddWithValue("@To", _SubrangeFinal)
                        sqlConnection1.Open()
                        Dim intQueroAsignar As Integer = 1
                        Dim readerStatus As SqlDataReader = cmd2.ExecuteReader
                        Do While readerStatus.Read
                            If readerStatus("ChartererVoyageNumber") IsNot System.DBNull.Value Then
                                If intQueroAsignar = 1 Then
                                    _DateInitial = CDate(readerStatus("DateDRBegin")).AddHours(readerStatus("HourFrom").ToString.Substring(0, 2)).AddMinutes(readerStatus("HourFrom").ToString.Substring(3, 2))
                                    intQueroAsignar = intQueroAsignar + 1
                                End If
                                _DateFinal = CDate(readerStatus("DateDREnd")).AddHours(readerStatus("HourTo").ToString.Substring(0, 2)).AddMinutes(readerStatus("HourTo").ToString.Substring(3, 2))
                            End If
                        Loop
                        If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                            _DateInitial = datDateInitialFixed
                        End If
                        If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                            _DateFinal = datDateInitialFixed
                        End If
                        readerStatus.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message.ToString, "Info", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        sqlConnection1.Close()
                        Throw
                    End Try

                Case "Months"
                    ' Expects "yyyy" then one separator, then the month from index 5 to the end.
                    ' The strings are converted to Integer implicitly. For example, "2021-03"
                    ' gives 1 March 2021, and a final "2021-02" gives 28 February 2021 through
                    ' DaysInMonth. Text that is not numeric throws, and nothing here catches it.
                    Dim dateInitial As New Date(_SubrangeInitial.Substring(0, 4), _SubrangeInitial.Substring(5, _SubrangeInitial.Length - 5), 1)
                    ' The final date is the last day of the month at midnight, so times later on
                    ' that day fall outside it.
                    Dim dateFinal As New Date(_SubrangeFinal.Substring(0, 4), _SubrangeFinal.Substring(5, _SubrangeFinal.Length - 5), Date.DaysInMonth(_SubrangeFinal.Substring(0, 4), _SubrangeFinal.Substring(5, _SubrangeFinal.Length - 5)))
                    _DateInitial = dateInitial
                    _DateFinal = dateFinal
                    If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateInitial = datDateInitialFixed
                    End If
                    If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateFinal = datDateInitialFixed
                    End If

                Case "Years"
                    ' Only the first four characters are read, so "2020" as the start and "2021"
                    ' as the end give 1 January 2020 to 31 December 2021 at midnight.
                    Dim dateInitial As New Date(_SubrangeInitial.Substring(0, 4), 1, 1)
                    Dim dateFinal As New Date(_SubrangeFinal.Substring(0, 4), 12, 31)
                    _DateInitial = dateInitial
                    _DateFinal = dateFinal
                    If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateInitial = datDateInitialFixed
                    End If
                    If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateFinal = datDateInitialFixed
                    End If
            End Select

            ' Closing a connection that was never opened (Months, Years, -none-) does nothing.
            sqlConnection1.Close()
        End If
    End Sub


#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call. Dispose releases nothing else in this class.
    ''' </summary>
    Private disposedValue As Boolean ' Pour détecter les appels redondants.

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub


    ' Ce code est ajouté par Visual Basic pour bien implémenter le modèle Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne changez pas ce code. Mettez le code de nettoyage dans Dispose(disposing As Boolean).
        Dispose(True)
        ' Tells the garbage collector that no finalizer needs to run for this object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
