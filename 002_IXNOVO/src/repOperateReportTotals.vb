' Builds a DevExpress report that shows, for a date range, cargo quantities discharged and loaded,
' with one quantity column for each entry of the totals collection passed in. The constructor
' fills the header and footer labels. It then widens four designer tables (discharge and load
' headers and contents) by one column per entry and styles those new cells. Next it fills row
' labels and units from the first entry's cargo collections, adding one table row per cargo.
' Finally it writes each entry's quantities into those rows by position.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class repOperateReportTotals
    ''' <summary>
    ''' Set only by the full constructor; only VesselName is read from it here.
    ''' </summary>
    Private Vessel As clsVessel


    ''' <summary>
    ''' Leaves the tables with their designer columns and rows and the labels unfilled.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each entry of CargosOperationsInPortsCollection becomes one quantity column. Its Key is the
    ''' column heading, and its discharged and loaded collections supply the rows.
    ''' </summary>
    Public Sub New(ByVal nDRNumber As String, ByVal nInitialDate As Date, ByVal nFinalDate As Date, ByVal nOVNumber As String, ByVal nCVNumber As String,
                   ByVal nCargosTotalsInTime As clsDRCargosTotalsInTime,
                   ByVal nVessel As clsVessel)
        InitializeComponent()
        ' Shared by every cell styled below: bold for headings and row labels, regular for units
        ' and quantities.
        Dim boldfont As New Font("Arial", 9, FontStyle.Bold)
        Dim normalfont As New Font("Arial", 9, FontStyle.Regular)
        Vessel = nVessel
        headlblVesselName.Text = Vessel.VesselName
        headlblDRNumber.Text = nDRNumber
        headlblInitialDate.Text = nInitialDate.ToShortDateString
        headlblFinalDate.Text = nFinalDate.ToShortDateString
        headlblOVN.Text = nOVNumber
        headlblCVN.Text = nCVNumber
        ' With nDRNumber "7" this gives "DR Operate Report-7-" followed by the culture's short
        ' date of nInitialDate. The footer repeats it.
        Me.DisplayName = "DR Operate Report-" & nDRNumber & "-" & nInitialDate.ToShortDateString
        footlblDisplayName.Text = Me.DisplayName


        ' With n entries, each table gets n more columns after its unit column. Cells 0 and 1
        ' remain the label and unit columns, so the code below addresses entry i at cell i + 2.
        For i As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
            tabDCHeader.InsertColumnToRight(tabDCheadUnit, True)
            tabLCHeader.InsertColumnToRight(tabLCheadUnit, True)
            tabDCContents.InsertColumnToRight(tabcellDCContentUnit, True)
            tabLCContents.InsertColumnToRight(tabcellLCContentUnit, True)
        Next
        ' At this point each table has only row 0, so only that row's new cells are styled here.
        ' Rows added later get their styling where they are built.
        For i As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
            With tabDCHeader.Rows(0).Cells(i + 2)
                .Font = boldfont
                .WidthF = 300
                .TextAlignment = TextAlignment.TopCenter
                .Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(i).Key
            End With
            With tabLCHeader.Rows(0).Cells(i + 2)
                .Font = boldfont
                .WidthF = 300
                .TextAlignment = TextAlignment.TopCenter
                .Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(i).Key
            End With
            With tabDCContents.Rows(0).Cells(i + 2)
                .Font = normalfont
                .WidthF = 300
                .TextAlignment = TextAlignment.TopCenter
                .Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
            End With
            With tabLCContents.Rows(0).Cells(i + 2)
                .Font = normalfont
                .WidthF = 300
                .TextAlignment = TextAlignment.TopCenter
                .Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
            End With
        Next
#Region "DCCargoContents"
        ' The guard is needed because ElementAt(0) would throw on an empty collection. With no
        ' entries, both tables keep only their designer row and no labels are written.
        If nCargosTotalsInTime.CargosOperationsInPortsCollection.Count <> 0 Then
            ' This is the last row index, taken from the first entry only. For example, 3
            ' discharged cargoes give 2, so i runs 0, 1, 2.
            Dim rowsCountDC As Integer = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.Count - 1
            For i As Integer = 0 To rowsCountDC
                ' Row 0 already exists from the designer, so only its label and unit cells are
                ' written. Its quantity cells are filled by the loop after this block.
                If i = 0 Then
                    ' The upper bound covers the label, the unit and one cell per entry. With 2
                    ' entries, j runs 0 to 3.
                    For j As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1 + 2
                        Select Case j
                            Case 0
                                tabDCContents.Rows(0).Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.ElementAt(i).Key
                            Case 1
                                tabDCContents.Rows(0).Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.ElementAt(i).Value.Unit
                        End Select
                    Next
                Else
                    ' Cells are appended in j order, so Cells(j) always refers to the cell just
                    ' added.
                    Dim NewRow As XRTableRow = New XRTableRow()
                    For j As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1 + 2
                        NewRow.Cells.Add(New XRTableCell)
                        Select Case j
                            Case 0
                                NewRow.Cells(j).WidthF = 430
                                NewRow.Cells(j).TextAlignment = TextAlignment.TopLeft
                                NewRow.Cells(j).Font = boldfont
                                NewRow.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                NewRow.Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.ElementAt(i).Key
                            Case 1
                                NewRow.Cells(j).WidthF = 215
                                NewRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                NewRow.Cells(j).Font = normalfont
                                NewRow.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                NewRow.Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.ElementAt(i).Value.Unit
                            ' Quantity cells are created empty here and get their text in the
                            ' quantity loop below.
                            Case Else
                                NewRow.Cells(j).WidthF = 300
                                NewRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                NewRow.Cells(j).Font = normalfont
                                NewRow.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom

                        End Select
                    Next
                    ' Rows are appended in cargo order, so table row i matches cargo index i of
                    ' the first entry.
                    tabDCContents.Rows.Add(NewRow)
                End If
            Next
        End If
        ' Row h of column 2 + j gets the h-th cargo of entry j. Rows are matched by position, not
        ' by key. The row label is correct only if every entry lists its cargoes in the first
        ' entry's order. An entry with more cargoes than the first would address a row that was
        ' never created.
        For j As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
            Dim rowDCCount As Integer = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.Count - 1
            For h As Integer = 0 To rowDCCount
                ' A zero quantity is shown with no decimals whatever its unit. For example, 0 in
                ' "m" shows as "0", not "0.00".
                If nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.ElementAt(h).Value.Quantity = 0 Then
                    tabDCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.ElementAt(h).Value.Quantity,
                                                  0)
                Else
                    ' The number of decimals depends on the unit text: "pcs" gets 0, "m" gets 2
                    ' and any other unit gets 3. In an en-US culture, 12.5 m shows as "12.50" and
                    ' 1234.5678 of another unit shows as "1,234.568".
                    Select Case nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.ElementAt(h).Value.Unit
                        Case "pcs"

                            tabDCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.ElementAt(h).Value.Quantity,
                                                   0)

                        Case "m"
                            tabDCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.ElementAt(h).Value.Quantity,
                                                   2)

                        Case Else
                            tabDCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosDischargedCollection.ElementAt(h).Value.Quantity,
                                                                                   3)

                    End Select
                End If
            Next
        Next
#End Region
#Region "LCCargoContents"
        ' This repeats the discharge steps for loaded cargoes, from CargosLadedCollection into the
        ' LC tables. The row count comes from the first entry's loaded collection, so the two
        ' tables can have different numbers of rows.
        If nCargosTotalsInTime.CargosOperationsInPortsCollection.Count <> 0 Then
            Dim rowsCountLC As Integer = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.Count - 1
            ' Row 0 is reused from the designer, as in the discharge table. Later rows are built
            ' cell by cell in j order.
            For i As Integer = 0 To rowsCountLC
                If i = 0 Then
                    For j As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1 + 2
                        Select Case j
                            Case 0
                                tabLCContents.Rows(0).Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.ElementAt(i).Key
                            Case 1
                                tabLCContents.Rows(0).Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.ElementAt(i).Value.Unit
                        End Select
                    Next
                Else
                    Dim NewRow As XRTableRow = New XRTableRow()
                    For j As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1 + 2
                        NewRow.Cells.Add(New XRTableCell)
                        Select Case j
                            Case 0
                                NewRow.Cells(j).WidthF = 430
                                NewRow.Cells(j).TextAlignment = TextAlignment.TopLeft
                                NewRow.Cells(j).Font = boldfont
                                NewRow.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                NewRow.Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.ElementAt(i).Key
                            Case 1
                                NewRow.Cells(j).WidthF = 215
                                NewRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                NewRow.Cells(j).Font = normalfont
                                NewRow.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom
                                NewRow.Cells(j).Text = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.ElementAt(i).Value.Unit
                            Case Else
                                NewRow.Cells(j).WidthF = 300
                                NewRow.Cells(j).TextAlignment = TextAlignment.TopCenter
                                NewRow.Cells(j).Font = normalfont
                                NewRow.Cells(j).Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom

                        End Select
                    Next
                    ' Appending in order keeps table row i aligned with loaded-cargo index i,
                    ' which the quantity loop below depends on.
                    tabLCContents.Rows.Add(NewRow)
                End If
            Next
        End If
        ' This writes loaded quantities by position, with the same rule as the discharge loop.
        ' Each entry's h-th loaded cargo lands in row h, column 2 + j.
        For j As Integer = 0 To nCargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
            Dim rowLCCount As Integer = nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.Count - 1
            For h As Integer = 0 To rowLCCount
                If nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.ElementAt(h).Value.Quantity = 0 Then
                    tabLCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.ElementAt(h).Value.Quantity,
                                                                                   0)
                Else
                    ' The decimals by unit are the same as for discharged cargo: 0 for "pcs", 2
                    ' for "m" and 3 otherwise. The unit text must match exactly, so "PCS" would
                    ' fall to 3 decimals.
                    Select Case nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.ElementAt(h).Value.Unit
                        Case "pcs"

                            tabLCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.ElementAt(h).Value.Quantity,
                                                                                   0)

                        Case "m"
                            tabLCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.ElementAt(h).Value.Quantity,
                                                 2)

                        Case Else
                            tabLCContents.Rows(h).Cells(2 + j).Text = FormatNumber(nCargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(j).Value.CargosLadedCollection.ElementAt(h).Value.Quantity,
                                                                                   3)

                    End Select
                End If
            Next
        Next
#End Region
    End Sub


End Class
