Imports System.Globalization
Imports System.Threading
Imports Xunit

''' <summary>The cargoes graph of the vessel window's graph report, made as the report dialog makes it: its points' totals
''' by day and its masters' spans; and the fuels graph's totals by day, its masters' spans, its summary's average over
''' the standard roundtrips picked by distance alone, and its voyage subrange refused when a report's hours cannot be
''' read.</summary>
<Collection("System")>
Public Class CargoTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>Stores a daily report's header, its master's name on it.</summary>
    Private Sub StoreHeader(stamp As String, master As String, dateBegin As String, dateEnd As String)
        Db.Run("VSL001", "INSERT INTO DRHeaders (ItemStamp, DateDRBegin, DateDREnd, HourFrom, HourTo, MasterName, IsDeleted) " &
            "VALUES (@ItemStamp, @DateDRBegin, @DateDREnd, '12:00', '12:00', @MasterName, 0)",
            "@ItemStamp", stamp, "@DateDRBegin", dateBegin & " 00:00:00.000", "@DateDREnd", dateEnd & " 00:00:00.000", "@MasterName", master)
    End Sub

    ''' <summary>Stores a daily report's header and, for the cargo named, a loading at the time given.</summary>
    Private Sub StoreReport(stamp As String, master As String, dateBegin As String, dateEnd As String, cargo As String, operationDate As String, quantity As String)
        StoreHeader(stamp, master, dateBegin, dateEnd)
        Db.Run("VSL001", "INSERT INTO DRCargoOperation (ItemStamp, OperationDate, OperationKind, CargoName, CargoUnit, Quantity, OperationPlace, IsDeleted) " &
            "VALUES (@ItemStamp, @OperationDate, 'L', @CargoName, 't', CAST(@Quantity AS REAL), 'Gdynia', 0)",
            "@ItemStamp", stamp & "-L", "@OperationDate", operationDate, "@CargoName", cargo, "@Quantity", quantity)
    End Sub

    ''' <summary>Stores a daily report's header and, for the fuel named, a consumption at the time given.</summary>
    Private Sub StoreConsumption(stamp As String, dateBegin As String, dateEnd As String, fuel As String, operationDate As String, quantity As String,
                                 Optional master As String = "Jan Kowalski")
        StoreHeader(stamp, master, dateBegin, dateEnd)
        Db.Run("VSL001", "INSERT INTO DRFuelOperation (ItemStamp, OperationDate, OperationKind, FuelName, Quantity, IsDeleted) " &
            "VALUES (@ItemStamp, @OperationDate, 'C', @FuelName, CAST(@Quantity AS REAL), 0)",
            "@ItemStamp", stamp & "-C", "@OperationDate", operationDate, "@FuelName", fuel, "@Quantity", quantity)
    End Sub

    ''' <summary>Takes the reports stored under the stamps beginning so away again, so that the other tests' jobs see the
    ''' vessel's own reports alone.</summary>
    Private Sub RemoveReports(stamps As String)
        Db.Run("VSL001", "DELETE FROM DRCargoOperation WHERE ItemStamp LIKE @Stamps", "@Stamps", stamps & "%")
        Db.Run("VSL001", "DELETE FROM DRFuelOperation WHERE ItemStamp LIKE @Stamps", "@Stamps", stamps & "%")
        Db.Run("VSL001", "DELETE FROM DRHeaders WHERE ItemStamp LIKE @Stamps", "@Stamps", stamps & "%")
    End Sub

    ''' <summary>The graph's series of the one cargo, as Graph report > Cargoes makes it with the port Gdynia and no subrange
    ''' or compare.</summary>
    Private Function Serie(cargo As String, masters As List(Of String), dateFrom As Date, dateTo As Date, grouping As String) As clsCargoGraphSerie
        Dim report As New clsCargosGraphReport(New List(Of String) From {cargo}, masters, New List(Of String) From {"Gdynia"}, False, True,
            dateFrom, dateTo, "", "", "-none-", grouping, "-none-", Db.Vessel.DatabaseConnectionString)
        Return report.CargosGraphSeries(cargo)
    End Function

    <Fact>
    Public Sub DailyPointCountsTheLoadingsOfTheWholeDay()
        ' A day's report; its loadings stated at its midnight (a date alone) and in its last minute.
        Try
            StoreReport("CT-D1", "Jan Kowalski", "2019-03-04", "2019-03-05", "Test wheat", "2019-03-05 00:00:00.000", "100")
            StoreReport("CT-D2", "Jan Kowalski", "2019-03-05", "2019-03-05", "Test wheat", "2019-03-05 23:59:30.000", "20")
            Dim points = Serie("Test wheat", New List(Of String), #3/1/2019#, #3/31/2019#, "Daily").CargoGraphPoints.Cast(Of clsCargoGraphPoint)()
            Assert.Equal(120.0, points.Single(Function(p) p.X_Value = #3/5/2019#.ToShortDateString()).Y_ValueLoading)
        Finally
            RemoveReports("CT-D")
        End Try
    End Sub

    <Fact>
    Public Sub FuelDailyPointCountsTheConsumptionOfTheWholeDay()
        ' Graph report > Fuels by day, no subrange, compare or standard roundtrips: a day's consumptions stated at its
        ' midnight (a date alone) and in its last minute.
        Try
            StoreConsumption("CT-F1", "2019-04-04", "2019-04-05", "Test gasoil", "2019-04-05 00:00:00.000", "100")
            StoreConsumption("CT-F2", "2019-04-05", "2019-04-05", "Test gasoil", "2019-04-05 23:59:30.000", "20")
            Dim report As New clsFuelsGraphReport(New List(Of String) From {"Test gasoil"}, New List(Of String), True, False,
                #4/1/2019#, #4/30/2019#, "", "", "-none-", "Daily", "-none-", False, False, False, 0, 0, 0, 0, Db.Vessel.DatabaseConnectionString)
            Dim points = report.FuelsGraphSeries("Test gasoil").FuelGraphPoints.Cast(Of clsFuelGraphPoint)()
            Assert.Equal(120.0, points.Single(Function(p) p.X_Value = #4/5/2019#.ToShortDateString()).Y_ValueConsumption)
        Finally
            RemoveReports("CT-F")
        End Try
    End Sub

    <Fact>
    Public Sub MasterWithOneReportKeepsHisSpan()
        ' Three reports one after another: two picked masters with one report each, then a master not picked. Spans are
        ' written in the program's culture (its start's, yyyy-MM-dd), whose date and time texts the points read back.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("sv-SE")
        Try
            StoreReport("CT-M1", "Jan Kowalski", "2019-06-01", "2019-06-02", "Test barley", "2019-06-01 18:00:00.000", "10")
            StoreReport("CT-M2", "Piotr Nowak", "2019-06-02", "2019-06-03", "Test barley", "2019-06-02 18:00:00.000", "50")
            StoreReport("CT-M3", "Adam Zielinski", "2019-06-03", "2019-06-04", "Test barley", "2019-06-03 18:00:00.000", "70")
            Dim points = Serie("Test barley", New List(Of String) From {"Jan Kowalski", "Piotr Nowak"}, #6/1/2019#, #6/30/2019#, "By master").
                CargoGraphPoints.Cast(Of clsCargoGraphPoint)().ToList()
            Assert.Equal({"Jan Kowalski", "Piotr Nowak"}, points.Select(Function(p) p.X_Value.Split(ChrW(10))(0)))
            Assert.Equal({10.0, 50.0}, points.Select(Function(p) p.Y_ValueLoading))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
            RemoveReports("CT-M")
        End Try
    End Sub

    <Fact>
    Public Sub FuelMastersOneAfterAnotherKeepTheirSpans()
        ' Graph report > Fuels by master: three picked masters, one report each, one after another.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("sv-SE")
        Try
            StoreConsumption("CT-FM1", "2019-07-01", "2019-07-02", "Test gasoil", "2019-07-01 18:00:00.000", "10", "Jan Kowalski")
            StoreConsumption("CT-FM2", "2019-07-02", "2019-07-03", "Test gasoil", "2019-07-02 18:00:00.000", "50", "Piotr Nowak")
            StoreConsumption("CT-FM3", "2019-07-03", "2019-07-04", "Test gasoil", "2019-07-03 18:00:00.000", "70", "Adam Zielinski")
            Dim report As New clsFuelsGraphReport(New List(Of String) From {"Test gasoil"}, New List(Of String) From {"Jan Kowalski", "Piotr Nowak", "Adam Zielinski"},
                True, False, #7/1/2019#, #7/31/2019#, "", "", "-none-", "By master", "-none-", False, False, False, 0, 0, 0, 0, Db.Vessel.DatabaseConnectionString)
            Dim points = report.FuelsGraphSeries("Test gasoil").FuelGraphPoints.Cast(Of clsFuelGraphPoint)().ToList()
            Assert.Equal({"Jan Kowalski", "Piotr Nowak", "Adam Zielinski"}, points.Select(Function(p) p.X_Value.Split(ChrW(10))(0)))
            Assert.Equal({10.0, 50.0, 70.0}, points.Select(Function(p) p.Y_ValueConsumption))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
            RemoveReports("CT-FM")
        End Try
    End Sub

    <Fact>
    Public Sub FuelSummaryOfStandardRoundtripsByDistanceAloneAveragesOverThem()
        ' Graph report > Fuels summary of standard roundtrips only, a standard distance of 100 miles within 10 % and no
        ' standard time: two reports of 100 and 95 miles, 120 and 80 consumed, make the standard roundtrips; one of 300
        ' miles, 500 consumed, does not.
        Try
            For Each report As String() In {({"CT-FS1", "2019-09-02", "100", "120"}), ({"CT-FS2", "2019-09-03", "95", "80"}), ({"CT-FS3", "2019-09-04", "300", "500"})}
                StoreConsumption(report(0), report(1), report(1), "Test gasoil", report(1) & " 18:00:00.000", report(3))
                Db.Run("VSL001", "UPDATE DRHeaders SET Number=@Number, Distance=CAST(@Distance AS REAL) WHERE ItemStamp=@Number", "@Number", report(0), "@Distance", report(2))
                Db.Run("VSL001", "UPDATE DRFuelOperation SET DRNumber=@Number WHERE ItemStamp=@Stamp", "@Number", report(0), "@Stamp", report(0) & "-C")
            Next
            Dim fuelsReport As New clsFuelsGraphReport(New List(Of String) From {"Test gasoil"}, New List(Of String), True, False,
                #9/1/2019#, #9/30/2019#, "", "", "-none-", "-none-", "-none-", False, True, True, 100, 0, 10, 0, Db.Vessel.DatabaseConnectionString)
            Dim point = fuelsReport.FuelsGraphSeries("Fuels summary").FuelGraphPoints.Cast(Of clsFuelGraphPoint)().Single()
            Assert.Equal(2, point.RoundtripsStandard)
            Assert.Equal(100.0, point.Y_ValueConsumptionSurveyedAverege)
        Finally
            RemoveReports("CT-FS")
        End Try
    End Sub

    <Fact>
    Public Sub FuelVoyageSubrangeWithoutReportHoursMakesNoGraph()
        ' Graph report > Fuels narrowed to an owner voyage whose report was saved without its hours: the report is not
        ' made, so that the dialog says the graph could not be shown, in place of a graph over a half-read range.
        Try
            Db.Run("VSL001", "INSERT INTO DRHeaders (ItemStamp, DateDRBegin, DateDREnd, HourFrom, HourTo, OwnerVoyageNumber, MasterName, IsDeleted) " &
                "VALUES ('CT-FV1', '2019-08-05 00:00:00.000', '2019-08-06 00:00:00.000', '', '', 'CT-V1', 'Jan Kowalski', 0)")
            Assert.ThrowsAny(Of Exception)(
                Function() New clsFuelsGraphReport(New List(Of String) From {"Test gasoil"}, New List(Of String), True, False,
                    #8/1/2019#, #8/31/2019#, "CT-V1", "CT-V1", "Owner voyage numbers", "Daily", "-none-", False, False, False, 0, 0, 0, 0,
                    Db.Vessel.DatabaseConnectionString))
        Finally
            RemoveReports("CT-FV")
        End Try
    End Sub
End Class
