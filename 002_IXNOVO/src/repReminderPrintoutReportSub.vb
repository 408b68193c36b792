' Fills a printable table with one line per report item in the given list. For each item it builds
' a clsMAJob from that item's vessel connection strings and loads it by job number to get its
' ConfirmPosition. The first item's values go into the table row that already exists from the
' designer. Each later item gets a new five-cell row appended to tabReports, and all of these rows
' share the same two fonts.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Public Class repReminderPrintoutReportSub

    ''' <summary>
    ''' InitializeComponent must run before the loop, because it creates the designer cells and
    ''' tabReports that the loop writes to. An empty list skips the loop, so no rows are added and
    ''' the designer cells keep their text.
    ''' </summary>
    Public Sub New(ByRef ReportsList As clsMALogReportItemList)

        ' This call is required by the designer.
        InitializeComponent()

        ' These fonts are created once and reused by every appended cell; only the confirm column
        ' uses the bold one.
        Dim boldFont As New System.Drawing.Font("Arial", 9.0, FontStyle.Bold)
        Dim normalFont As New System.Drawing.Font("Arial", 9.0, FontStyle.Regular)

        Dim ItemJob As clsMAJob

        For i As Integer = 0 To ReportsList.Count - 1

            ' A new job object is built for each item, so items from different vessels each read
            ' through their own connection strings.
            ItemJob = New clsMAJob(ReportsList.Item(i).Vessel.DatabaseConnectionString, ReportsList.Item(i).Vessel.VesselsConnectionString, True, True)
            ItemJob.LoadByNumber(ReportsList(i).JobNumber, True)

            ' With three items, item 0 fills the existing row and items 1 and 2 append two rows,
            ' giving three rows in total.
            If i = 0 Then

                With ReportsList.Item(i)

                    cellJobNumber.Text = .JobNumber
                    cellReportDate.Text = .DateTime.ToShortDateString
                    cellReportTitle.Text = .JobTitle
                    cellReportedBy.Text = .LogUserName
                    cellConfirmPosition.Text = ItemJob.ConfirmPosition

                End With

            Else

                Dim row As New DevExpress.XtraReports.UI.XRTableRow

                With row

                    ' Cells are added in column order: job number, date, title, user, confirm.
                    ' Their widths add up to 160+200+800+370+309 = 1839.
                    For j As Integer = 0 To 4

                        Dim cell As New DevExpress.XtraReports.UI.XRTableCell

                        .Cells.Add(cell)

                        Select Case j

                            Case 0 'Job Number

                                .Cells(j).WidthF = 160.0
                                .Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                                .Cells(j).Font = normalFont
                                ' No top border is drawn, so each new row relies on the bottom
                                ' line of the row above it.
                                .Cells(j).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                                cell.Text = ReportsList.Item(i).JobNumber

                            Case 1 'Report Date

                                .Cells(j).WidthF = 200.0
                                .Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                .Cells(j).Font = normalFont
                                .Cells(j).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                                cell.Text = ReportsList.Item(i).DateTime.ToShortDateString

                            Case 2 'Report Title

                                .Cells(j).WidthF = 800.0
                                .Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                                .Cells(j).Font = normalFont
                                .Cells(j).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                                cell.Text = ReportsList.Item(i).JobTitle

                            Case 3 'ReportUser

                                .Cells(j).WidthF = 370.0
                                .Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                                .Cells(j).Font = normalFont
                                .Cells(j).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                                cell.Text = ReportsList.Item(i).LogUserName

                            Case 4 'Confirm

                                .Cells(j).WidthF = 309.0
                                .Cells(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                .Cells(j).Font = boldFont
                                .Cells(j).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                                ' This value comes from the loaded job, not from the report item.
                                cell.Text = ItemJob.ConfirmPosition

                        End Select

                    Next

                End With

                tabReports.Rows.Add(row)

            End If

        Next

    End Sub

End Class
