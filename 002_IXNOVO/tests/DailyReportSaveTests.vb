Imports Xunit

''' <summary>Daily reports saved as the vessel window saves them.</summary>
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
End Class
