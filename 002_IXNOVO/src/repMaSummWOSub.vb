' Fills a DevExpress report table with one row per work order from the list passed to the
' constructor. The first work order goes into the cells already placed in the designer row. Each
' later work order gets a new four-cell row appended to tabActiveWO. Both paths write the same
' four values in the same column order: number, title, rescheduled due date, and monitoring date
' or a dash.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports Statements "

Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

#End Region

Public Class repMaSummWOSub


    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rows are built in list order. An empty list adds no rows and leaves the designer row with
    ''' whatever text it was given at design time.
    ''' </summary>
    Public Sub New(WOActiveList As clsWOWorkOrderHeaderList, DatabaseConnectionString As String)

        InitializeComponent()

        ' This one font instance is assigned to every generated cell rather than creating a font
        ' per cell.
        Dim tabFont As System.Drawing.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Dim tabFontTitles As System.Drawing.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)

        For intCount As Integer = 0 To WOActiveList.Count - 1
            If intCount = 0 Then

                With WOActiveList(intCount)
                    tabcellNumber.Text = .WorkOrderNumber
                    tabcellTitle.Text = .WorkOrderTitle
                    ' ToShortDateString follows the current culture's short date pattern, so the
                    ' printed format depends on the machine running the report.
                    tabcellDateDueEnd.Text = .DateDueEndRescheduled.ToShortDateString
                    If .IsMonit = True Then
                        tabcellDateMonit.Text = .DateMonit.ToShortDateString
                    Else
                        ' A dash stands in for the date when the work order is not monitored, so
                        ' the cell is never blank.
                        tabcellDateMonit.Text = "-"
                    End If
                End With
            Else
                Dim aRow As XRTableRow = New XRTableRow
                ' Cell widths of 300, 1115, 220 and 220 add up to a row width of 1855.
                For intCel As Integer = 0 To 3

                    aRow.Cells.Add(New XRTableCell)

                    ' set the col width
                    Select Case intCel
                        Case 0
                            aRow.Cells.Item(intCel).WidthF = 300
                            aRow.Cells.Item(intCel).TextAlignment = TextAlignment.TopCenter
                            aRow.Cells.Item(intCel).Font = tabFont
                            ' With no top border, the line between two rows comes only from the
                            ' bottom border of the row above.
                            aRow.Cells.Item(intCel).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            aRow.Cells.Item(intCel).Text = WOActiveList(intCount).WorkOrderNumber
                        Case 1
                            aRow.Cells.Item(intCel).WidthF = 1115
                            aRow.Cells.Item(intCel).TextAlignment = TextAlignment.TopLeft
                            aRow.Cells.Item(intCel).Font = tabFont
                            aRow.Cells.Item(intCel).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            aRow.Cells.Item(intCel).Text = WOActiveList(intCount).WorkOrderTitle
                        Case 2
                            aRow.Cells.Item(intCel).WidthF = 220
                            aRow.Cells.Item(intCel).TextAlignment = TextAlignment.TopCenter
                            aRow.Cells.Item(intCel).Font = tabFont
                            aRow.Cells.Item(intCel).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            aRow.Cells.Item(intCel).Text = WOActiveList(intCount).DateDueEndRescheduled.ToShortDateString
                        Case 3
                            aRow.Cells.Item(intCel).WidthF = 220
                            aRow.Cells.Item(intCel).TextAlignment = TextAlignment.TopCenter
                            aRow.Cells.Item(intCel).Font = tabFont
                            aRow.Cells.Item(intCel).Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                            If WOActiveList(intCount).IsMonit = True Then
                                aRow.Cells.Item(intCel).Text = WOActiveList(intCount).DateMonit.ToShortDateString
                            Else
                                aRow.Cells.Item(intCel).Text = "-"
                            End If

                    End Select

                Next
                ' Each new row goes after the designer row, so the table keeps the list's order.
                tabActiveWO.Rows.Add(aRow)
            End If
        Next

        tabFontTitles.Dispose()
    End Sub


End Class
