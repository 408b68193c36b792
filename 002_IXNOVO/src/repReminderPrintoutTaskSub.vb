' Renders a list of task headers into the tabTasks table of a DevExpress report, one row per task.
' The first task's values go into cells already laid out in the designer row, while every later
' task gets a new four-cell row built in code and appended below it. Both paths fill the columns
' in the same order: number, due date, title and displayed owner position.
Imports DevExpress.XtraReports.UI

Public Class repReminderPrintoutTaskSub
    ''' <summary>
    ''' InitializeComponent must run first so the designer cells and tabTasks exist before they are
    ''' written to. An empty list leaves the designer row as laid out and adds no rows.
    ''' </summary>
    Sub New(TasksList As clsTAHeaderList)
        InitializeComponent()
        ' Shared by every generated row: bold for the task number column, regular for the other
        ' three.
        Dim fntColHeader As New Font("Arial", 9.0!, FontStyle.Bold)
        Dim fntColContent As New Font("Arial", 9.0!, FontStyle.Regular)
        Dim objTAHeader As clsTAHeader
        ' Add rows: 
        For grTc = 0 To TasksList.Count - 1
            ' Index 0 reuses the existing designer row instead of adding one, so the table does
            ' not start with an unfilled row.
            If grTc = 0 Then
                objTAHeader = TasksList.Item(grTc)
                Me.cellTaskNumber.Font = fntColHeader
                Me.cellTaskNumber.Text = objTAHeader.TANumber
                Me.cellTaskDueDate.Text = objTAHeader.DateDue.ToShortDateString
                Me.cellTaskTitle.Text = objTAHeader.Title
                Me.cellTaskIncharged.Text = objTAHeader.OwnerPositionDisplayed
                objTAHeader = Nothing
            Else
                Dim tr As New XRTableRow()
                ' Add cells: 
                For tc = 0 To 3
                    ' The cell is added before the Select, so tr.Cells(tc) refers to the cell just
                    ' created.
                    tr.Cells.Add(New XRTableCell())

                    Select Case tc
                        Case 0
                            ' Generated column widths are 300, 200, 1050 and 290, which sum to
                            ' 1840 per row.
                            tr.Cells(tc).WidthF = 300.0!
                            tr.Cells(tc).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            tr.Cells(tc).Font = fntColHeader
                            tr.Cells(tc).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or _
                                            DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(tr.Cells(tc), XRTableCell).Text = TasksList.Item(grTc).TANumber
                        Case 1
                            tr.Cells(tc).WidthF = 200.0!
                            tr.Cells(tc).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            tr.Cells(tc).Font = fntColContent
                            tr.Cells(tc).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or _
                                            DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(tr.Cells(tc), XRTableCell).Text = TasksList.Item(grTc).DateDue.ToShortDateString
                        Case 2
                            tr.Cells(tc).WidthF = 1050.0!
                            tr.Cells(tc).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            tr.Cells(tc).Font = fntColContent
                            tr.Cells(tc).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or _
                                            DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(tr.Cells(tc), XRTableCell).Text = TasksList.Item(grTc).Title
                        Case 3
                            tr.Cells(tc).WidthF = 290.0!
                            tr.Cells(tc).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            tr.Cells(tc).Font = fntColContent
                            tr.Cells(tc).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or _
                                            DevExpress.XtraPrinting.BorderSide.Bottom
                            CType(tr.Cells(tc), XRTableCell).Text = TasksList.Item(grTc).OwnerPositionDisplayed
                    End Select

                Next tc

                ' Rows are appended in list order after the designer row.
                Me.tabTasks.Rows.Add(tr)
            End If
        Next
    End Sub
End Class
