' Builds the body of a report table that lists rescheduled jobs, one row per job in the order of
' the given list. The first job is written into the cells of the row already defined in the
' designer. Every later job gets a new six-cell row appended to tabRescheduledJobs. For each job,
' its log items are loaded from the database, and the first item whose ValueType is "Period
' rescheduling" supplies the date and signature shown; without such an item both show "-". The
' parameterless constructor leaves the table exactly as designed.
Imports System.Drawing
Imports DevExpress.XtraPrinting

Public Class repMaSummRescheduledJobsSub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' If RescheduledJobsList is empty the loop never runs, and the designer row keeps its designed
    ''' text.
    ''' </summary>
    Public Sub New(ByVal RescheduledJobsList As clsMAJobList, ByVal DatabaseConnectionString As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Dim tabRowFont As New System.Drawing.Font("Arial", 9.75, FontStyle.Regular)
        Dim tabRowFontBold As New System.Drawing.Font("Arial", 9.75, FontStyle.Bold)

        ' Get all items related to job
        Dim i, j As Integer
        Dim JobItems As clsMALogItemItemList

        ' Loop through all rescheduled jobs
        For i = 0 To RescheduledJobsList.Count - 1

            ' Get job log items
            JobItems = New clsMALogItemItemList(RescheduledJobsList(i).ItemStamp, DatabaseConnectionString)

            ' Check if it is the first row
            If i = 0 Then

                ' Get first job object
                Dim FirstJob As clsMAJob
                ' Index 0 reuses the designer row instead of adding one, so the first job appears
                ' in the existing cells rather than after an unused row.
                FirstJob = RescheduledJobsList(i)

                ' Add data to corresponding cells
                tabcellNumber.Text = FirstJob.JobNumber
                tabcellTitle.Text = FirstJob.JobTitle
                ' Only the exact value "Hours" shows "Hours"; any other value, such as "Minutes"
                ' or an empty string, shows "Days".
                Select Case FirstJob.PeriodType
                    Case "Hours" : tabcellPeriodType.Text = "Hours"
                    Case Else : tabcellPeriodType.Text = "Days"
                End Select
                tabcellPeriodValue.Text = FirstJob.AdvanceDiffer.ToString
                ' These dashes stay in place when the loop below finds no rescheduling item.
                tabcellDate.Text = "-"
                tabcellSignature.Text = "-"

                ' Loop through items and search for period re-scheduling
                For j = 0 To JobItems.Count - 1

                    ' Exit For keeps the first matching item, so any later "Period rescheduling"
                    ' entries for the same job are ignored.
                    If JobItems(j).ValueType = "Period rescheduling" Then
                        tabcellDate.Text = JobItems(j).DateTime.ToShortDateString
                        tabcellSignature.Text = JobItems(j).LogUserName
                        Exit For
                    End If

                Next

            Else
                'Create new row
                Dim tabRow As New DevExpress.XtraReports.UI.XRTableRow

                ' Cells are created in the same order the first row fills its cells: number,
                ' title, period type, period value, date, signature. The widths 190 + 700 + 200 +
                ' 130 + 220 + 415 add up to 1855.
                For c = 0 To 5

                    'Create new cell
                    tabRow.Cells.Add(New DevExpress.XtraReports.UI.XRTableCell())

                    Select Case c
                        Case 0
                            tabRow.Cells(c).WidthF = 190
                            tabRow.Cells(c).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            tabRow.Cells(c).Font = tabRowFont
                            ' Cells get left, right and bottom borders but no top, so each
                            ' appended row closes against the bottom line of the row above it.
                            tabRow.Cells(c).Borders = (DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom)
                            tabRow.Cells(c).Text = RescheduledJobsList(i).JobNumber
                        Case 1
                            tabRow.Cells(c).WidthF = 700
                            tabRow.Cells(c).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            tabRow.Cells(c).Font = tabRowFont
                            tabRow.Cells(c).Borders = (DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom)
                            tabRow.Cells(c).Text = RescheduledJobsList(i).JobTitle
                        Case 2
                            tabRow.Cells(c).WidthF = 200
                            tabRow.Cells(c).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            tabRow.Cells(c).Font = tabRowFont
                            tabRow.Cells(c).Borders = (DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom)
                            ' The same rule applies as in the first row: anything other than
                            ' "Hours" is shown as "Days".
                            Select Case RescheduledJobsList(i).PeriodType
                                Case "Hours" : tabRow.Cells(c).Text = "Hours"
                                Case Else : tabRow.Cells(c).Text = "Days"
                            End Select
                        Case 3
                            tabRow.Cells(c).WidthF = 130
                            tabRow.Cells(c).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            tabRow.Cells(c).Font = tabRowFont
                            tabRow.Cells(c).Borders = (DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom)
                            tabRow.Cells(c).Text = RescheduledJobsList(i).AdvanceDiffer.ToString
                        Case 4
                            tabRow.Cells(c).WidthF = 220
                            tabRow.Cells(c).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            tabRow.Cells(c).Font = tabRowFont
                            tabRow.Cells(c).Borders = (DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom)
                            tabRow.Cells(c).Text = "-"

                            ' Loop through items and search for period re-scheduling
                            For j = 0 To JobItems.Count - 1

                                If JobItems(j).ValueType = "Period rescheduling" Then
                                    tabRow.Cells(c).Text = JobItems(j).DateTime.ToShortDateString
                                    Exit For
                                End If

                            Next
                        Case 5
                            tabRow.Cells(c).WidthF = 415
                            tabRow.Cells(c).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            tabRow.Cells(c).Font = tabRowFont
                            tabRow.Cells(c).Borders = (DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom)
                            tabRow.Cells(c).Text = "-"

                            ' Loop through items and search for period re-scheduling
                            For j = 0 To JobItems.Count - 1

                                If JobItems(j).ValueType = "Period rescheduling" Then
                                    tabRow.Cells(c).Text = JobItems(j).LogUserName
                                    Exit For
                                End If

                            Next

                    End Select

                Next

                'Add row
                tabRescheduledJobs.Rows.Add(tabRow)

            End If

        Next

        tabRowFontBold.Dispose()
    End Sub

End Class
