Imports Xunit

''' <summary>Daily reports saved and split as the vessel window and its split dialog save and split them, and read as
''' the engineering report reads them, its wind and hull directions averaged over the elements that have them, and its
''' reports from a report number on.</summary>
<Collection("System")>
Public Class DailyReportSaveTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
    End Sub

    <Fact>
    Public Sub PortElementAfterASeaPassageIsBerthedAtItsOwnStart()
        ' A report ending at sea, then a report whose first element is a port stay with no berthed time.
        Dim passage As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, passage.UpdateNew())
        Assert.Equal(1, New clsDRItem(passage, "Sea") With {.HourBegin = "00:00", .HourEnd = "14:00"}.UpdateNew())
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Dim port As New clsDRItem(header, "Port") With {.HourBegin = "06:00", .HourEnd = "23:59"}
        Assert.Equal(1, port.UpdateNew())

        Try
            ' Saved as the vessel window saves an edited report.
            Dim report As New clsDR(header.ItemStamp, Db.Vessel.VesselPrefix, Db.Vessel.VesselStatus.IsTimetableVessel, Db.Vessel.DatabaseConnectionString)
            report.Update()

            Assert.Equal("06:00", New clsDRItem(port.ItemStamp, Db.Vessel.DatabaseConnectionString).HourBerthed)
        Finally
            ' Deleted, so that the jobs of other tests (the MRV logs' dates) see no report of this test.
            passage.UpdateDelete()
            header.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub SplitSeaPassageSharesItsDistance()
        ' A completed report with one sea passage of 200 miles from 08:00 to 16:00.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString) With {.IsCompleted = True}
        Assert.Equal(1, header.UpdateNew())
        Dim passage As New clsDRItem(header, "Sea") With {.HourBegin = "08:00", .HourEnd = "16:00", .Distance = 200}
        Assert.Equal(1, passage.UpdateNew())

        ' Split at 10:00 as the split dialog splits it, every choice left with the first report.
        Dim report As New clsDR(header.ItemStamp, Db.Vessel.VesselPrefix, Db.Vessel.VesselStatus.IsTimetableVessel, Db.Vessel.DatabaseConnectionString, False, True)
        Try
            Assert.Equal(1, report.Split(report.DRHeader.DateDRBegin, "10:00", "A", "A", "A", "A", "A", "A", "A", Db.Vessel))

            ' A quarter of the time, and of the distance, stays before the split; the rest goes to the new report.
            Assert.Equal(50.0F, New clsDRItem(passage.ItemStamp, Db.Vessel.DatabaseConnectionString).Distance)
            Assert.Equal({150.0F}, New clsDRItems(header.Number & "B", Db.Vessel.DatabaseConnectionString, False).DRItemsCollection.Values.Select(Function(i) i.Distance))
        Finally
            ' Both reports deleted, so that the jobs of other tests (the MRV logs' dates) see no report of this test, and
            ' the engineering report rows that the split made removed, as the ETS report reads them.
            Db.Run("VSL001", "DELETE FROM ERDetailItems WHERE ERD_ItemStamp=@ItemStamp OR ERD_DRNumber=@Number", "@ItemStamp", passage.ItemStamp, "@Number", header.Number & "B")
            report.DRHeader.UpdateDelete()
            report.DRHeader.LoadByNumber(header.Number & "B", Db.Vessel.DatabaseConnectionString)
            report.DRHeader.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub EngineeringReportAddsTheDistancesOfEveryManoeuvringElement()
        ' A report with two manoeuvring elements, of 10 and 15 miles.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Try
            Assert.Equal(1, New clsDRItem(header, "Manouvering") With {.HourBegin = "06:00", .HourEnd = "07:00", .Distance = 10}.UpdateNew())
            Assert.Equal(1, New clsDRItem(header, "Manouvering") With {.HourBegin = "07:00", .HourEnd = "08:00", .Distance = 15}.UpdateNew())

            ' As the engineering report reads each report of its range.
            Dim row As New clsEngineeringReportItem(header.ItemStamp, Db.Vessel.VesselPrefix, Db.Vessel.VesselStatus.IsTimetableVessel, Db.Vessel.DatabaseConnectionString)
            Assert.Equal(25.0, row.TotalDistanceManouvering)
        Finally
            header.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub EngineeringReportAveragesTheWindAroundASeaElementWithoutDirections()
        ' A report with two sea elements: one stored with no wind or hull direction, then six hours of north wind on the bow.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Try
            Assert.Equal(1, New clsDRItem(header, "Sea") With {.HourBegin = "00:00", .HourEnd = "12:00", .WeatherWind = "", .WeatherHullDirection = ""}.UpdateNew())
            Assert.Equal(1, New clsDRItem(header, "Sea") With {.HourBegin = "12:00", .HourEnd = "18:00", .WeatherWind = "N", .WeatherHullDirection = "F"}.UpdateNew())

            ' As the engineering report reads each report of its range.
            Dim row As New clsEngineeringReportItem(header.ItemStamp, Db.Vessel.VesselPrefix, Db.Vessel.VesselStatus.IsTimetableVessel, Db.Vessel.DatabaseConnectionString)
            Assert.Equal("N", row.WeatherWind)
            Assert.Equal("F", row.WeatherHullDirection)
        Finally
            header.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub EngineeringReportFromAReportNumberOnListsThatReportAndTheLaterOnes()
        ' Two reports of today, one after the other, each saved with its engineering report row as the vessel window saves it.
        Dim cs As String = Db.Vessel.DatabaseConnectionString, headers As New List(Of clsDRHeader)
        Try
            For n As Integer = 1 To 2
                headers.Add(New clsDRHeader(Db.Vessel.VesselPrefix, cs))
                Assert.Equal(1, headers.Last().UpdateNew())
                Assert.Equal(1, New cls_EngineeringReportReportItem(New clsDR(headers.Last().ItemStamp, Db.Vessel.VesselPrefix, Db.Vessel.VesselStatus.IsTimetableVessel, cs)).UpdateNew())
            Next
            ' As the engineering report dialog's Generate gathers it, with the first report's number in From and To left empty.
            Dim report As New cls_EngineeringReport(Date.Today, Date.Today, headers(0).Number, "", "", "", "", "", Db.Vessel.VesselPrefix, cs)
            Dim listed As List(Of String) = report.EngineeringReportReportItems.Select(Function(r) r.DRNumber).ToList()
            Assert.Contains(headers(0).Number, listed)
            Assert.Contains(headers(1).Number, listed)
        Finally
            For Each header As clsDRHeader In headers
                Db.Run("VSL001", "DELETE FROM ERReportItems WHERE ERR_ItemStamp=@ItemStamp", "@ItemStamp", header.ItemStamp)
                header.UpdateDelete()
            Next
        End Try
    End Sub
End Class
