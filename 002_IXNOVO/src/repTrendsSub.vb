''' <summary>
''' Fills the report table tabTrends with rows, using one of two layouts chosen by the constructor
''' overload. The first overload adds a shaded title row for each selected trend, followed by one
''' five-cell row per trend reading in the date range. The second adds a single title row holding
''' the job title, then one row per log report item; its last cell shows the result, in red when the
''' item did not pass. Both overloads call InitializeComponent before touching tabTrends, and both
''' read their data through Vessel.DatabaseConnectionString. When EncloseTable is False, no rows are
''' added and the control is hidden.
''' </summary>
Public Class repTrendsSub

    Sub New(ByVal relTrendsListSelected As ArrayList, ByVal relJobEditedItemStamp As String, ByVal relDateFrom As Date, ByVal relDateTo As Date, ByVal Vessel As clsVessel, ByVal EncloseTable As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If EncloseTable Then


            ' Reassigned on each pass of the outer loop, so it only ever refers to the trend
            ' currently being rendered.
            Dim relMATrend As clsMATrends

            ' A single font object is created once and shared by every title cell built in the
            ' loop below.
            Dim relFontTitle As New System.Drawing.Font("Arial", 10, FontStyle.Bold)

            Dim relTrendsList As clsMATrendsReportsList

            ' Trends are rendered in the order of relTrendsListSelected. Each entry's ToString
            ' value is the key for both lookups, and an empty list adds no rows at all.
            For relCnt As Integer = 0 To relTrendsListSelected.Count - 1

                relMATrend = New clsMATrends(relTrendsListSelected(relCnt).ToString, Vessel.DatabaseConnectionString)

                ' Loads this trend's readings for the job stamp, bounded by relDateFrom and
                ' relDateTo. If no readings come back, only the title row is added for this trend.
                relTrendsList = New clsMATrendsReportsList(relJobEditedItemStamp, relTrendsListSelected(relCnt).ToString, relDateFrom, relDateTo, Vessel.DatabaseConnectionString)

                ' Trend title

                Dim rowTitle As New DevExpress.XtraReports.UI.XRTableRow

                ' A title row has a single cell, while data rows have five cells whose widths sum
                ' to 250 + 4 × 225 = 1150.
                rowTitle.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                rowTitle.Cells(0).WidthF = 1145
                rowTitle.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                ' There is no top border, so each row draws only its bottom edge under the row
                ' above and stacked rows show a single line between them.
                rowTitle.Cells(0).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                rowTitle.Cells(0).BackColor = Color.WhiteSmoke
                rowTitle.Cells(0).Font = relFontTitle
                rowTitle.Cells(0).Text = relMATrend.TrendTitle

                ' The title row is added before the readings loop, so each trend's readings appear
                ' directly under its own title.
                tabTrends.Rows.Add(rowTitle)

                For relCnt1 As Integer = 0 To relTrendsList.Count - 1

                    Dim row2 As New DevExpress.XtraReports.UI.XRTableRow

                    ' Each pass appends a new cell and then styles it. Cells(relCnt2) is always
                    ' the cell just added, because cells are appended in index order starting from
                    ' an empty row.
                    For relCnt2 As Integer = 0 To 4

                        row2.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                        Select Case relCnt2

                            Case 0

                                row2.Cells(relCnt2).WidthF = 250
                                row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                ' Only the first column gets a left border. The other columns draw
                                ' only right and bottom edges, so neighbouring cells share one
                                ' vertical line.
                                row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                row2.Cells(relCnt2).Text = relTrendsList(relCnt1).TrendDate.ToShortDateString

                            Case 1

                                row2.Cells(relCnt2).WidthF = 225
                                row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                row2.Cells(relCnt2).Text = relTrendsList(relCnt1).RunHours.ToString

                            Case 2

                                row2.Cells(relCnt2).WidthF = 225
                                row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' The value is converted with CDbl and then shown to two decimals,
                                ' for example 3.14159 becomes "3.14".
                                row2.Cells(relCnt2).Text = Math.Round(CDbl(relTrendsList(relCnt1).TrendValue), 2).ToString

                            Case 3

                                row2.Cells(relCnt2).WidthF = 225
                                row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                row2.Cells(relCnt2).Text = relTrendsList(relCnt1).TrendUnitTitle.ToString

                            Case 4

                                row2.Cells(relCnt2).WidthF = 225
                                row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' Trend rows have no result value, so a dash fills the fifth
                                ' column and keeps the same column layout as the job-based
                                ' overload.
                                row2.Cells(relCnt2).Text = "-"

                        End Select

                    Next

                    tabTrends.Rows.Add(row2)

                Next

            Next

        Else

            ' With EncloseTable False nothing is built, and the control is hidden rather than
            ' shown as an empty table.
            Me.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Renders one job's log report items instead of a set of trends. relDateFrom and relDateTo are
    ''' not used here, so the rows are exactly the items already in relReportsList.
    ''' </summary>
    Sub New(ByVal relReportsList As clsMALogReportItemList, ByVal relJobEditedItemStamp As String, ByVal relDateFrom As Date, ByVal relDateTo As Date, ByVal Vessel As clsVessel, ByVal EncloseTable As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If EncloseTable Then


            Dim relFontTitle As New System.Drawing.Font("Arial", 10, FontStyle.Bold)

            ' Trend title

            Dim rowTitle As New DevExpress.XtraReports.UI.XRTableRow

            rowTitle.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

            rowTitle.Cells(0).WidthF = 1145
            rowTitle.Cells(0).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
            rowTitle.Cells(0).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
            rowTitle.Cells(0).BackColor = Color.WhiteSmoke
            rowTitle.Cells(0).Font = relFontTitle

            ' The job is loaded once before the loop and supplies both the title text and the unit
            ' shown in every row.
            Dim relMAJob As New clsMAJob(relJobEditedItemStamp, Vessel.DatabaseConnectionString, Vessel.DatabaseConnectionString, True)

            rowTitle.Cells(0).Text = relMAJob.JobTitle

            tabTrends.Rows.Add(rowTitle)


            ' Rows follow the order of relReportsList, and an empty list leaves only the title
            ' row.
            For relCnt1 As Integer = 0 To relReportsList.Count - 1

                Dim row2 As New DevExpress.XtraReports.UI.XRTableRow

                For relCnt2 As Integer = 0 To 4

                    row2.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell)

                    Select Case relCnt2

                        Case 0

                            row2.Cells(relCnt2).WidthF = 250
                            row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            row2.Cells(relCnt2).Text = relReportsList(relCnt1).DateTime.ToShortDateString

                        Case 1

                            row2.Cells(relCnt2).WidthF = 225
                            row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            row2.Cells(relCnt2).Text = relReportsList(relCnt1).RunHours.ToString

                        Case 2

                            row2.Cells(relCnt2).WidthF = 225
                            row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' The APN value is converted with CDbl and rounded to two decimals,
                            ' the same way the trend overload formats its values.
                            row2.Cells(relCnt2).Text = Math.Round(CDbl(relReportsList(relCnt1).APNValue), 2).ToString

                        Case 3

                            row2.Cells(relCnt2).WidthF = 225
                            row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' Every row shows the job's single APN unit rather than a unit per
                            ' item.
                            row2.Cells(relCnt2).Text = relMAJob.APNUnit

                        Case 4

                            row2.Cells(relCnt2).WidthF = 225
                            row2.Cells(relCnt2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            row2.Cells(relCnt2).Borders = DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            row2.Cells(relCnt2).Text = relReportsList(relCnt1).APNResult

                            ' Only a result whose text equals "Not passed" is coloured red, and
                            ' all other results keep the default colour.
                            If relReportsList(relCnt1).APNResult = "Not passed" Then
                                row2.Cells(relCnt2).ForeColor = Color.Red
                            End If

                    End Select

                Next

                tabTrends.Rows.Add(row2)

            Next

        Else

            ' Same behaviour as the first overload: when the table is not wanted, the control is
            ' hidden.
            Me.Visible = False

        End If

    End Sub

End Class
