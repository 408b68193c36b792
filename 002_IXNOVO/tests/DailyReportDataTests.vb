' Checks the period list of the daily reports calendar, read from the VSL001 vessel database. Each
' test seeds DRHeaders and DRItems rows, and fuel or oil operation rows where it needs them. It
' then reads them through clsDRCalendar, the frmDRCalendar window or a single clsDRCalendarItem,
' and asserts on one period's text or positions. Every seeded row is deleted in a Finally block,
' so the other tests of the shared "System" collection never see it. Report numbers carry
' test-specific tags (T41A, T41B, T41C, T61-nnn), which the cleanup matches on.
Imports Xunit

''' <summary>The daily reports calendar's periods, as the calendar window reads them from the vessel database.</summary>
<Collection("System")>
Public Class DailyReportDataTests
    ''' <summary>
    ''' Shared fixture injected by xUnit; Run takes a database name, the SQL, then parameter name
    ''' and value pairs.
    ''' </summary>
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>A daily report of one sea element, in a year that no other test writes.</summary>
    Private Sub AddReport(number As String, dateBegin As String, dateEnd As String)
        ' The report number serves as header ItemStamp and Number and as item ItemStamp and
        ' OwnerNumber, so RemoveReport can find every row by it. Both hours at 12:00 make the
        ' report run from noon to noon.
        Db.Run("VSL001", "INSERT INTO DRHeaders (ItemStamp, Number, Status, DateDRBegin, DateDREnd, HourFrom, HourTo, OwnerVoyageNumber, " &
            "InitialLat, InitialLon, FinalLat, FinalLon, Distance) VALUES (@Number, @Number, 'On hire', @DateBegin, @DateEnd, '12:00', '12:00', " &
            "'41/2011', 'N 54° 12.5''', 'E 018° 34.5''', 'N 55° 40.0''', 'E 012° 36.0''', 240)",
            "@Number", number, "@DateBegin", dateBegin, "@DateEnd", dateEnd)
        Db.Run("VSL001", "INSERT INTO DRItems (ItemStamp, OwnerNumber, Count, Type, DateBegin, DateEnd, HourBegin, HourEnd, PortName, Distance) " &
            "VALUES (@Number, @Number, 1, 'Sea', @DateBegin, @DateEnd, '12:00', '12:00', @Number, 240)",
            "@Number", number, "@DateBegin", dateBegin, "@DateEnd", dateEnd)
    End Sub

    Private Sub RemoveReport(number As String)
        ' Each entry ends with its key column, so "DRItems WHERE OwnerNumber" becomes "DELETE FROM
        ' DRItems WHERE OwnerNumber=@Number". Operations and items go first and the header goes
        ' last.
        For Each table As String In {"DRFuelOperation WHERE DRNumber", "DROilOperation WHERE DRNumber", "DRItems WHERE OwnerNumber", "DRHeaders WHERE Number"}
            Db.Run("VSL001", "DELETE FROM " & table & "=@Number", "@Number", number)
        Next
    End Sub

    <Fact>
    Public Sub CalendarListsAnOilDeliveryOnceAfterTheRemainingDataIsRead()
        Dim number As String = "00000/T41A"
        ' The oil delivery ('D') at 18:00 on 1 May falls inside this 1 to 2 May period.
        AddReport(number, "2011-05-01 00:00:00.000", "2011-05-02 00:00:00.000")
        Db.Run("VSL001", "INSERT INTO DROilOperation (ItemStamp, DRItemItemStamp, DRNumber, OperationDate, OperationKind, OilName, Quantity) " &
            "VALUES ('T41A-O', @Number, @Number, '2011-05-01 18:00:00.000', 'D', 'T41 oil', 100)", "@Number", number)
        Try
            ' As the calendar window reads it: the periods first, then the rest of the data by its worker.
            Dim calendar As New clsDRCalendar(Db.Vessel.DatabaseConnectionString, "N", False)
            calendar.GetRemainingData()
            Dim period As clsDRCalendarItem = calendar.DRCalendarItemList.Single(Function(p) p.NumberFrom = number)
            ' The oil name and its separator appear once. A second copy added by GetRemainingData
            ' would give "T41 oil, T41 oil, ".
            Assert.Equal("T41 oil, ", period.OilsDeliveries)
        Finally
            RemoveReport(number)
        End Try
    End Sub

    <Fact>
    Public Sub CalendarSearchedAfterTheRemainingDataIsReadListsEachDeliveryOnce()
        ' 201 reports of one sea element each, a fuel delivery in each: more periods than the calendar window completes at
        ' once, so that it leaves the oldest to its worker.
        Dim periods As String = "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 201) "
        ' For i = 1 the period runs from 2008-01-01 to 2008-01-02. For i = 201 it starts 200 days
        ' later, on 2008-07-19, so every period stays in 2008, the year the appointments are
        ' filtered on.
        Dim day As String = "strftime('%Y-%m-%d 00:00:00.000', '2008-01-01', (i - 1) || ' days')"
        Dim nextDay As String = "strftime('%Y-%m-%d 00:00:00.000', '2008-01-01', i || ' days')"
        ' printf pads i to three digits, giving numbers 00000/T61-001 to 00000/T61-201 that the
        ' LIKE patterns in the Finally block match.
        Db.Run("VSL001", periods & "INSERT INTO DRHeaders (ItemStamp, Number, Status, DateDRBegin, DateDREnd, HourFrom, HourTo, OwnerVoyageNumber, Distance) " &
            "SELECT printf('00000/T61-%03d', i), printf('00000/T61-%03d', i), 'On hire', " & day & ", " & nextDay & ", '12:00', '12:00', '61/2008', 240 FROM n")
        Db.Run("VSL001", periods & "INSERT INTO DRItems (ItemStamp, OwnerNumber, Count, Type, DateBegin, DateEnd, HourBegin, HourEnd, PortName, Distance) " &
            "SELECT printf('00000/T61-%03d', i), printf('00000/T61-%03d', i), 1, 'Sea', " & day & ", " & nextDay & ", '12:00', '12:00', printf('T61-%03d', i), 240 FROM n")
        ' Each period gets one MGO delivery at 18:00 of its first day, with stamps T61-001 and so
        ' on.
        Db.Run("VSL001", periods & "INSERT INTO DRFuelOperation (ItemStamp, DRItemItemStamp, DRNumber, OperationDate, OperationKind, FuelName, Quantity) " &
            "SELECT printf('T61-%03d', i), printf('00000/T61-%03d', i), printf('00000/T61-%03d', i), strftime('%Y-%m-%d 18:00:00.000', '2008-01-01', (i - 1) || ' days'), 'D', 'MGO', 50 FROM n")
        Try
            ' Daily reports > Calendar, its worker's data read, then a search for the reports' voyage.
            Using calendar As New frmDRCalendar(Db.Vessel.DatabaseConnectionString, Db.Vessel.ItemStamp)
                ' The window is shown so that it loads and starts reading its periods.
                calendar.Show()
                Dim search As DevExpress.XtraEditors.ButtonEdit = calendar.Controls.Find("txtSearchCalendar", True).Single()
                Dim storage As DevExpress.XtraScheduler.SchedulerDataStorage = CType(calendar.Controls.Find("calCalendar", True).Single(), DevExpress.XtraScheduler.SchedulerControl).DataStorage
                ' The first pass checks the list once the worker is done; the second checks it
                ' again after a search.
                For Each searched As Boolean In {False, True}
                    If searched Then
                        search.Text = "61/2008"
                        search.PerformClick(search.Properties.Buttons(0))
                    End If
                    ' DoEvents pumps the message loop so the worker's results can reach the form.
                    ' The search box becoming enabled is taken as the end of loading, and the
                    ' assert fails after 60 seconds without it.
                    Assert.True(Threading.SpinWait.SpinUntil(Function()
                                                                 System.Windows.Forms.Application.DoEvents()
                                                                 Return search.Enabled
                                                             End Function, 60000))
                    ' Each period's delivery, once.
                    Dim listed = storage.Appointments.Where(Function(a) a.Start.Year = 2008).ToList()
                    ' One appointment for each of the 201 seeded reports.
                    Assert.Equal(201, listed.Count)
                    ' Counts the occurrences of "MGO" in each description; a delivery listed twice
                    ' gives 2.
                    Assert.All(listed, Sub(a) Assert.Equal(1, Text.RegularExpressions.Regex.Matches(a.Description, "MGO").Count))
                Next
                calendar.Close()
            End Using
        Finally
            Db.Run("VSL001", "DELETE FROM DRFuelOperation WHERE ItemStamp LIKE 'T61-%'")
            Db.Run("VSL001", "DELETE FROM DRItems WHERE OwnerNumber LIKE '00000/T61-%'")
            Db.Run("VSL001", "DELETE FROM DRHeaders WHERE Number LIKE '00000/T61-%'")
        End Try
    End Sub

    <Fact>
    Public Sub FuelFilterListsTheFirstSurveyOnceWithoutUnit()
        ' The first row of the fuel operations' periods is this report's survey.
        Dim number As String = "00000/T41C"
        AddReport(number, "2011-07-01 00:00:00.000", "2011-07-02 00:00:00.000")
        Db.Run("VSL001", "INSERT INTO DRFuelOperation (ItemStamp, DRItemItemStamp, DRNumber, OperationDate, OperationKind, FuelName, Quantity) " &
            "VALUES ('T41C-F', @Number, @Number, '2011-07-01 18:00:00.000', 'S', 'MGO', 12)", "@Number", number)
        Try
            Dim calendar As New clsDRCalendar(Db.Vessel.DatabaseConnectionString, "F", False)
            Dim period As clsDRCalendarItem = calendar.DRCalendarItemList.Single(Function(p) p.NumberFrom = number)
            ' No GetRemainingData call here, so the survey ('S') must already be in the periods
            ' the constructor reads, shown by its name alone.
            Assert.Equal("MGO, ", period.FuelsSurveys)
        Finally
            RemoveReport(number)
        End Try
    End Sub

    <Fact>
    Public Sub NoonToNoonReportsEndPositionIsOnItsEndDate()
        Dim number As String = "00000/T41B"
        AddReport(number, "2011-06-01 00:00:00.000", "2011-06-02 00:00:00.000")
        Try
            ' As the calendar window's map reads a period's track.
            Dim period As New clsDRCalendarItem(Db.Vessel.DatabaseConnectionString) With {.NumberFrom = number, .NumberTo = number}
            period.GetPositions()
            ' The positions come from the noon hours, and the end position falls on 2 June, the
            ' end date, not on 1 June.
            Assert.Equal({#6/1/2011 12:00:00 PM#, #6/2/2011 12:00:00 PM#}, period.PositionsList.Select(Function(p) p.DateHour).ToArray())
        Finally
            RemoveReport(number)
        End Try
    End Sub
End Class
