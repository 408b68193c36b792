' Builds the per-oil graph series for a report. The constructor stores the chosen oils, masters,
' date range, grouping, comparison mode and connection string. It then narrows the working date
' range from the chosen subrange and creates one clsOilGraphSerie per oil. The subrange is
' resolved either by reading voyage report headers from SQL Server or by turning month or year
' text into calendar bounds. Each series receives both the narrowed range and the originally
' requested range, and is stored in OilsGraphSeries under its oil name, so the series are ordered
' by name.
Option Explicit On

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsOilsGraphReport
    Implements IDisposable

#Region "Variables"
    ''' <summary>
    ''' Working range. It starts as the requested range and may be overwritten by
    ''' procRefreshSubrangesSelected before the series are built.
    ''' </summary>
    Private _DateInitial As DateTime
    Private _DateFinal As DateTime
    Private _ConnectionString As String

    ''' <summary>
    ''' The setters only store the value. OilsGraphSeries is filled once in the constructor, so
    ''' changing any property afterwards does not alter series that already exist.
    ''' </summary>
    Public Property DateInitial() As DateTime
        Get
            Return _DateInitial
        End Get
        Set(value As DateTime)
            _DateInitial = value
        End Set
    End Property

    Public Property DateFinal() As DateTime
        Get
            Return _DateFinal
        End Get
        Set(value As DateTime)
            _DateFinal = value
        End Set
    End Property


    ''' <summary>
    ''' How these texts are read depends on _SubrangeType: as voyage numbers matched in the
    ''' database, as year-and-month text, or as year text.
    ''' </summary>
    Private _SubrangeInitial As String
    Private _SubrangeFinal As String
    Private _SubrangeType As String

    Private _ConsumptionSelected As Boolean
    Private _DeliverySelected As Boolean

    Private _Grouping As String


    ''' <summary>
    ''' Handed unchanged to every clsOilGraphSerie.
    ''' </summary>
    Private _ResultsCompare As String

    Public Property SubrangeInitial() As String
        Get
            Return _SubrangeInitial
        End Get
        Set(value As String)
            _SubrangeInitial = value
        End Set
    End Property

    Public Property SubrangeFinal() As String
        Get
            Return _SubrangeFinal
        End Get
        Set(value As String)
            _SubrangeFinal = value
        End Set
    End Property


    Public Property SubrangeType() As String
        Get
            Return _SubrangeType
        End Get
        Set(value As String)
            _SubrangeType = value
        End Set
    End Property


    Public Property ConsumptionSelected As Boolean
        Get
            Return _ConsumptionSelected
        End Get
        Set(value As Boolean)
            _ConsumptionSelected = value
        End Set
    End Property


    Public Property DeliverySelected As Boolean
        Get
            Return _DeliverySelected
        End Get
        Set(value As Boolean)
            _DeliverySelected = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property


    Public Property Grouping() As String
        Get
            Return _Grouping
        End Get
        Set(value As String)
            _Grouping = value
        End Set
    End Property


    Public Property ResultsCompare() As String
        Get
            Return _ResultsCompare
        End Get
        Set(value As String)
            _ResultsCompare = value
        End Set
    End Property


    ''' <summary>
    ''' The requested range, kept unchanged after construction. The start value is the lower bound
    ''' that every subrange branch clamps against.
    ''' </summary>
    Private datDateInitialFixed As DateTime
    Private datDateFinalFixed As DateTime

#End Region

#Region "Initialitation"
    Private OilsSelected As New List(Of String)
    Private SubrangesSelected As New List(Of String)
    Private MastersSelected As New List(Of String)

    ''' <summary>
    ''' Keyed by oil name. SortedList.Add throws ArgumentException on a duplicate key, so a repeated
    ''' name in OilsCollection makes the constructor fail.
    ''' </summary>
    Public OilsGraphSeries As New SortedList(Of String, clsOilGraphSerie)

    Public Sub New(OilsCollection As List(Of String), MastersCollection As List(Of String), IsConsumptionSelected As Boolean, IsDeliverySelected As Boolean, DateFrom As DateTime, DateTo As DateTime, SubrangeFrom As String, SubrangeTo As String, SubrangeType As String, Grouping As String, ResultsCompare As String, ConnectionString As String)

        OilsSelected = OilsCollection
        MastersSelected = MastersCollection

        datDateInitialFixed = DateFrom
        datDateFinalFixed = DateTo

        _DateInitial = DateFrom
        _DateFinal = DateTo

        _ConsumptionSelected = IsConsumptionSelected
        _DeliverySelected = IsDeliverySelected

        _SubrangeInitial = SubrangeFrom
        _SubrangeFinal = SubrangeTo
        _SubrangeType = SubrangeType

        _Grouping = Grouping

        _ResultsCompare = ResultsCompare

        _ConnectionString = ConnectionString

        ' Must run before the loop, because each series is created with the possibly narrowed
        ' _DateInitial and _DateFinal.
        Call procRefreshSubrangesSelected()

        For n As Integer = 0 To OilsSelected.Count - 1

            ' Every series gets the same MastersSelected list, plus both the working range and the
            ' fixed requested range.
            Dim oOilGraphSerie As New clsOilGraphSerie(OilsSelected.Item(n).ToString, _DateInitial, _DateFinal, datDateInitialFixed, datDateFinalFixed, _Grouping, MastersSelected, _ResultsCompare, _ConnectionString)
            OilsGraphSeries.Add(OilsSelected.Item(n).ToString, oOilGraphSerie)

        Next

    End Sub
#End Region

#Region "Class procedures"

    ''' <summary>
    ''' Narrows _DateInitial and _DateFinal to the chosen subrange, using a GoTo chain where each
    ''' branch ends at Subrange_Finished.
    ''' </summary>
    Private Sub procRefreshSubrangesSelected()
        SubrangesSelected.Clear()

        ' With an empty connection string nothing is narrowed at all. This includes Months and
        ' Years, even though they need no database.
        If _ConnectionString = "" Then
            Return

            ' Refrescamos los subrangos seleccionados

        Else

            Dim mySqlConnection As SqlConnection = New SqlConnection(_ConnectionString)
            ' Selects only header rows whose voyage number equals one of the two bounds, so
            ' voyages lying between them are not matched. Sorting by DateDREnd makes the last row
            ' read the one that ends latest.
            Dim strSqlSentence As String = "SELECT OwnerVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE OwnerVoyageNumber IN (@From, @To) AND IsDeleted='False' ORDER BY DateDREnd ASC"
            Dim strSqlSentence2 As String = "SELECT ChartererVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo FROM DRHeaders WHERE ChartererVoyageNumber IN (@From, @To) AND IsDeleted='False' ORDER BY DateDREnd ASC"

            Dim mySqlCommand As SqlCommand = New SqlCommand(strSqlSentence, mySqlConnection)
            Dim mySqlCommand2 As SqlCommand = New SqlCommand(strSqlSentence2, mySqlConnection)

            ' "-none-" and any unrecognised type jump to the end and leave the range exactly as
            ' the caller passed it.
            Select Case _SubrangeType
                Case "-none-"
                    GoTo Subrange_None
                Case "Owner voyage numbers"
                    GoTo Subrange_Owner_Voyage_Numbers
                Case "Charterer voyage numbers"
                    GoTo Subrange_Charterer_Voyage_Numbers
                Case "Months"
                    GoTo Subrange_Months
                Case "Years"
                    GoTo Subrange_Years
                Case Else
                    GoTo Subrange_Finished
            End Select

Subrange_Owner_Voyage_Numbers:
            Try
                mySqlCommand.Parameters.AddWithValue("@From", _SubrangeInitial)
                mySqlCommand.Parameters.AddWithValue("@To", _SubrangeFinal)

                Dim n As Integer

                mySqlConnection.Open()
                ' n acts only as a first-row flag, so the start date is taken once.
                n = 1
                Dim myReader As SqlDataReader = mySqlCommand.ExecuteReader()
                While (myReader.Read())
                    If Not myReader.Item("OwnerVoyageNumber") Is DBNull.Value Then

                        ' The first row with a voyage number gives the start: DateDRBegin plus the
                        ' HourFrom text, with characters 0-1 read as hours and 3-4 as minutes. For
                        ' example, "08:30" adds 8 hours and 30 minutes.
                        If n = 1 Then
                            _DateInitial = CDate(myReader.Item("DateDRBegin")).AddHours(myReader.Item("HourFrom").ToString.Substring(0, 2)).AddMinutes(myReader.Item("HourFrom").ToString.Substring(3, 2))
                            n += 1
                        End If

                        ' Overwritten on every matching row, so the final value comes from the
                        ' last row, the one with the latest DateDREnd. If no row matches, both
                        ' dates keep their constructor values.
                        _DateFinal = CDate(myReader.Item("DateDREnd")).AddHours(myReader.Item("HourTo").ToString.Substring(0, 2)).AddMinutes(myReader.Item("HourTo").ToString.Substring(3, 2))

                    End If
                End While

                ' Both working dates are raised to the requested start if they fall before it. A
                ' voyage that began before the requested start is therefore cut to begin at that
                ' start. Nothing here compares either date with datDateFinalFixed.
                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then _DateInitial = datDateInitialFixed
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then _DateFinal = datDateInitialFixed

                myReader.Close()

            Catch ex As Exception
                ' The error is shown and passed on to the caller, so no series is built on a
                ' half-read range.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                mySqlConnection.Close()
                Throw
            End Try

            GoTo Subrange_Finished

' Same steps as the owner branch, but the rows are matched on ChartererVoyageNumber through the
' second command.
Subrange_Charterer_Voyage_Numbers:
            Try
                mySqlCommand2.Parameters.AddWithValue("@From", _SubrangeInitial)
                mySqlCommand2.Parameters.AddWithValue("@To", _SubrangeFinal)

                Dim n As Integer

                mySqlConnection.Open()
                n = 1
                Dim myReader As SqlDataReader = mySqlCommand2.ExecuteReader()
                While (myReader.Read())
                    If Not myReader.Item("ChartererVoyageNumber") Is DBNull.Value Then

                        If n = 1 Then
                            _DateInitial = CDate(myReader.Item("DateDRBegin")).AddHours(myReader.Item("HourFrom").ToString.Substring(0, 2)).AddMinutes(myReader.Item("HourFrom").ToString.Substring(3, 2))
                            n += 1
                        End If

                        _DateFinal = CDate(myReader.Item("DateDREnd")).AddHours(myReader.Item("HourTo").ToString.Substring(0, 2)).AddMinutes(myReader.Item("HourTo").ToString.Substring(3, 2))

                    End If
                End While

                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then _DateInitial = datDateInitialFixed
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then _DateFinal = datDateInitialFixed

                myReader.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                mySqlConnection.Close()
                Throw
            End Try

            GoTo Subrange_Finished

Subrange_Months:
            ' The year comes from the first four characters and the month from character 5 to the
            ' end, so "3" or "03" after the separator both give month 3. The range starts at
            ' midnight on day 1.
            Dim datSubrangeInitial As New DateTime(CInt(_SubrangeInitial.Substring(0, 4)), CInt(_SubrangeInitial.Substring(5, _SubrangeInitial.Length - 5)), 1)
            ' The end is the last day of the final month, taken from DaysInMonth (29 for February
            ' in a leap year), at midnight. Later hours of that day are not included.
            Dim datSubrangeFinal As New DateTime(CInt(_SubrangeFinal.Substring(0, 4)), CInt(_SubrangeFinal.Substring(5, _SubrangeFinal.Length - 5)), DateTime.DaysInMonth(CInt(_SubrangeFinal.Substring(0, 4)), CInt(_SubrangeFinal.Substring(5, _SubrangeFinal.Length - 5))))

            _DateInitial = datSubrangeInitial
            _DateFinal = datSubrangeFinal

            If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then _DateInitial = datDateInitialFixed
            If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then _DateFinal = datDateInitialFixed

            GoTo Subrange_Finished

Subrange_Years:
            ' Only the first four characters of each bound are read. The range runs from 1 January
            ' of the first year to midnight on 31 December of the last year.
            Dim datYearInitial As New DateTime(CInt(_SubrangeInitial.Substring(0, 4)), 1, 1)
            Dim datYearFinal As New DateTime(CInt(_SubrangeFinal.Substring(0, 4)), 12, 31)

            _DateInitial = datYearInitial
            _DateFinal = datYearFinal

            If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then _DateInitial = datDateInitialFixed
            If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then _DateFinal = datDateInitialFixed

' The Years branch has no GoTo and falls through these empty labels into the shared
' close-and-return.
Subrange_None:

Subrange_Finished:
            ' Reached from every branch. On the Months, Years and none paths the connection was
            ' never opened; SqlConnection.Close does not throw in that case.
            mySqlConnection.Close()
            Return
        End If

    End Sub
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are held, so disposing only sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
