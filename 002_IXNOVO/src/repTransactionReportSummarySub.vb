' Fills the summary table of a DevExpress report with component quantities taken from one block of
' a transactions report. The constructor turns relIndexNumber into an index range over
' relTransactionsReport. The first entry in that range is written into the cells of the table's
' existing first row. Each later entry becomes a new seven-cell row that is appended to
' tabSummary, so the rows appear in the order of the collection.
Imports DevExpress.XtraReports.UI

Public Class repTransactionReportSummarySub

    Public Sub New(ByVal relTransactionsReport As clsMALogTransactionsReport, ByVal relIndexNumber As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Dim _Font As New Drawing.Font("Arial", 10, FontStyle.Bold)
        Dim _Font2 As New Drawing.Font("Arial", 10, FontStyle.Regular)

        ' Both limits stay 0 when relIndexNumber is not 0 to 8, so the loop then shows only entry
        ' 0 in the first row.
        Dim _LowerLimit As Integer = 0
        Dim _UpperLimit As Integer = 0

        ' Index 0 takes every entry, and indexes 1 to 8 each take a block of up to 500 entries.
        ' Index n starts at (n-1)*500 and ends at n*500-1, or at the last entry if that comes
        ' first. For example, with 1234 entries, index 3 gives 1000 to 1233, which is 234 rows.
        Select Case relIndexNumber

            Case 0
                _LowerLimit = 0
                ' With an empty collection the upper limit is -1, so the loop does not run and the
                ' first-row cells are left as they are.
                _UpperLimit = relTransactionsReport.Count - 1

            Case 1
                _LowerLimit = 0
                ' Count - 1 is the last valid index, so the block is cut short when the collection
                ' ends inside it. If the collection ends before the block starts, for example 300
                ' entries with index 2 giving 500 to 299, the loop does not run at all.
                If relTransactionsReport.Count - 1 > 499 Then
                    _UpperLimit = 499
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 2
                _LowerLimit = 500
                If relTransactionsReport.Count - 1 > 999 Then
                    _UpperLimit = 999
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 3
                _LowerLimit = 1000
                If relTransactionsReport.Count - 1 > 1499 Then
                    _UpperLimit = 1499
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 4
                _LowerLimit = 1500
                If relTransactionsReport.Count - 1 > 1999 Then
                    _UpperLimit = 1999
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 5
                _LowerLimit = 2000
                If relTransactionsReport.Count - 1 > 2499 Then
                    _UpperLimit = 2499
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 6
                _LowerLimit = 2500
                If relTransactionsReport.Count - 1 > 2999 Then
                    _UpperLimit = 2999
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 7
                _LowerLimit = 3000
                If relTransactionsReport.Count - 1 > 3499 Then
                    _UpperLimit = 3499
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

            Case 8
                _LowerLimit = 3500
                If relTransactionsReport.Count - 1 > 3999 Then
                    _UpperLimit = 3999
                Else
                    _UpperLimit = relTransactionsReport.Count - 1
                End If

        End Select

        ' Entries are read by position through the collection's indexer, so both limits must stay
        ' within 0 to Count - 1.
        For a As Integer = _LowerLimit To _UpperLimit

            ' The first entry of the block reuses the existing cells instead of adding a row, so
            ' every later entry adds a row below it.
            If a = _LowerLimit Then
                With relTransactionsReport(a)
                    tabcellsumNumber.Text = .ComponentNumber
                    tabcellsumTitle.Text = .ComponentTitle
                    tabcellsumUnit.Text = .ComponentUnit
                    tabcellsumInitialQuantity.Text = .InitialQuantity.ToString
                    ' A delivered or consumed quantity of zero is shown as an empty cell. The
                    ' initial and final quantities are always printed, even when they are zero.
                    If relTransactionsReport(a).DeliveredQuantity <> 0 Then
                        tabcellsumDeliveries.Text = .DeliveredQuantity.ToString
                    Else
                        tabcellsumDeliveries.Text = ""
                    End If
                    If relTransactionsReport(a).ConsumedQuantity <> 0 Then
                        tabcellsumConsumptions.Text = .ConsumedQuantity.ToString
                    Else
                        tabcellsumConsumptions.Text = ""
                    End If
                    tabcellsumFinalQuantity.Text = .FinalQuantity.ToString
                End With
            Else

                ' Each added row builds its own cells and sets their size, alignment, font and
                ' borders itself. The seven cells run in the same order as the first row: number,
                ' title, unit, initial, deliveries, consumptions, final.
                Dim _NewRow As New XRTableRow

                ' The cell is added before the Select Case, so Cells(b) always refers to the cell
                ' just created.
                For b As Integer = 0 To 6

                    _NewRow.Cells.Add(New XRTableCell)

                    Select Case b

                        Case 0

                            ' The widths of the seven cells add up to 1840 (250 + 660 + 150 + 4 ×
                            ' 195).
                            _NewRow.Cells(b).WidthF = 250
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _NewRow.Cells(b).Font = _Font2
                            ' Added cells have no top border, so the line above each row comes
                            ' from the bottom border of the row above it.
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            _NewRow.Cells(b).Text = relTransactionsReport(a).ComponentNumber

                        Case 1

                            _NewRow.Cells(b).WidthF = 660
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
                            _NewRow.Cells(b).Font = _Font2
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            _NewRow.Cells(b).Text = relTransactionsReport(a).ComponentTitle

                        Case 2

                            _NewRow.Cells(b).WidthF = 150
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _NewRow.Cells(b).Font = _Font2
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            _NewRow.Cells(b).Text = relTransactionsReport(a).ComponentUnit

                        Case 3

                            _NewRow.Cells(b).WidthF = 195
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _NewRow.Cells(b).Font = _Font2
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            _NewRow.Cells(b).Text = relTransactionsReport(a).InitialQuantity.ToString

                        Case 4

                            _NewRow.Cells(b).WidthF = 195
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _NewRow.Cells(b).Font = _Font2
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            ' This uses the same blank-on-zero rule as the first row, so
                            ' deliveries look the same in every row.
                            If relTransactionsReport(a).DeliveredQuantity <> 0 Then
                                _NewRow.Cells(b).Text = relTransactionsReport(a).DeliveredQuantity.ToString
                            Else
                                _NewRow.Cells(b).Text = ""
                            End If

                        Case 5

                            _NewRow.Cells(b).WidthF = 195
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _NewRow.Cells(b).Font = _Font2
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            If relTransactionsReport(a).ConsumedQuantity <> 0 Then
                                _NewRow.Cells(b).Text = relTransactionsReport(a).ConsumedQuantity.ToString
                            Else
                                _NewRow.Cells(b).Text = ""
                            End If

                        Case 6

                            _NewRow.Cells(b).WidthF = 195
                            _NewRow.Cells(b).TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                            _NewRow.Cells(b).Font = _Font2
                            _NewRow.Cells(b).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                            _NewRow.Cells(b).Text = relTransactionsReport(a).FinalQuantity.ToString

                    End Select

                Next

                ' The row is appended only after all seven cells are filled, which keeps the table
                ' order the same as the order of the loop index a.
                tabSummary.Rows.Add(_NewRow)

            End If

        Next

    End Sub

End Class
