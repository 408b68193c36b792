' Fills the report's jobs table from one slice of a job list, picked by a part number that either
' takes the whole list or one 500-job window. The constructor first works out inclusive start and
' end indexes, then walks that range once. The first job in the range is written into the cells of
' the row already in the designer layout. Each later job gets a new 11-cell row built in code, in
' the same column order, and appended to tabJobs. Because the designer row is reused, the
' constructor must run after InitializeComponent.
Imports DevExpress.XtraReports.UI

Public Class repJobExecutionReportSub
    ''' <summary>
    ''' JobsList is only read here and never changed. PartNumber picks the slice: 0 means every job,
    ''' and 1 to 8 mean indexes (PartNumber-1)*500 through PartNumber*500-1, cut short at the last
    ''' job in the list.
    ''' </summary>
    Public Sub New(ByRef JobsList As clsMAJobList, ByVal PartNumber As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim intSourceBegin As Integer = 0
        ' Both bounds are inclusive indexes into JobsList. A PartNumber outside 0 to 8 matches no
        ' case, so both stay 0 and only the job at index 0 is shown.
        Dim intSourceEnd As Integer = 0

        ' Example: with 1234 jobs and PartNumber 3, the begin is 1000. Count-1 is 1233, which is
        ' not above 1499, so the end is 1233 and 234 jobs are shown.
        Select Case PartNumber
            Case 0
                intSourceBegin = 0
                ' For an empty list the end is -1, so the loop below never runs.
                intSourceEnd = JobsList.Count - 1
            Case 1
                intSourceBegin = 0
                ' Each numbered case caps the end at the last index of its 500-job block. Only a
                ' shorter list makes the end Count-1.
                If JobsList.Count - 1 > 499 Then
                    intSourceEnd = 499
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 2
                ' If the list has 500 jobs or fewer, the end (Count-1) falls below the begin of
                ' 500. The loop is then skipped and the designer row keeps whatever text the
                ' layout gives it.
                intSourceBegin = 500
                If JobsList.Count - 1 > 999 Then
                    intSourceEnd = 999
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 3
                intSourceBegin = 1000
                If JobsList.Count - 1 > 1499 Then
                    intSourceEnd = 1499
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 4
                intSourceBegin = 1500
                If JobsList.Count - 1 > 1999 Then
                    intSourceEnd = 1999
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 5
                intSourceBegin = 2000
                If JobsList.Count - 1 > 2499 Then
                    intSourceEnd = 2499
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 6
                intSourceBegin = 2500
                If JobsList.Count - 1 > 2999 Then
                    intSourceEnd = 2999
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 7
                intSourceBegin = 3000
                If JobsList.Count - 1 > 3499 Then
                    intSourceEnd = 3499
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
            Case 8
                intSourceBegin = 3500
                If JobsList.Count - 1 > 3999 Then
                    intSourceEnd = 3999
                Else
                    intSourceEnd = JobsList.Count - 1
                End If
        End Select

        ' The range is inclusive at both ends, so a slice from 0 to 499 yields exactly 500 jobs.
        For i As Integer = intSourceBegin To intSourceEnd
            With JobsList.Item(i)
                ' The first job of the slice reuses the designer row's cells instead of adding a
                ' row, so the table has no unused row at the top.
                If i = intSourceBegin Then
                    If .IsCriticalEquipment = True Then
                        ' "T" marks a critical item and an empty string marks any other.
                        tabcellCritical.Text = "T"
                    Else
                        tabcellCritical.Text = ""
                    End If
                    tabcellComponentNumber.Text = .ComponentNumber
                    tabcellComponentName.Text = .ComponentTitleEng
                    tabcellJobNumber.Text = .JobNumber
                    tabcellLayoutNumber.Text = .LayoutNumber
                    tabcellJobTitle.Text = .JobTitle
                    tabcellPeriodType.Text = .PeriodType
                    tabcellPeriodValue.Text = .Period.ToString
                    tabcellJobDescription.Text = .Description
                    ' When a job has never been reported, both the date and the run-hours cells
                    ' show "-" rather than default values.
                    If .IsReported = True Then
                        tabcellLastReportDate.Text = .LastReportDate.ToShortDateString
                        tabcellLastReportRunHours.Text = .LastReportRunHours.ToString
                    Else
                        tabcellLastReportDate.Text = "-"
                        tabcellLastReportRunHours.Text = "-"
                    End If
                Else
                    ' Every job after the first gets its own row. Its cell order matches the
                    ' designer row: critical flag, component number, component name, job number,
                    ' layout number, job title, period type, period value, description, last
                    ' report date, last report run hours.
                    Dim xrTableRow As New XRTableRow()
                    For cell As Integer = 0 To 10
                        ' Each cell is added before the Select runs, so Cells.Item(cell) always
                        ' refers to the cell just created.
                        xrTableRow.Cells.Add(New XRTableCell())
                        Select Case cell
                            Case 0
                                ' The eleven widths add up to 3940.
                                xrTableRow.Cells.Item(cell).WidthF = 125
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                ' Only the left, right and bottom borders are drawn. Each row's
                                ' top edge comes from the bottom border of the row above it.
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                If .IsCriticalEquipment = True Then
                                    xrTableRow.Cells.Item(cell).Text = "T"
                                Else
                                    xrTableRow.Cells.Item(cell).Text = ""
                                End If

                            Case 1
                                xrTableRow.Cells.Item(cell).WidthF = 320
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .ComponentNumber
                            Case 2
                                xrTableRow.Cells.Item(cell).WidthF = 700
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .ComponentTitleEng
                            Case 3
                                xrTableRow.Cells.Item(cell).WidthF = 200
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .JobNumber
                            Case 4
                                xrTableRow.Cells.Item(cell).WidthF = 160
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .LayoutNumber
                            Case 5
                                xrTableRow.Cells.Item(cell).WidthF = 700
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .JobTitle
                            Case 6
                                xrTableRow.Cells.Item(cell).WidthF = 130
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .PeriodType
                            Case 7
                                xrTableRow.Cells.Item(cell).WidthF = 150
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                xrTableRow.Cells.Item(cell).Text = .Period.ToString
                            Case 8
                                xrTableRow.Cells.Item(cell).WidthF = 1000
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' XRTableCell inherits from XRLabel, so the cast is what allows
                                ' Multiline to be set. With it on, long descriptions wrap inside
                                ' the 1000-wide cell instead of staying on one line.
                                CType(xrTableRow.Cells.Item(cell), DevExpress.XtraReports.UI.XRLabel).Multiline = True
                                xrTableRow.Cells.Item(cell).Text = .Description
                            Case 9
                                xrTableRow.Cells.Item(cell).WidthF = 230
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                ' The date uses the same rule as the designer row: the short date
                                ' when the job was reported, otherwise "-".
                                If .IsReported = True Then
                                    xrTableRow.Cells.Item(cell).Text = .LastReportDate.ToShortDateString
                                Else
                                    xrTableRow.Cells.Item(cell).Text = "-"
                                End If
                            Case 10
                                xrTableRow.Cells.Item(cell).WidthF = 225
                                xrTableRow.Cells.Item(cell).BackColor = Color.Transparent
                                xrTableRow.Cells.Item(cell).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                                xrTableRow.Cells.Item(cell).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                If .IsReported = True Then
                                    ' Run hours follow the same IsReported rule, so the date and
                                    ' hours cells always show "-" together.
                                    xrTableRow.Cells.Item(cell).Text = .LastReportRunHours.ToString
                                Else
                                    xrTableRow.Cells.Item(cell).Text = "-"
                                End If
                        End Select
                    Next
                    ' Rows are appended in list order, so the printed order follows the order of
                    ' JobsList within the slice.
                    tabJobs.Rows.Add(xrTableRow)
                End If
            End With
        Next


    End Sub
End Class
