' Builds a printed summary table of job period changes from a log list. The parameterless
' constructor only runs the designer setup, while the second constructor also fills the table. The
' first log entry is written into the cells of the row already placed in the designer, and each
' later entry gets a newly built six-cell row appended to the same table. Because of this, the
' column order, widths and formatting in the code have to match that designer row.
Imports DevExpress.XtraReports.UI

Public Class repMaSummPeriodChanged

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' If the log list is empty the loop body never runs, so the designer row keeps whatever text
    ''' it was given at design time.
    ''' </summary>
    Public Sub New(ByVal JobPeriodChangesLog As clsMALogItemItemList, ByVal DatabaseConnectionString As String)
        InitializeComponent()

        ' One font instance is assigned to every generated cell, so all added rows share it rather
        ' than each creating its own.
        Dim FontPlain As New Font("Arial", 9.75, FontStyle.Regular)
        Dim FontBold As New Font("Arial", 9.75, FontStyle.Bold)

        Dim i As Integer

        For i = 0 To JobPeriodChangesLog.Count - 1
            ' Entry 0 fills the existing designer row instead of adding a row, which keeps the
            ' designer's first-row layout.
            If i = 0 Then
                With JobPeriodChangesLog.Item(i)
                    tabcellNumber.Text = .ItemNumber
                    tabcellTitle.Text = .ItemTitle
                    tabcellPeriodFrom.Text = .FromValue
                    tabcellPeriodTo.Text = .ToValue
                    tabcellDate.Text = .DateTime.ToShortDateString
                    tabcellSignature.Text = .LogUserName & "(" & .LogUserPosition & ")"
                End With
            Else
                ' Rows for entries 1 onward are built from scratch, so every visual property the
                ' designer row has must be set here by hand.
                Dim NewRow As New DevExpress.XtraReports.UI.XRTableRow

                Dim j As Integer
                ' Each new row starts empty and a cell is added before it is styled, so
                ' Cells.Item(j) is always the cell added in this pass.
                For j = 0 To 5
                    Dim NewCell As New DevExpress.XtraReports.UI.XRTableCell
                    NewRow.Cells.Add(NewCell)
                    Select Case j
                        Case 0
                            ' The widths 190, 700, 165, 165, 220 and 415 add up to 1855 and line
                            ' up column by column with the designer row's cells.
                            NewRow.Cells.Item(j).WidthF = 190
                            NewRow.Cells.Item(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            NewRow.Cells.Item(j).Font = FontPlain
                            ' Adding distinct border flags works like combining them with Or.
                            ' There is no top border, so the bottom border of the row above serves
                            ' as the divider.
                            NewRow.Cells.Item(j).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
                            NewRow.Cells.Item(j).Text() = JobPeriodChangesLog.Item(i).ItemNumber
                        Case 1
                            NewRow.Cells.Item(j).WidthF = 700
                            NewRow.Cells.Item(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            NewRow.Cells.Item(j).Font = FontPlain
                            NewRow.Cells.Item(j).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
                            NewRow.Cells.Item(j).Text() = JobPeriodChangesLog.Item(i).ItemTitle
                        Case 2
                            NewRow.Cells.Item(j).WidthF = 165
                            NewRow.Cells.Item(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            NewRow.Cells.Item(j).Font = FontPlain
                            NewRow.Cells.Item(j).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
                            NewRow.Cells.Item(j).Text() = JobPeriodChangesLog.Item(i).FromValue
                        Case 3
                            NewRow.Cells.Item(j).WidthF = 165
                            NewRow.Cells.Item(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            NewRow.Cells.Item(j).Font = FontPlain
                            NewRow.Cells.Item(j).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
                            NewRow.Cells.Item(j).Text() = JobPeriodChangesLog.Item(i).ToValue
                        Case 4
                            NewRow.Cells.Item(j).WidthF = 220
                            NewRow.Cells.Item(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
                            NewRow.Cells.Item(j).Font = FontPlain
                            NewRow.Cells.Item(j).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
                            ' Only the date part is printed, formatted with the current culture's
                            ' short date pattern.
                            NewRow.Cells.Item(j).Text() = JobPeriodChangesLog.Item(i).DateTime.ToShortDateString
                        Case 5
                            NewRow.Cells.Item(j).WidthF = 415
                            NewRow.Cells.Item(j).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
                            NewRow.Cells.Item(j).Font = FontPlain
                            NewRow.Cells.Item(j).Borders = DevExpress.XtraPrinting.BorderSide.Left + DevExpress.XtraPrinting.BorderSide.Bottom + DevExpress.XtraPrinting.BorderSide.Right
                            ' Builds the same "Name(Position)" text as the first row, with no
                            ' space before the parenthesis.
                            NewRow.Cells.Item(j).Text() = JobPeriodChangesLog.Item(i).LogUserName & "(" & JobPeriodChangesLog.Item(i).LogUserPosition & ")"
                    End Select
                Next

                ' Rows are appended in list order, so the printed order follows the log list.
                Me.tabPeriodChangedJobsLayouts.Rows.Add(NewRow)

            End If
        Next
        FontBold.Dispose()
    End Sub

End Class
