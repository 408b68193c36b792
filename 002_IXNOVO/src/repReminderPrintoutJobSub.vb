' Fills a report table with one block of up to 500 maintenance jobs from a job list, picked by
' part number. The first job in the block is written into the cells placed on the designer's
' table, and every later job appends its own rows below them. Each job takes two rows: identity,
' period, last report and due value, then layout, confirmation, component, period type, remaining
' hours and a status. In checklist mode each job also gets a description row and a remarks row. A
' single hidden RichTextBox turns RTF remarks into plain text for every job and is disposed at the
' end.
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel

''' <summary>
''' Relies on the designer's tabJobs table having at least four rows, where rows 2 and 3 hold the
''' description and remarks cells of the first job.
''' </summary>
Public Class repReminderPrintoutJobSub
    ''' <summary>
    ''' PartNumber picks which 500-job block is printed, IsCheckList adds the description and
    ''' remarks rows, and nReportType decides where the remarks text comes from.
    ''' </summary>
    Public Sub New(ByRef JobList As clsMAJobList, _
                   ByVal PartNumber As Integer, _
                   ByVal IsCheckList As Boolean, _
                   Optional ByVal nReportType As String = "")

        ' Constructor
        '-------------
        InitializeComponent()

        ' Used only to convert RTF to plain text: setting Rtf and then reading Text strips the
        ' formatting. The one instance is reused for every job.
        Dim TextHelp As New System.Windows.Forms.RichTextBox
        ' One bold font object is shared by the bold cells of every appended first row, and by
        ' nothing else.
        Dim FontJobNumber As New Font("Arial", 9, FontStyle.Bold)
        ' Both bounds stay 0 when PartNumber matches no case, so only the job at index 0 is
        ' printed.
        Dim StartIndex As Integer = 0
        Dim EndIndex As Integer = 0

        '* Setup parts
        '-------------
        Select Case PartNumber
            ' The whole list is printed here; an empty list gives EndIndex -1, so the loop does
            ' not run.
            Case 0                          '  Print every jobs (Test purpose)
                StartIndex = 0
                EndIndex = JobList.Count - 1
            ' Block n covers indexes 500*(n-1) to 500*n-1, with the end clamped to the last index.
            ' With 1234 jobs, part 3 prints 1000..1233. Part 4 would start at 1500, above the end
            ' of 1233, so the loop is skipped and the designer cells keep their design-time text.
            Case 1                          '  First 500 jobs
                StartIndex = 0
                If (JobList.Count - 1) > 499 Then
                    EndIndex = 499
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 2                          '  2nd 500 jobs
                StartIndex = 500
                If (JobList.Count - 1) > 999 Then
                    EndIndex = 999
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 3                          '  3nd 500 jobs
                StartIndex = 1000
                If (JobList.Count - 1) > 1499 Then
                    EndIndex = 1499
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 4                          '  4nd 500 jobs
                StartIndex = 1500
                If (JobList.Count - 1) > 1999 Then
                    EndIndex = 1999
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 5                          '  5nd 500 jobs
                StartIndex = 2000
                If (JobList.Count - 1) > 2499 Then
                    EndIndex = 2499
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 6                          '  6nd 500 jobs
                StartIndex = 2500
                If (JobList.Count - 1) > 2999 Then
                    EndIndex = 2999
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 7                          '  7nd 500 jobs
                StartIndex = 3000
                If (JobList.Count - 1) > 3499 Then
                    EndIndex = 3499
                Else
                    EndIndex = JobList.Count - 1
                End If
            Case 8                          '  8nd 500 jobs
                StartIndex = 3500
                If (JobList.Count - 1) > 3999 Then
                    EndIndex = 3999
                Else
                    EndIndex = JobList.Count - 1
                End If
        End Select


        '* Loop for each jobs
        '-------------------
        For i As Integer = StartIndex To EndIndex

            ' Only the first job of the block fills the designer's existing cells, so each printed
            ' block begins with the designed row layout and formatting. Every following job
            ' appends new rows after it.
            If i = StartIndex Then

                '* First row, ie reuse the existing table
                '----------------------------------------
                With JobList.Item(i)
                    cellJobNumber.Text = .JobNumber
                    cellIncharged.Text = .Incharged
                    cellTitle.Text = .JobTitle
                    cellPeriodValue.Text = .Period.ToString
                    ' The last-report column shows run hours for "H" jobs and a short date for any
                    ' other period type, or a dash when the job was never reported.
                    If .IsReported = True Then
                        If JobList.Item(i).PeriodType = "H" Then
                            cellLastReportValue.Text = .LastReportRunHours.ToString     ' Last report date run hours
                        Else
                            cellLastReportValue.Text = .LastReportDate.ToShortDateString    ' Last report date (for calendar period type)
                        End If
                    Else
                        cellLastReportValue.Text = "-"     ' No report were run
                    End If

                    ' For "H" jobs the fourth cell of the second row shows the remaining hours.
                    ' For example, due at 12000 with 11500 actual gives "500 H". Calendar jobs
                    ' leave that cell with its design text.
                    If .PeriodType = "H" Then
                        cellLastReportType.Text = (.DueRunHours - .ActualRunHours).ToString & " H"      ' Remaining for H type
                        cellDueValue.Text = .DueRunHours.ToString           ' Due date for H type
                    Else
                        cellDueValue.Text = .DueDate.ToShortDateString      ' Due date for calendar period type
                    End If
                    cellLayoutNumber.Text = .LayoutNumber
                    cellConfirmed.Text = .ConfirmPosition
                    cellComponent.Text = .ComponentNumber & " " & .ComponentTitle
                    cellPeriodType.Text = .PeriodType

                    ' The status comes from three separate Ifs, and a later match overwrites an
                    ' earlier one. With an alert of 80, PercentGone 85 gives "In window". With an
                    ' alert of 110, PercentGone 105 is first set to "Planned" and then overwritten
                    ' by "Overdue".
                    If .PeriodType = "H" Then
                        If .PercentGone < .RunHoursAlert Then
                            cellStatus.Text = "Planned"
                        End If
                        If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
                            cellStatus.Text = "In window"
                        End If
                        If .PercentGone > 100 Then
                            cellStatus.Text = "Overdue"
                        End If
                    Else
                        ' The calendar window runs from DueWindowDate through DueDate, both
                        ' inclusive, compared against today's date alone. A job due today is "In
                        ' window", and the day after it is "Overdue".
                        If Date.Today.Date < .DueWindowDate Then
                            cellStatus.Text = "Planned"
                        End If
                        If Date.Today.Date >= .DueWindowDate And Date.Today.Date <= .DueDate Then
                            cellStatus.Text = "In window"
                        End If
                        If Date.Today.Date > .DueDate Then
                            cellStatus.Text = "Overdue"
                        End If
                    End If

                    ' Only "Overdue" and "In window" change colour. "Planned" keeps the designer's
                    ' fore colour.
                    If cellStatus.Text = "Overdue" Then
                        cellStatus.ForeColor = Color.Red
                    End If
                    If cellStatus.Text = "In window" Then
                        cellStatus.ForeColor = Color.Orange
                    End If

                    ' Outside checklist mode the designer's description and remarks rows are
                    ' hidden. Later jobs add no such rows, so each job shows exactly two rows.
                    If IsCheckList = False Then
                        tabJobs.Rows(2).Visible = False
                        tabJobs.Rows(3).Visible = False
                        cellJobDescription.Visible = False
                        cellCheckMark.Visible = False
                        cellCheckRemarks.Visible = False
                    Else
                        cellJobDescription.Text = .Description
                        ' "Automation" and "Megatest" expect ComponentRemarks to hold RTF and show
                        ' its plain text. An empty type writes a placeholder followed by blank
                        ' lines as writing space. Any other value leaves the designer text in
                        ' place.
                        Select Case nReportType
                            Case "Automation"
                                TextHelp.Rtf = .ComponentRemarks
                                cellCheckRemarks.Text = TextHelp.Text
                            Case "Megatest"
                                TextHelp.Rtf = .ComponentRemarks
                                cellCheckRemarks.Text = TextHelp.Text
                            Case ""
                                cellCheckRemarks.Text = "Check remarks" & vbCrLf & vbCrLf
                        End Select
                    End If

                End With
            Else

                '* Other rows, create new row cell
                '---------------------------------
                Dim XrTableRowC1 As New XRTableRow
                ' The first row of each appended job mirrors the designer's first row. Its six
                ' widths add up to 1840 (160+300+860+130+180+210), the same total as the remarks
                ' row's 160+1680, so the columns line up.
                For cellc As Integer = 0 To 5
                    XrTableRowC1.Cells.Add(New XRTableCell)
                    Select Case cellc
                        Case 0
                            XrTableRowC1.Cells(cellc).WidthF = 160
                            XrTableRowC1.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                            ' In DevExpress BorderSide flags, 7 is Left|Top|Right. The bottom is
                            ' left open so this row and the next, which uses 13
                            ' (Left|Right|Bottom), read as one box per job.
                            XrTableRowC1.Cells(cellc).Borders = 7
                            XrTableRowC1.Cells(cellc).Font = FontJobNumber
                            CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).JobNumber
                        Case 1
                            XrTableRowC1.Cells(cellc).WidthF = 300
                            XrTableRowC1.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                            XrTableRowC1.Cells(cellc).Font = FontJobNumber
                            XrTableRowC1.Cells(cellc).Borders = 7
                            CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).Incharged
                        Case 2
                            XrTableRowC1.Cells(cellc).WidthF = 860
                            XrTableRowC1.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                            XrTableRowC1.Cells(cellc).Font = FontJobNumber
                            XrTableRowC1.Cells(cellc).Borders = 7
                            CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).JobTitle
                        Case 3
                            XrTableRowC1.Cells(cellc).WidthF = 130
                            XrTableRowC1.Cells(cellc).TextAlignment = TextAlignment.TopCenter
                            XrTableRowC1.Cells(cellc).Font = FontJobNumber
                            XrTableRowC1.Cells(cellc).Borders = 7
                            CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).Period.ToString
                        ' Unlike the other cells of this row, the last-report cell is not given
                        ' the bold font.
                        Case 4
                            XrTableRowC1.Cells(cellc).WidthF = 180
                            XrTableRowC1.Cells(cellc).TextAlignment = TextAlignment.TopCenter
                            XrTableRowC1.Cells(cellc).Borders = 7
                            If JobList.Item(i).IsReported = True Then
                                If JobList.Item(i).PeriodType = "H" Then
                                    CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).LastReportRunHours.ToString    ' Last report date for H type
                                Else
                                    CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).LastReportDate.ToShortDateString   ' Last report date for calendar period type
                                End If
                            Else
                                CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = "-"    ' No report were run
                            End If
                        Case 5
                            XrTableRowC1.Cells(cellc).WidthF = 210
                            XrTableRowC1.Cells(cellc).TextAlignment = TextAlignment.TopCenter
                            XrTableRowC1.Cells(cellc).Font = FontJobNumber
                            XrTableRowC1.Cells(cellc).Borders = 7
                            If JobList.Item(i).PeriodType = "H" Then
                                CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).DueRunHours.ToString      ' Duedate for H type
                            Else
                                CType(XrTableRowC1.Cells(cellc), XRTableCell).Text = JobList.Item(i).DueDate.ToShortDateString ' Duedate for calendar type
                            End If

                    End Select
                Next
                ' Rows are appended in loop order, so each job's rows follow those of the previous
                ' job.
                tabJobs.Rows.Add(XrTableRowC1)

                Dim XrTableRowC2 As New XRTableRow
                For cellc As Integer = 0 To 5
                    XrTableRowC2.Cells.Add(New XRTableCell)
                    Select Case cellc
                        Case 0
                            XrTableRowC2.Cells(cellc).WidthF = 160
                            XrTableRowC2.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                            XrTableRowC2.Cells(cellc).Borders = 13
                            CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = JobList.Item(i).LayoutNumber
                        Case 1
                            XrTableRowC2.Cells(cellc).WidthF = 300
                            XrTableRowC2.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                            XrTableRowC2.Cells(cellc).Borders = 13
                            CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = JobList.Item(i).ConfirmPosition
                        Case 2
                            XrTableRowC2.Cells(cellc).WidthF = 860
                            XrTableRowC2.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                            XrTableRowC2.Cells(cellc).Borders = 13
                            CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = JobList.Item(i).ComponentNumber & " " & JobList.Item(i).ComponentTitle
                        Case 3
                            XrTableRowC2.Cells(cellc).WidthF = 130
                            XrTableRowC2.Cells(cellc).TextAlignment = TextAlignment.TopCenter
                            XrTableRowC2.Cells(cellc).Borders = 13
                            CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = JobList.Item(i).PeriodType
                        ' The cell stays empty for calendar jobs, because only "H" jobs have
                        ' remaining hours to show.
                        Case 4
                            XrTableRowC2.Cells(cellc).WidthF = 180
                            XrTableRowC2.Cells(cellc).TextAlignment = TextAlignment.TopCenter
                            XrTableRowC2.Cells(cellc).Borders = 13
                            If JobList.Item(i).PeriodType = "H" Then
                                CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = (JobList.Item(i).DueRunHours - JobList.Item(i).ActualRunHours).ToString & " H"
                            End If
                        ' Same status rule and colours as for the first job, applied to the new
                        ' cell.
                        Case 5
                            XrTableRowC2.Cells(cellc).WidthF = 210
                            XrTableRowC2.Cells(cellc).TextAlignment = TextAlignment.TopCenter
                            XrTableRowC2.Cells(cellc).Borders = 13
                            If JobList.Item(i).PeriodType = "H" Then
                                If JobList.Item(i).PercentGone < JobList.Item(i).RunHoursAlert Then
                                    CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "Planned"
                                End If
                                If JobList.Item(i).PercentGone >= JobList.Item(i).RunHoursAlert And JobList.Item(i).PercentGone <= 100 Then
                                    CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "In window"
                                End If
                                If JobList.Item(i).PercentGone > 100 Then
                                    CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "Overdue"
                                End If
                            Else
                                If Date.Today.Date < JobList.Item(i).DueWindowDate Then
                                    CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "Planned"
                                End If
                                If Date.Today.Date >= JobList.Item(i).DueWindowDate And Date.Today.Date <= JobList.Item(i).DueDate Then
                                    CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "In window"
                                End If
                                If Date.Today.Date > JobList.Item(i).DueDate Then
                                    CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "Overdue"
                                End If
                            End If
                            If CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "Overdue" Then
                                XrTableRowC2.Cells(cellc).ForeColor = Color.Red
                            End If
                            If CType(XrTableRowC2.Cells(cellc), XRTableCell).Text = "In window" Then
                                XrTableRowC2.Cells(cellc).ForeColor = Color.Orange
                            End If
                    End Select
                Next
                tabJobs.Rows.Add(XrTableRowC2)

                If IsCheckList = True Then

                    ' Checklist mode adds two rows per job: the description in one multi-line
                    ' cell, then a two-cell remarks row.
                    Dim XrTableRowC3 As New XRTableRow
                    Dim XrTableRowC4 As New XRTableRow

                    ' No width is set, as this row has a single cell.
                    XrTableRowC3.Cells.Add(New XRTableCell)
                    XrTableRowC3.Cells(0).TextAlignment = TextAlignment.TopLeft
                    XrTableRowC3.Cells(0).Borders = 13
                    CType(XrTableRowC3.Cells(0), XRTableCell).Multiline = True
                    CType(XrTableRowC3.Cells(0), XRTableCell).Text = JobList.Item(i).Description
                    tabJobs.Rows.Add(XrTableRowC3)

                    For cellc As Integer = 0 To 1
                        XrTableRowC4.Cells.Add(New XRTableCell)
                        Select Case cellc
                            Case 0
                                XrTableRowC4.Cells(cellc).WidthF = 160
                                XrTableRowC4.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                                XrTableRowC4.Cells(cellc).Borders = 13
                                XrTableRowC4.Cells(cellc).Font = New Font("Arial", 9)
                                CType(XrTableRowC4.Cells(cellc), XRTableCell).Multiline = True
                                ' The first cell of the remarks row is left blank, under the
                                ' layout-number column.
                                CType(XrTableRowC4.Cells(cellc), XRTableCell).Text = ""
                            Case 1
                                XrTableRowC4.Cells(cellc).WidthF = 1680

                                XrTableRowC4.Cells(cellc).TextAlignment = TextAlignment.TopLeft
                                XrTableRowC4.Cells(cellc).Borders = 13
                                XrTableRowC4.Cells(cellc).Font = New Font("Arial", 9)

                                CType(XrTableRowC4.Cells(cellc), XRTableCell).Multiline = True
                                ' Same remarks selection as for the first job, but here the
                                ' empty-type placeholder reads "Remarks".
                                Select Case nReportType
                                    Case "Automation"
                                        TextHelp.Rtf = JobList.Item(i).ComponentRemarks
                                        CType(XrTableRowC4.Cells(cellc), XRTableCell).Text = TextHelp.Text
                                    Case "Megatest"
                                        TextHelp.Rtf = JobList.Item(i).ComponentRemarks
                                        CType(XrTableRowC4.Cells(cellc), XRTableCell).Text = TextHelp.Text
                                    Case ""
                                        CType(XrTableRowC4.Cells(cellc), XRTableCell).Text = "Remarks" & vbCrLf & vbCrLf
                                End Select

                        End Select
                    Next
                    tabJobs.Rows.Add(XrTableRowC4)

                End If

            End If

        Next

        ' Disposed only after the loop, because every job's remarks conversion reuses the same
        ' control.
        TextHelp.Dispose()

    End Sub

End Class
