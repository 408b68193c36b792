''' <summary>
''' Builds the data behind a fuel graph report: the constructor takes the report settings, narrows
''' the requested date range to a chosen subrange, then creates the graph series that hold the
''' figures. procRefreshSubrangesSelected must run before any series is built, because it rewrites
''' _DateInitial and _DateFinal, and those narrowed dates are what each clsFuelGraphSerie receives.
''' The dates first passed in stay in datDateInitialFixed and datDateFinalFixed, and each series
''' gets both pairs. The result is FuelsGraphSeries: either one combined series for all fuels, or
''' one series per selected fuel, keyed by fuel name.
''' </summary>
Public Class clsFuelsGraphReport
    Implements IDisposable
    Private _DateInitial As Date
    Public Property DateInitial() As Date
        Get
            Return _DateInitial
        End Get
        Set(ByVal value As Date)
            _DateInitial = value
        End Set
    End Property
    Private _DateFinal As Date
    Public Property DateFinal() As Date
        Get
            Return _DateFinal
        End Get
        Set(ByVal value As Date)
            _DateFinal = value
        End Set
    End Property
    Private _ConnectionString As String
    Private _SubrangeInitial As String
    Private _SubrangeFinal As String
    Private _SubrangeType As String
    Private _ConsumptionSelected As Boolean
    Private _DeliverySelected As Boolean
    Private _Grouping As String
    Public Property SubrangeInitial() As String
        Get
            Return _SubrangeInitial
        End Get
        Set(ByVal value As String)
            _SubrangeInitial = value
        End Set
    End Property
    Public Property SubrangeFinal() As String
        Get
            Return _SubrangeFinal
        End Get
        Set(ByVal value As String)
            _SubrangeFinal = value
        End Set
    End Property
    Public Property SubrangeType() As String
        Get
            Return _SubrangeType
        End Get
        Set(ByVal value As String)
            _SubrangeType = value
        End Set
    End Property
    Public Property ConsumptionSelected() As Boolean
        Get
            Return _ConsumptionSelected
        End Get
        Set(ByVal value As Boolean)
            _ConsumptionSelected = value
        End Set
    End Property
    Public Property DeliverySelected() As Boolean
        Get
            Return _DeliverySelected
        End Get
        Set(ByVal value As Boolean)
            _DeliverySelected = value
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
    Public Property Grouping() As String
        Get
            Return _Grouping
        End Get
        Set(ByVal value As String)
            _Grouping = value
        End Set
    End Property
    Private _ResultsCompare As String
    Public Property ResultsCompare() As String
        Get
            Return _ResultsCompare
        End Get
        Set(ByVal value As String)
            _ResultsCompare = value
        End Set
    End Property
    Private _IsNormalized As Boolean
    Public Property IsNormalized() As Boolean
        Get
            Return _IsNormalized
        End Get
        Set(ByVal value As Boolean)
            _IsNormalized = value
        End Set
    End Property
    Private _IsFuelSummary As Boolean
    Public Property IsFuelSummary() As Boolean
        Get
            Return _IsFuelSummary
        End Get
        Set(ByVal value As Boolean)
            _IsFuelSummary = value
        End Set
    End Property
    ''' <summary>
    ''' The constructor hands its own Standard arguments straight to each series and does not write
    ''' them into these fields, so these properties keep their defaults unless a caller sets them
    ''' afterwards.
    ''' </summary>
    Private _StandardRoundtripsOnly As Boolean
    Private _StandardDistance As Single
    Private _StandardTime As Single
    Private _StandardDistancePercent As System.Int32
    Private _StandardTimePercent As System.Int32
    Public Property StandardRoundtripsOnly() As Boolean
        Get
            Return _StandardRoundtripsOnly
        End Get
        Set(ByVal value As Boolean)
            _StandardRoundtripsOnly = value
        End Set
    End Property
    Public Property StandardDistance() As System.Single
        Get
            Return _StandardDistance
        End Get
        Set(ByVal value As System.Single)
            _StandardDistance = value
        End Set
    End Property
    Public Property StandardTime() As System.Single
        Get
            Return _StandardTime
        End Get
        Set(ByVal value As System.Single)
            _StandardTime = value
        End Set
    End Property
    Public Property StandardDistancePercent() As System.Int32
        Get
            Return _StandardDistancePercent
        End Get
        Set(ByVal value As System.Int32)
            _StandardDistancePercent = value
        End Set
    End Property
    Public Property StandardTimePercent() As System.Int32
        Get
            Return _StandardTimePercent
        End Get
        Set(ByVal value As System.Int32)
            _StandardTimePercent = value
        End Set
    End Property
    ''' <summary>
    ''' Copies of the caller's original range, kept apart from _DateInitial and _DateFinal so the
    ''' subrange narrowing can compare against the start date the user first asked for.
    ''' </summary>
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date
    Private FuelsSelected As List(Of String) = New List(Of String)
    Private SubrangesSelected As List(Of String) = New List(Of String)
    Private MastersSelected As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Being a SortedList, it orders the series by fuel name rather than by selection order, and
    ''' Add throws if the same key is added twice.
    ''' </summary>
    Public FuelsGraphSeries As SortedList(Of String, clsFuelGraphSerie) = New SortedList(Of String, clsFuelGraphSerie)
    ''' <summary>
    ''' Series are created here and nowhere else, so any later change to the public properties does
    ''' not affect FuelsGraphSeries already built.
    ''' </summary>
    Public Sub New(ByVal FuelsCollection As List(Of String), ByVal MastersCollection As List(Of String), _
    ByVal IsConsumptionSelected As Boolean, ByVal IsDeliverySelected As Boolean, _
    ByVal DateFrom As Date, ByVal DateTo As Date, _
    ByVal SubrangeFrom As String, ByVal SubrangeTo As String, _
    ByVal SubrangeType As String, ByVal Grouping As String, ByVal ResultsCompare As String, _
    ByVal IsNormalized As Boolean, ByVal IsFuelSummary As Boolean, ByVal StandardRoundtrip As Boolean, ByVal StandardDistance As Single, _
    ByVal StandardTime As Single, ByVal StandardDistancePercent As Int32, ByVal StandardTimePercent As Int32, _
    ByVal ConnectionString As String)
        Dim i As Integer
        ' The caller's list objects are assigned, not copied, so later changes to FuelsCollection
        ' or MastersCollection are seen through these fields.
        FuelsSelected = FuelsCollection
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
        _IsNormalized = IsNormalized
        _IsFuelSummary = IsFuelSummary
        ' Must come before the series are built, since it may replace _DateInitial and _DateFinal
        ' with the subrange bounds, and the series are built from those values.
        procRefreshSubrangesSelected()
        Select Case _IsFuelSummary
            Case True
                ' In summary mode a single series receives the whole fuel list at once, under the
                ' fixed key "Fuels summary".
                Dim oFuelGraphSerie As New clsFuelGraphSerie(FuelsSelected, _DateInitial, _DateFinal, _
                datDateInitialFixed, datDateFinalFixed, _
                _Grouping, MastersSelected, _ResultsCompare, _IsNormalized, _
                StandardRoundtrip, StandardDistance, StandardTime, StandardDistancePercent, StandardTimePercent, _
                _ConnectionString)
                FuelsGraphSeries.Add("Fuels summary", oFuelGraphSerie)
            Case Else
                ' Otherwise each fuel gets its own series, all sharing the same dates, masters and
                ' standard settings; if the list holds the same fuel twice, the second Add throws.
                For i = 0 To FuelsSelected.Count - 1
                    Dim oFuelGraphSerie As New clsFuelGraphSerie(FuelsSelected(i).ToString, _DateInitial, _DateFinal, _
                    datDateInitialFixed, datDateFinalFixed, _
                    _Grouping, MastersSelected, _ResultsCompare, _IsNormalized, _
                    StandardRoundtrip, StandardDistance, StandardTime, StandardDistancePercent, StandardTimePercent, _
                    _ConnectionString)
                    FuelsGraphSeries.Add(FuelsSelected(i).ToString, oFuelGraphSerie)
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Narrows _DateInitial and _DateFinal to the bounds of the subrange named by SubrangeType,
    ''' either by reading voyage records from the database or by working out whole months or years.
    ''' With an empty connection string, a type of "-none-" or any unlisted type, the dates stay as
    ''' the constructor set them.
    ''' </summary>
    Private Sub procRefreshSubrangesSelected()
        SubrangesSelected.Clear()
        If _ConnectionString = "" Then Exit Sub
        Dim connection As New SqlClient.SqlConnection(_ConnectionString)
        ' IN matches only rows whose voyage number equals one of the two endpoints exactly, not
        ' the voyages between them; sorting by DateDREnd puts the earliest-ending record first and
        ' the latest-ending last.
        Dim sqlOwnerVoyageNumbers As String = _
        "SELECT OwnerVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo " & _
        "FROM DRHeaders " & _
        "WHERE OwnerVoyageNumber IN (@From, @To) AND IsDeleted='False' " & _
        "ORDER BY DateDREnd ASC"
        Dim sqlChartererVoyageNumbers As String = _
        "SELECT ChartererVoyageNumber, DateDRBegin, DateDREnd, HourFrom, HourTo " & _
        "FROM DRHeaders " & _
        "WHERE ChartererVoyageNumber IN (@From, @To) AND IsDeleted='False' " & _
        "ORDER BY DateDREnd ASC"
        Dim commandOwnerVoyageNumbers As New SqlClient.SqlCommand(sqlOwnerVoyageNumbers, connection)
        Dim commandChartererVoyageNumbers As New SqlClient.SqlCommand(sqlChartererVoyageNumbers, connection)
        Select Case SubrangeType
            Case "-none-"
            Case "Owner voyage numbers"
                Try
                    commandOwnerVoyageNumbers.Parameters.AddWithValue("@From", _SubrangeInitial)
                    commandOwnerVoyageNumbers.Parameters.AddWithValue("@To", _SubrangeFinal)
                    connection.Open()
                    Dim readerOwnerVoyageNumber As SqlClient.SqlDataReader
                    ' Marks the first non-null row so that only it sets the start, while every
                    ' later row overwrites the end; after the loop the start comes from the
                    ' earliest-ending record and the end from the latest. If no row matches, both
                    ' dates keep their earlier values.
                    Dim i As Int32 = 1
                    readerOwnerVoyageNumber = commandOwnerVoyageNumbers.ExecuteReader
                    Do While readerOwnerVoyageNumber.Read
                        ' Rows with a null voyage number are skipped entirely and touch neither
                        ' date.
                        If readerOwnerVoyageNumber("OwnerVoyageNumber") IsNot DBNull.Value Then
                            If i = 1 Then
                                _DateInitial = CType(readerOwnerVoyageNumber("DateDRBegin"), Date)
                                ' HourFrom is read as text with hours in its first two characters
                                ' and minutes at positions 3 and 4, so a value of 07:30 adds 7
                                ' hours and 30 minutes to DateDRBegin. A shorter or non-numeric
                                ' value throws and ends up in the Catch.
                                _DateInitial = _DateInitial.AddHours(CDbl(readerOwnerVoyageNumber.Item("HourFrom").ToString.Substring(0, 2)))
                                _DateInitial = _DateInitial.AddMinutes(CDbl(readerOwnerVoyageNumber.Item("HourFrom").ToString.Substring(3, 2)))
                                i += 1
                            End If
                            ' DateDREnd plus HourTo is parsed the same way; for 18:45 the end
                            ' becomes DateDREnd at 18:45.
                            _DateFinal = CType(readerOwnerVoyageNumber("DateDREnd"), Date)
                            _DateFinal = _DateFinal.AddHours(CDbl(readerOwnerVoyageNumber.Item("HourTo").ToString.Substring(0, 2)))
                            _DateFinal = _DateFinal.AddMinutes(CDbl(readerOwnerVoyageNumber.Item("HourTo").ToString.Substring(3, 2)))
                        End If
                    Loop
                    ' Neither bound may fall before the original start date: a start earlier than
                    ' it is raised to it, and an end earlier than it is also set to it.
                    If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateInitial = datDateInitialFixed
                    End If
                    If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateFinal = datDateInitialFixed
                    End If
                    readerOwnerVoyageNumber.Close()
                Catch ex As Exception
                    ' The error is shown and passed on to the caller, so no series is built on a
                    ' half-read range.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    connection.Close()
                    Throw
                End Try
            Case "Charterer voyage numbers"
                Try
                    commandChartererVoyageNumbers.Parameters.AddWithValue("@From", _SubrangeInitial)
                    commandChartererVoyageNumbers.Parameters.AddWithValue("@To", _SubrangeFinal)
                    connection.Open()
                    Dim readerChartererVoyageNumber As SqlClient.SqlDataReader
                    ' Same scheme as the owner branch, run on the charterer voyage number column
                    ' instead.
                    Dim j As Int32 = 1
                    readerChartererVoyageNumber = commandChartererVoyageNumbers.ExecuteReader
                    Do While readerChartererVoyageNumber.Read
                        If readerChartererVoyageNumber("ChartererVoyageNumber") IsNot DBNull.Value Then
                            If j = 1 Then
                                _DateInitial = CType(readerChartererVoyageNumber("DateDRBegin"), Date)
                                _DateInitial = _DateInitial.AddHours(CDbl(readerChartererVoyageNumber.Item("HourFrom").ToString.Substring(0, 2)))
                                _DateInitial = _DateInitial.AddMinutes(CDbl(readerChartererVoyageNumber.Item("HourFrom").ToString.Substring(3, 2)))
                                j += 1
                            End If
                            _DateFinal = CType(readerChartererVoyageNumber("DateDREnd"), Date)
                            _DateFinal = _DateFinal.AddHours(CDbl(readerChartererVoyageNumber.Item("HourTo").ToString.Substring(0, 2)))
                            _DateFinal = _DateFinal.AddMinutes(CDbl(readerChartererVoyageNumber.Item("HourTo").ToString.Substring(3, 2)))
                        End If
                    Loop
                    ' Applies the same rule as the owner branch: neither bound is left earlier
                    ' than the original start date.
                    If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateInitial = datDateInitialFixed
                    End If
                    If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                        _DateFinal = datDateInitialFixed
                    End If
                    readerChartererVoyageNumber.Close()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    connection.Close()
                    Throw
                End Try
            Case "Months"
                ' The subrange text is taken as four year digits, one separator character and then
                ' the month number, so for "2020-3" the start is the first day of month 3 of 2020.
                ' A string without that shape throws here, and this branch has no Catch.
                Dim DateInitialLocal As New Date(CInt(_SubrangeInitial.Substring(0, 4)), CInt(_SubrangeInitial.Substring(5, _SubrangeInitial.Length - 5)), 1)
                ' Date.DaysInMonth picks the last day of the final month, so a final value of
                ' "2020-2" gives day 29 because 2020 is a leap year, and "2021-2" gives day 28.
                Dim DateFinalLocal As New Date(CInt(_SubrangeFinal.Substring(0, 4)), CInt(_SubrangeFinal.Substring(5, _SubrangeFinal.Length - 5)), _
                 Date.DaysInMonth(CInt(_SubrangeFinal.Substring(0, 4)), CInt(_SubrangeFinal.Substring(5, _SubrangeFinal.Length - 5))))
                _DateInitial = DateInitialLocal
                _DateFinal = DateFinalLocal
                ' The same rule as the voyage branches keeps both months bounds from falling
                ' before the original start date.
                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateInitial = datDateInitialFixed
                End If
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateFinal = datDateInitialFixed
                End If
            Case "Years"
                ' Only the first four characters count, so the range runs from 1 January of the
                ' initial year to 31 December of the final year, both at midnight.
                Dim DateInitialLocal As New Date(CInt(_SubrangeInitial.Substring(0, 4)), 1, 1)
                Dim DateFinalLocal As New Date(CInt(_SubrangeFinal.Substring(0, 4)), 12, 31)
                _DateInitial = DateInitialLocal
                _DateFinal = DateFinalLocal
                ' After widening to whole years, the same rule again keeps both bounds from
                ' falling before the original start date.
                If _DateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateInitial = datDateInitialFixed
                End If
                If _DateFinal.ToBinary < datDateInitialFixed.ToBinary Then
                    _DateFinal = datDateInitialFixed
                End If
        End Select
        ' This also runs for the branches that never open the connection. Closing an unopened
        ' SqlConnection does nothing.
        connection.Close()
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposedValue flag means a second call passes straight through; there are no managed
        ' resources to release in the disposing branch.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Public entry point of the standard pattern: it runs the disposal with disposing set to True,
    ''' and SuppressFinalize then tells the runtime not to finalize this object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
