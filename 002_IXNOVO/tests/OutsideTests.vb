Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>The jobs that reach outside code: the spare parts import from an Excel workbook, and synchronization files by mail.</summary>
<Collection("System")>
Public Class OutsideTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    <Fact>
    Public Sub SparePartsAreImportedFromAWorkbook()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Assert.Equal(1, New clsMAUnit(cs, Db.Vessel.VesselsConnectionString) With {.UnitTitle = "pcs"}.UpdateNew(False))
        Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Engine store"}.UpdateNew())
        ' The workbook as Excel makes it: number prefix (A), part number (C), title (D), language (E), code (F), location (G),
        ' unit (H) and quantity (I), a row a part; a row with no part number takes the prefix and the last number plus 10.
        Dim workbookFile As String = Path.Combine(Db.Folder, "spare parts.xlsx")
        Dim excel As Object = CreateObject("Excel.Application")
        Dim book As Object = excel.Workbooks.Add()
        Dim sheet As Object = book.Worksheets(1)
        Dim rows As Object()() = {New Object() {"'12.34", "12.34.05", "Fuel filter", "ENG", "FF-100", "Engine store", "pcs", 4},
                                  New Object() {"'12.34", Nothing, "Uszczelka filtra", "POL", "FG-7", "Engine store", "pcs", 10}}
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To 7
                sheet.Range("ACDEFGHI".Substring(c, 1) & (r + 2).ToString).Value = rows(r)(c)
            Next
        Next
        book.SaveAs(workbookFile)
        book.Close()
        excel.Quit()

        ' Opened as the vessel options open it, and filled in as the user fills it in.
        Using dialog As New dlgImportSpareParts(Db.Vessel)
            dialog.Show()
            For Each field As String() In {({"txtImportFile", workbookFile}), ({"txtSparePartsPage", "Sheet1"}), ({"txtFromRow", "2"}), ({"txtToRow", "3"})}
                dialog.Controls.Find(field(0), True).Single().Text = field(1)
            Next
            CType(dialog.Controls.Find("cbtOK", True).Single(), Button).PerformClick()
        End Using

        Dim filter As New clsMAComponent("12.34-5", cs, False, Db.Vessel.VesselsConnectionString, "Polish")
        Assert.Equal({"FF-100", "Fuel filter", "Fuel filter", "12.34"}, {filter.CodeNumber, filter.ComponentTitleUni, filter.ComponentTitleEng, filter.ComponentNumberOwner})
        Assert.True(filter.IsPart)
        Assert.Equal(4, filter.InStock)
        Assert.Equal("Engine store", filter.Location.LocationTitle)
        Assert.Equal("pcs", filter.Unit.UnitTitle)
        Dim gasket As New clsMAComponent("12.34-15", cs, False, Db.Vessel.VesselsConnectionString, "Polish")
        Assert.Equal({"FG-7", "Uszczelka filtra", ""}, {gasket.CodeNumber, gasket.ComponentTitleUni, gasket.ComponentTitleEng})
        Assert.Equal(10, gasket.InStock)
    End Sub
End Class
