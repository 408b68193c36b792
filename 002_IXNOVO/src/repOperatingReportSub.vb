''' <summary>
''' One table of the operating report: the caption detlblTableHeader and the table
''' dettabHeaderMain, whose three heading rows the callers fill and below which they add one row
''' of 18 cells per port and a summary row. Row 1 holds the cargo names from cell 3 and row 2 the
''' units from cell 5, so that cargo column k sits over cell k + 5 of the port rows.
''' </summary>
Public Class repOperatingReportSub

    ''' <summary>
    ''' Cargo columns the port rows can hold (cells 5 to 17).
    ''' </summary>
    Private Const CargoColumns As Integer = 13

    Public Sub New()
        InitializeComponent()

        procAddHeaderCell(rowHeaderTitles, "Port", 196)
        procAddHeaderCell(rowHeaderTitles, "Period", 294)
        procAddHeaderCell(rowHeaderTitles, "Numbers", 290)
        procAddHeaderCell(rowHeaderTitles, "Cargo", CargoColumns * 147)

        procAddHeaderCell(rowHeaderCargos, "", 196)
        procAddHeaderCell(rowHeaderCargos, "", 294)
        procAddHeaderCell(rowHeaderCargos, "", 290)
        For k As Integer = 1 To CargoColumns
            procAddHeaderCell(rowHeaderCargos, "", 147)
        Next

        procAddHeaderCell(rowHeaderUnits, "", 196)
        procAddHeaderCell(rowHeaderUnits, "From", 147)
        procAddHeaderCell(rowHeaderUnits, "To", 147)
        procAddHeaderCell(rowHeaderUnits, "From", 145)
        procAddHeaderCell(rowHeaderUnits, "To", 145)
        For k As Integer = 1 To CargoColumns
            procAddHeaderCell(rowHeaderUnits, "", 147)
        Next
    End Sub

    Private Sub procAddHeaderCell(Row As DevExpress.XtraReports.UI.XRTableRow, Text As String, Width As Single)
        Dim Cell As New DevExpress.XtraReports.UI.XRTableCell
        Cell.Text = Text
        Cell.WidthF = Width
        Cell.Font = New Font("Arial", 7, FontStyle.Bold)
        Row.Cells.Add(Cell)
    End Sub

End Class
