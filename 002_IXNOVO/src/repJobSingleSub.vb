' Fills a report table with one row per job log entry, showing each entry's short date, details
' and reporting user. The parameterless constructor only builds the designed layout. The list
' constructor writes the first entry into the cells already in the layout, then adds a new
' three-cell row for each later entry, in list order.
Imports System.Drawing
Imports DevExpress.XtraReports.UI
Public Class repJobSingleSub
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' If JobReports is empty the loop never runs, and the designed cells keep whatever text they
    ''' were given at design time.
    ''' </summary>
    Public Sub New(ByVal JobReports As IXNOVO.clsMALogReportItemList)
        InitializeComponent()

        Dim CellFont As New Font("Arial", 9.75, FontStyle.Regular)
        Dim CellFontBold As New Font("Arial", 9.75, FontStyle.Bold)

        For mReport = 0 To JobReports.Count - 1
            ' Index 0 reuses the existing cells rather than adding a row, so a list of three
            ' entries gives the designed row plus two added rows.
            If mReport = 0 Then
                With JobReports.Item(mReport)

                    tabcellDate.Text = .DateTime.ToShortDateString

                    tabcellDetails.Text = .Details

                    tabcellReportedBy.Text = .LogUserName
                End With
            Else
                Dim nRow As New XRTableRow

                For mCell As Integer = 0 To 2
                    nRow.Cells.Add(New XRTableCell)
                    Select Case mCell
                        Case 0
                            ' The three column widths, 220 + 1178 + 430, add up to 1828.
                            nRow.Cells.Item(mCell).WidthF = 220
                            nRow.Cells.Item(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            nRow.Cells.Item(mCell).Font = CellFont
                            nRow.Cells.Item(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right


                            nRow.Cells.Item(mCell).Text = JobReports.Item(mReport).DateTime.ToShortDateString


                        Case 1
                            nRow.Cells.Item(mCell).WidthF = 1178
                            nRow.Cells.Item(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            nRow.Cells.Item(mCell).Font = CellFont
                            nRow.Cells.Item(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right


                            nRow.Cells.Item(mCell).Text = JobReports.Item(mReport).Details

                        Case 2
                            nRow.Cells.Item(mCell).WidthF = 430
                            nRow.Cells.Item(mCell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            nRow.Cells.Item(mCell).Font = CellFont
                            nRow.Cells.Item(mCell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right


                            nRow.Cells.Item(mCell).Text = JobReports.Item(mReport).LogUserName
                    End Select
                Next

                ' Each row is appended after the previous one, so rows appear in JobReports index
                ' order.
                tabReports.Rows.Add(nRow)

            End If
        Next
        CellFontBold.Dispose()
    End Sub
End Class
