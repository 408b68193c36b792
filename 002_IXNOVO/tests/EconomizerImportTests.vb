Imports Xunit

''' <summary>The economizer's export read into a daily report, as the report header's economizer import reads it.</summary>
<Collection("System")>
Public Class EconomizerImportTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>The vessel's economizer mapping: description, column address and header title, three strings an entry.</summary>
    Private Shared Function Matrix(ParamArray entries As String()) As clsECODataMatrixItemList
        Dim list As New clsECODataMatrixItemList()
        For i As Integer = 0 To entries.Length - 1 Step 3
            list.Add(New clsECODataMatrixItem("") With {.ValueDescription = entries(i), .ColumnAddressCSV = entries(i + 1), .ColumnTitleCSV = entries(i + 2)})
        Next
        Return list
    End Function

    <Fact>
    Public Sub ExportOfOneLineIsReadWithTheBoilerCounterNotLogged()
        ' The boiler counter mapped to 100: this vessel does not log it.
        Dim data As New clsECODataColection({"Date;Time;ME1", "2024-03-05;12:00:00;120"},
            Matrix("Date [LT]", "0", "Date", "Time [LT]", "1", "Time", "ME1 [rpm]", "2", "ME1", "Boiler counter Unit 1 [kg]", "100", ""), #3/5/2024#)
        Assert.True(data.IsDataValid, data.ErrorMessage)
        Assert.Equal(-1, data.ECODataItemList.Single().BoilerCounterUnit1KG)
    End Sub

    <Fact>
    Public Sub ShaftGeneratorsRunningTogetherGiveTheirEnergyOnce()
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Dim passage As New clsDRItem(header, "Sea") With {.HourBegin = "00:00", .HourEnd = "23:59"}
        Assert.Equal(1, passage.UpdateNew())
        Try
            Dim report As New clsDR(header.ItemStamp, Db.Vessel.VesselPrefix, Db.Vessel.VesselStatus.IsTimetableVessel, Db.Vessel.DatabaseConnectionString)
            ' An hour at sea on two main engines, both shaft generators delivering 500 kW: 1000 kWh.
            Dim day As String = header.DateDRBegin.ToString("yyyy-MM-dd")
            Dim data As New clsECODataColection({"Date;Time;ME1;ME2;SG1;SG2", day & ";10:00:00;120;120;500;500", day & ";11:00:00;120;120;500;500"},
                Matrix("Date [LT]", "0", "Date", "Time [LT]", "1", "Time", "ME1 [rpm]", "2", "ME1", "ME2 [rpm]", "3", "ME2",
                       "SG1 power [kW]", "4", "SG1", "SG2 power [kW]", "5", "SG2"), header.DateDRBegin)
            Assert.True(data.GetData(report, Db.Vessel), data.ErrorMessage)
            Assert.Equal(1000.0F, report.DRItems.DRItemsCollection(passage.ItemStamp).ExtraDataCE2)
        Finally
            ' Deleted, so that the jobs of other tests see no report of this test.
            header.UpdateDelete()
        End Try
    End Sub
End Class
