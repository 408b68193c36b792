' Fills a DevExpress report table with job log entries, one row per item of the list passed to the
' constructor. The first entry is written into the table's existing designed cells, and each later
' entry is appended as a newly built five-cell row styled in code. Columns run job number, title,
' details, date, user name in both cases.
Imports DevExpress.XtraReports.UI

Public Class repMaSummReportsJobsSub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal JobReportsList As clsMALogReportItemList, ByVal DatabaseConnectionString As String)
        InitializeComponent()

        Dim FontNormal As New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Dim FontNormalBold As New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)

        ' For an empty list Count - 1 is -1, so the loop never runs and the designed cells keep
        ' their design-time text.
        For rCounter As Integer = 0 To JobReportsList.Count - 1
            ' Index 0 reuses the designed row, and only later indexes build new rows, so a
            ' three-item list gives one designed row plus two added rows.
            If rCounter = 0 Then
                With JobReportsList.Item(rCounter)
                    tabcellNumber.Text = .JobNumber
                    tabcellTitle.Text = .JobTitle
                    tabcellReport.Text = .Details
                    ' The short date format follows the current culture, and only the date part of
                    ' the log time is printed.
                    tabcellDate.Text = .DateTime.ToShortDateString
                    tabcellSignature.Text = .LogUserName
                End With
            Else
                Dim nXrTableRow As New XRTableRow()
                ' Cells are added one per pass and then set up by position, so each Case number
                ' must stay in step with the column order of the designed row.
                For cCounter As Integer = 0 To 4
                    nXrTableRow.Cells.Add(New XRTableCell())
                    Select Case cCounter
                        Case 0
                            ' The five added widths sum to 1855 (190+500+530+220+415).
                            nXrTableRow.Cells(cCounter).WidthF = 190
                            nXrTableRow.Cells(cCounter).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            nXrTableRow.Cells(cCounter).Font = FontNormal
                            ' All Xor Top clears only the top flag, leaving left, right and bottom
                            ' borders, so the line between two entries comes from the bottom
                            ' border of the row above.
                            nXrTableRow.Cells(cCounter).Borders = DevExpress.XtraPrinting.BorderSide.All Xor DevExpress.XtraPrinting.BorderSide.Top
                            nXrTableRow.Cells(cCounter).Text = JobReportsList.Item(rCounter).JobNumber
                        Case 1
                            nXrTableRow.Cells(cCounter).WidthF = 500
                            nXrTableRow.Cells(cCounter).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            nXrTableRow.Cells(cCounter).Font = FontNormal
                            nXrTableRow.Cells(cCounter).Borders = DevExpress.XtraPrinting.BorderSide.All Xor DevExpress.XtraPrinting.BorderSide.Top
                            nXrTableRow.Cells(cCounter).Text = JobReportsList.Item(rCounter).JobTitle
                        Case 2
                            nXrTableRow.Cells(cCounter).WidthF = 530
                            nXrTableRow.Cells(cCounter).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            nXrTableRow.Cells(cCounter).Font = FontNormal
                            nXrTableRow.Cells(cCounter).Borders = DevExpress.XtraPrinting.BorderSide.All Xor DevExpress.XtraPrinting.BorderSide.Top
                            nXrTableRow.Cells(cCounter).Text = JobReportsList.Item(rCounter).Details
                        Case 3
                            nXrTableRow.Cells(cCounter).WidthF = 220
                            nXrTableRow.Cells(cCounter).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            nXrTableRow.Cells(cCounter).Font = FontNormal
                            nXrTableRow.Cells(cCounter).Borders = DevExpress.XtraPrinting.BorderSide.All Xor DevExpress.XtraPrinting.BorderSide.Top
                            nXrTableRow.Cells(cCounter).Text = JobReportsList.Item(rCounter).DateTime.ToShortDateString
                        Case 4
                            nXrTableRow.Cells(cCounter).WidthF = 415
                            nXrTableRow.Cells(cCounter).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            nXrTableRow.Cells(cCounter).Font = FontNormal
                            nXrTableRow.Cells(cCounter).Borders = DevExpress.XtraPrinting.BorderSide.All Xor DevExpress.XtraPrinting.BorderSide.Top
                            nXrTableRow.Cells(cCounter).Text = JobReportsList.Item(rCounter).LogUserName
                    End Select
                Next cCounter

                ' Rows are appended in list order, so the printed order follows the list.
                tabReportsJobs.Rows.Add(nXrTableRow)
            End If


        Next rCounter


        FontNormalBold.Dispose()
    End Sub


End Class
