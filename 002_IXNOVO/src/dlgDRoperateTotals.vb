' Shows cargo totals for a vessel between two dates in two grids, discharged and loaded, with one
' row per cargo and one column per port. It can also pass the same figures to a report preview or
' write them into an Excel workbook built from a template. The caller fills the public fields
' before the form loads. The Load handler adjusts fonts for the screen DPI, loads the vessel by
' its item stamp and then calls procRefreshData. procRefreshData builds the shared
' CargosTotalsInTime object that the grids, funExportToExcel and the export button all read, so it
' must run before either export path. Help opens either in an internal viewer or through the
' shell, depending on application-wide settings.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSpellChecker.Forms

Public Class dlgDROperateTotals
    ''' <summary>
    ''' Set to True for the whole run of procRefreshData and reset to False on both of its exits,
    ''' including the early return when there are no ports.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Passed to clsDRCargosTotalsInTime on each refresh. This field and the other public fields
    ''' below must be set by the caller before the form loads, because Load reads them straight
    ''' away.
    ''' </summary>
    Public VesselConnectionString As String
    ''' <summary>
    ''' Item stamp used in Load to fill Vessel; the export paths read the vessel name, prefix and
    ''' folder paths from it.
    ''' </summary>
    Public flgVesselItemStamp As String
    Public DRItemItemStamp As String
    ''' <summary>
    ''' Start and end of the totals period; they drive the data query, the two date labels, the
    ''' export file name and the sheet header.
    ''' </summary>
    Public DateInitial As Date
    Public DateFinal As Date
    ''' <summary>
    ''' These three numbers go into the export header, where an empty value is written as a dash.
    ''' </summary>
    Public strOwnerVoyageNo As String
    Public strChartererVoyageNo As String
    Public strDRNumber As String
    ''' <summary>
    ''' Filled by procRefreshData. Its CargosOperationsInPortsCollection is keyed by port, and each
    ''' port holds keyed discharged and loaded cargo collections whose values carry Unit and
    ''' Quantity.
    ''' </summary>
    Public CargosTotalsInTime As clsDRCargosTotalsInTime
    ''' <summary>
    ''' Created with a new clsVesselPathCollection and populated by LoadByItemStamp in Load. Entries
    ''' 2 and 5 of its path collection serve as the template folder and the output folder in
    ''' funExportToExcel.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    'On form load
    Private Sub dlgDROperateTotals_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Graphics object is needed only to read the screen DPI and is disposed once the fonts
        ' are set.
        Dim g As Graphics = Me.CreateGraphics

        ' At exactly 96 DPI the designed sizes are kept, and only four labels are made bold.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

            lblInitialDate.Font = New Font(lblInitialDate.Font.FontFamily, lblInitialDate.Font.Size, FontStyle.Bold)
            lblFinalDate.Font = New Font(lblFinalDate.Font.FontFamily, lblFinalDate.Font.Size, FontStyle.Bold)
            lblCDIP.Font = New Font(lblCDIP.Font.FontFamily, lblCDIP.Font.Size, FontStyle.Bold)
            lblCLIP.Font = New Font(lblCLIP.Font.FontFamily, lblCLIP.Font.Size, FontStyle.Bold)
        Else
            ' At any other DPI each listed font is rescaled by 100 divided by DpiX. At 120 DPI a 9
            ' pt font becomes 9 * 100 / 120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt. Controls
            ' not listed keep their own font unless they inherit it from the form.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)

            'title elements
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)

            'buttons
            cbtExport.Font = New Font(cbtExport.Font.FontFamily, cbtExport.Font.Size * 100 / g.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / g.DpiX)

            'cargo operations general
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            lblInitialDate.Font = New Font(lblInitialDate.Font.FontFamily, lblInitialDate.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            lblFinalDate.Font = New Font(lblFinalDate.Font.FontFamily, lblFinalDate.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            lblCDIP.Font = New Font(lblCDIP.Font.FontFamily, lblCDIP.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            lblCLIP.Font = New Font(lblCLIP.Font.FontFamily, lblCLIP.Font.Size * 100 / g.DpiX, FontStyle.Bold)

            ' The fixed dialog border is set on both branches, so the dialog cannot be resized at
            ' any DPI.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        g.Dispose()

        ' Vessel must be loaded before any export, since the file name, the sheet header and the
        ' report read its name, prefix and paths.
        Vessel.LoadByItemStamp(flgVesselItemStamp)

        ' Fills CargosTotalsInTime and both grids; the export button relies on this having run.
        procRefreshData()
    End Sub

    ''' <summary>
    ''' Rebuilds the totals for DateInitial to DateFinal and fills both grids. Each grid gets one
    ''' column per named port and one row per cargo of the first port in the collection.
    ''' </summary>
    Private Sub procRefreshData()
        flagLoadingData = True
        ' Each call replaces the previous totals object with a new one for the current date range
        ' and connection string.
        CargosTotalsInTime = New clsDRCargosTotalsInTime(DateInitial, DateFinal, VesselConnectionString)
        lblInitialDate.Text = DateInitial.ToString
        lblFinalDate.Text = DateFinal.ToString

        Dim J, I, N, K As Integer
        ' Rows are emptied before filling so that the index returned by Rows.Add starts at 0 and
        ' equals the loop counter. That index is then used to read each port's quantity at the
        ' same position.
        dbgDischagedCargoTotal.Rows.Clear()
        dbgLoadedCargoTotal.Rows.Clear()


        ' Adds one column per port whose key is not empty. The key becomes both the header and the
        ' column Name, so cells can later be addressed by port key. A port with an empty key gets
        ' no column and is skipped when quantities are written.
        For J = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
            If CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(J).Key <> "" Then
                I = dbgDischagedCargoTotal.Columns.Add(New DataGridViewTextBoxColumn())
                With dbgDischagedCargoTotal.Columns(I)
                    .Name = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(J).Key
                    .HeaderText = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(J).Key
                    .MinimumWidth = 50
                    .Width = 120
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
            End If
        Next

        ' Builds the same column set for the loaded grid, so both grids show ports in the same
        ' order.
        For J = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
            If CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(J).Key <> "" Then
                I = dbgLoadedCargoTotal.Columns.Add(New DataGridViewTextBoxColumn())
                With dbgLoadedCargoTotal.Columns(I)
                    .Name = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(J).Key
                    .HeaderText = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(J).Key
                    .MinimumWidth = 50
                    .Width = 120
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End With
            End If
        Next

        ' With no ports there is nothing to list, and ElementAt(0) below would throw on an empty
        ' collection, so the method clears the flag and leaves here.
        If CargosTotalsInTime.CargosOperationsInPortsCollection.Count = 0 Then
            flagLoadingData = False
            Exit Sub
        End If
        ' Rows come from the first port's discharged collection, so its cargo names and units
        ' define the rows even when that first port has an empty key and no column.
        For J = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.Count - 1

            'Show some cargos regardless of their type
            N = dbgDischagedCargoTotal.Rows.Add(New DataGridViewRow)
            ' Name and unit are written to cells looked up by the column names CargoNameDischarged
            ' and UnitDischarged, so columns with those names must exist on the grid.
            dbgDischagedCargoTotal.Rows(N).Cells("CargoNameDischarged").Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.ElementAt(J).Key
            dbgDischagedCargoTotal.Rows(N).Cells("UnitDischarged").Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.ElementAt(J).Value.Unit

            ' For each named port, the quantity at position N of that port's discharged collection
            ' fills the port's column. This assumes every port lists the same cargos in the same
            ' order, with at least as many entries as the first port, or ElementAt throws.
            ' Example: with ports A and B and cargos X and Y, row 1 reads entry 1 (Y) from both A
            ' and B.
            For K = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
                If CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(K).Key <> "" Then
                    dbgDischagedCargoTotal.Rows(N).Cells(CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(K).Key).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(K).Value.CargosDischargedCollection.ElementAt(N).Value.Quantity
                End If
            Next
        Next

        ' The loaded grid is filled the same way from the first port's loaded collection, with
        ' CargoNameLoaded and UnitLoaded as the named fixed columns.
        For J = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.Count - 1

            'Show some cargos regardless of their type
            N = dbgLoadedCargoTotal.Rows.Add(New DataGridViewRow)
            dbgLoadedCargoTotal.Rows(N).Cells("CargoNameLoaded").Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.ElementAt(J).Key
            dbgLoadedCargoTotal.Rows(N).Cells("UnitLoaded").Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosLadedCollection.ElementAt(J).Value.Unit

            ' Same positional rule as for discharges: entry N of every named port's loaded
            ' collection must belong to the cargo in row N.
            For K = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
                If CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(K).Key <> "" Then
                    dbgLoadedCargoTotal.Rows(N).Cells(CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(K).Key).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(K).Value.CargosLadedCollection.ElementAt(N).Value.Quantity
                End If
            Next
        Next

        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Writes the totals into an Excel workbook through late-bound COM automation and then opens
    ''' the result. Returns 1 on success, or 0 if any step throws, after trying to close Excel.
    ''' </summary>
    Private Function funExportToExcel() As Integer
        Dim XLSApplication, XLSWorkbook, XLSSheet As Object
        Dim Counter1, Counter2, Counter3 As Integer
        Dim strCellNumber As String
        ' The template is read from the folder at entry 2 of the vessel's path collection, and the
        ' output goes to the folder at entry 5. Both paths are joined directly to a file name, so
        ' they must end with a folder separator.
        Dim strPath As String = Vessel.VesselPaths.VesselPathCollection.Item(2).Path & "xl_OperateRep.rep"
        ' The output name joins the vessel name with the initial and final date-times as
        ' year-month-day_hour-minute. Minutes pass through NumExtender with a length of 2, while
        ' month, day and hour are written as plain integers.
        Dim strSaveFileName As String = Vessel.VesselPaths.VesselPathCollection.Item(5).Path & "OperateRep_" & Vessel.VesselName & "_" & DateInitial.Year.ToString & "-" & DateInitial.Month.ToString & "-" & DateInitial.Day.ToString & "_" & DateInitial.Hour.ToString & "-" & NumExtender(DateInitial.Minute.ToString, 2) & "_" & DateFinal.Year.ToString & "-" & DateFinal.Month.ToString & "-" & DateFinal.Day.ToString & "_" & DateFinal.Hour.ToString & "-" & NumExtender(DateFinal.Minute.ToString, 2) & ".xls"
        Try
            ' Starts Excel through COM. If Excel cannot be created, this throws into the Catch
            ' with XLSApplication still Nothing.
            XLSApplication = CreateObject("Excel.Application")
            ' The template is opened read-only (third argument of Workbooks.Open) and immediately
            ' saved under the new name. All later edits and the final save therefore go to the new
            ' file, and the template is not written.
            XLSWorkbook = XLSApplication.Workbooks.Open(strPath, , True)
            XLSWorkbook.SaveAs(strSaveFileName)
            XLSSheet = XLSWorkbook.Worksheets(1)


            ' Header block: vessel name and prefix on row 1, period start and end on rows 3 and 4,
            ' and the three numbers on rows 5 to 7.
            XLSSheet.Range("B1").Value = Vessel.VesselName
            XLSSheet.Range("D1").Value = Vessel.VesselPrefix
            XLSSheet.Range("B3").Value = DateInitial.ToString
            XLSSheet.Range("B4").Value = DateFinal.ToString

            ' An empty number is written as '- ; the leading apostrophe makes Excel keep the cell
            ' as literal text and is not displayed.
            If strOwnerVoyageNo <> "" Then
                XLSSheet.Range("B5").Value = strOwnerVoyageNo
            Else
                XLSSheet.Range("B5").Value = "'-"
            End If

            If strChartererVoyageNo <> "" Then
                XLSSheet.Range("B6").Value = strChartererVoyageNo
            Else
                XLSSheet.Range("B6").Value = "'-"
            End If

            If strDRNumber <> "" Then
                XLSSheet.Range("B7").Value = strDRNumber
            Else
                XLSSheet.Range("B7").Value = "'-"
            End If
            ' Counter1 is the sheet row and Counter2 the column number, where 3 means column C.
            ' Counter3 walks the ports and Counter4 walks the cargos of one port.
            Counter1 = 0
            strCellNumber = ""
            Counter2 = 0

            'Discharges
            XLSSheet.Range("A9").Value = "CARGO OPERATIONS - DAILY"
            XLSSheet.Range("A9").Font.Size = 12
            XLSSheet.Range("A9").Font.Bold = True
            XLSSheet.Range("A9").HorizontalAlignment = 1

            ' The discharged table has its title on row 11 and its column headers on row 12.
            XLSSheet.Range("A11").Value = "Discharged cargo recapitulation"
            XLSSheet.Range("A11").Font.Size = 12
            XLSSheet.Range("A11").Font.Bold = True
            XLSSheet.Range("A11").HorizontalAlignment = 1

            XLSSheet.Range("A12").Value = "Cargo type"
            XLSSheet.Range("A12").Font.Bold = True
            XLSSheet.Range("A12").HorizontalAlignment = 1
            XLSSheet.Range("A12").BorderAround(ColorIndex:=-4105)

            XLSSheet.Range("B12").Value = "Unit"
            XLSSheet.Range("B12").Font.Bold = True
            XLSSheet.Range("B12").HorizontalAlignment = 3
            XLSSheet.Range("B12").BorderAround(ColorIndex:=-4105)

            ' Row 12 holds the port headers, and each port's quantities go in rows 13 downward of
            ' that port's own column, starting at C.
            Counter1 = 12
            Counter2 = 3

            ' Each named port takes the next column: the first uses C, the second D, and so on.
            ' Empty keys are skipped without using up a column.
            For Counter3 = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
                If CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Key <> "" Then
                    ' The cases cover column numbers 3 to 26, which map to letters C to Z.
                    Select Case Counter2
                        Case 3
                            strCellNumber = "C" & Counter1.ToString
                        Case 4
                            strCellNumber = "D" & Counter1.ToString
                        Case 5
                            strCellNumber = "E" & Counter1.ToString
                        Case 6
                            strCellNumber = "F" & Counter1.ToString
                        Case 7
                            strCellNumber = "G" & Counter1.ToString
                        Case 8
                            strCellNumber = "H" & Counter1.ToString
                        Case 9
                            strCellNumber = "I" & Counter1.ToString
                        Case 10
                            strCellNumber = "J" & Counter1.ToString
                        Case 11
                            strCellNumber = "K" & Counter1.ToString
                        Case 12
                            strCellNumber = "L" & Counter1.ToString
                        Case 13
                            strCellNumber = "M" & Counter1.ToString
                        Case 14
                            strCellNumber = "N" & Counter1.ToString
                        Case 15
                            strCellNumber = "O" & Counter1.ToString
                        Case 16
                            strCellNumber = "P" & Counter1.ToString
                        Case 17
                            strCellNumber = "Q" & Counter1.ToString
                        Case 18
                            strCellNumber = "R" & Counter1.ToString
                        Case 19
                            strCellNumber = "S" & Counter1.ToString
                        Case 20
                            strCellNumber = "T" & Counter1.ToString
                        Case 21
                            strCellNumber = "U" & Counter1.ToString
                        Case 22
                            strCellNumber = "V" & Counter1.ToString
                        Case 23
                            strCellNumber = "W" & Counter1.ToString
                        Case 24
                            strCellNumber = "X" & Counter1.ToString
                        Case 25
                            strCellNumber = "Y" & Counter1.ToString
                        Case 26
                            strCellNumber = "Z" & Counter1.ToString
                    End Select
                    XLSSheet.Range(strCellNumber).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Key
                    XLSSheet.Range(strCellNumber).Font.Bold = True
                    XLSSheet.Range(strCellNumber).HorizontalAlignment = 3
                    XLSSheet.Range(strCellNumber).BorderAround(ColorIndex:=-4105)

                    ' For each cargo of this port the row moves down by one. The same row also
                    ' gets the cargo name in A and the unit in B, so those cells are rewritten for
                    ' every port and end up holding the last named port's names and units.
                    For Counter4 = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosDischargedCollection.Count - 1
                        Counter1 = Counter1 + 1
                        Select Case Counter2
                            Case 3
                                strCellNumber = "C" & Counter1.ToString
                            Case 4
                                strCellNumber = "D" & Counter1.ToString
                            Case 5
                                strCellNumber = "E" & Counter1.ToString
                            Case 6
                                strCellNumber = "F" & Counter1.ToString
                            Case 7
                                strCellNumber = "G" & Counter1.ToString
                            Case 8
                                strCellNumber = "H" & Counter1.ToString
                            Case 9
                                strCellNumber = "I" & Counter1.ToString
                            Case 10
                                strCellNumber = "J" & Counter1.ToString
                            Case 11
                                strCellNumber = "K" & Counter1.ToString
                            Case 12
                                strCellNumber = "L" & Counter1.ToString
                            Case 13
                                strCellNumber = "M" & Counter1.ToString
                            Case 14
                                strCellNumber = "N" & Counter1.ToString
                            Case 15
                                strCellNumber = "O" & Counter1.ToString
                            Case 16
                                strCellNumber = "P" & Counter1.ToString
                            Case 17
                                strCellNumber = "Q" & Counter1.ToString
                            Case 18
                                strCellNumber = "R" & Counter1.ToString
                            Case 19
                                strCellNumber = "S" & Counter1.ToString
                            Case 20
                                strCellNumber = "T" & Counter1.ToString
                            Case 21
                                strCellNumber = "U" & Counter1.ToString
                            Case 22
                                strCellNumber = "V" & Counter1.ToString
                            Case 23
                                strCellNumber = "W" & Counter1.ToString
                            Case 24
                                strCellNumber = "X" & Counter1.ToString
                            Case 25
                                strCellNumber = "Y" & Counter1.ToString
                            Case 26
                                strCellNumber = "Z" & Counter1.ToString
                        End Select

                        XLSSheet.Range("A" & Counter1.ToString).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosDischargedCollection.ElementAt(Counter4).Key
                        XLSSheet.Range("A" & Counter1.ToString).Font.Bold = True
                        XLSSheet.Range("A" & Counter1.ToString).HorizontalAlignment = 1
                        XLSSheet.Range("A" & Counter1.ToString).BorderAround(ColorIndex:=-4105)

                        XLSSheet.Range("B" & Counter1.ToString).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosDischargedCollection.ElementAt(Counter4).Value.Unit
                        XLSSheet.Range("B" & Counter1.ToString).Font.Bold = True
                        XLSSheet.Range("B" & Counter1.ToString).HorizontalAlignment = 3
                        XLSSheet.Range("B" & Counter1.ToString).BorderAround(ColorIndex:=-4105)

                        ' Quantities are the only table cells written without bold.
                        XLSSheet.Range(strCellNumber).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosDischargedCollection.ElementAt(Counter4).Value.Quantity
                        XLSSheet.Range(strCellNumber).Font.Bold = False
                        XLSSheet.Range(strCellNumber).HorizontalAlignment = 3
                        XLSSheet.Range(strCellNumber).BorderAround(ColorIndex:=-4105)
                    Next

                    ' Before the next port, the row returns to the header row and the column moves
                    ' one to the right. Example: with two ports and two cargos, the first port
                    ' fills C12 to C14, the second fills D12 to D14, and A13 to B14 hold the names
                    ' and units.
                    Counter1 = 12
                    Counter2 = Counter2 + 1
                End If
            Next

            'Loadings
            Try
                ' The loaded table starts two rows below the end of the discharged table, whose
                ' length is taken from the first port's discharged count. Example: 3 discharged
                ' cargos put the title on row 12 + 3 + 2 = 17 and the headers on row 18. If the
                ' collection is empty, ElementAt(0) throws and the fixed rows 14 and 15 are used,
                ' the same as for a count of zero.
                Counter1 = 12 + CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.Count + 2
            Catch ex As Exception
                Counter1 = 14
            End Try
            Counter2 = 3
            XLSSheet.Range("A" & Counter1.ToString).Value = "Loaded cargo recapitulation"
            XLSSheet.Range("A" & Counter1.ToString).Font.Size = 12
            XLSSheet.Range("A" & Counter1.ToString).Font.Bold = True
            XLSSheet.Range("A" & Counter1.ToString).HorizontalAlignment = 1


            Try
                Counter1 = 12 + CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.Count + 3
            Catch ex As Exception
                Counter1 = 15
            End Try

            XLSSheet.Range("A" & Counter1.ToString).Value = "Cargo type"
            XLSSheet.Range("A" & Counter1.ToString).Font.Bold = True
            XLSSheet.Range("A" & Counter1.ToString).HorizontalAlignment = 1
            XLSSheet.Range("A" & Counter1.ToString).BorderAround(ColorIndex:=-4105)

            XLSSheet.Range("B" & Counter1.ToString).Value = "Unit"
            XLSSheet.Range("B" & Counter1.ToString).Font.Bold = True
            XLSSheet.Range("B" & Counter1.ToString).HorizontalAlignment = 3
            XLSSheet.Range("B" & Counter1.ToString).BorderAround(ColorIndex:=-4105)

            ' Same column walk as the discharged table, but each port's loaded quantities start
            ' one row below the loaded header row.
            For Counter3 = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.Count - 1
                If CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Key <> "" Then
                    Select Case Counter2
                        Case 3
                            strCellNumber = "C" & Counter1.ToString
                        Case 4
                            strCellNumber = "D" & Counter1.ToString
                        Case 5
                            strCellNumber = "E" & Counter1.ToString
                        Case 6
                            strCellNumber = "F" & Counter1.ToString
                        Case 7
                            strCellNumber = "G" & Counter1.ToString
                        Case 8
                            strCellNumber = "H" & Counter1.ToString
                        Case 9
                            strCellNumber = "I" & Counter1.ToString
                        Case 10
                            strCellNumber = "J" & Counter1.ToString
                        Case 11
                            strCellNumber = "K" & Counter1.ToString
                        Case 12
                            strCellNumber = "L" & Counter1.ToString
                        Case 13
                            strCellNumber = "M" & Counter1.ToString
                        Case 14
                            strCellNumber = "N" & Counter1.ToString
                        Case 15
                            strCellNumber = "O" & Counter1.ToString
                        Case 16
                            strCellNumber = "P" & Counter1.ToString
                        Case 17
                            strCellNumber = "Q" & Counter1.ToString
                        Case 18
                            strCellNumber = "R" & Counter1.ToString
                        Case 19
                            strCellNumber = "S" & Counter1.ToString
                        Case 20
                            strCellNumber = "T" & Counter1.ToString
                        Case 21
                            strCellNumber = "U" & Counter1.ToString
                        Case 22
                            strCellNumber = "V" & Counter1.ToString
                        Case 23
                            strCellNumber = "W" & Counter1.ToString
                        Case 24
                            strCellNumber = "X" & Counter1.ToString
                        Case 25
                            strCellNumber = "Y" & Counter1.ToString
                        Case 26
                            strCellNumber = "Z" & Counter1.ToString
                    End Select
                    XLSSheet.Range(strCellNumber).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Key
                    XLSSheet.Range(strCellNumber).Font.Bold = True
                    XLSSheet.Range(strCellNumber).HorizontalAlignment = 3
                    XLSSheet.Range(strCellNumber).BorderAround(ColorIndex:=-4105)

                    ' The loaded cargos of this port fill the rows below the header in its column,
                    ' with names and units in A and B as before.
                    For Counter4 = 0 To CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosLadedCollection.Count - 1
                        Counter1 = Counter1 + 1
                        Select Case Counter2
                            Case 3
                                strCellNumber = "C" & Counter1.ToString
                            Case 4
                                strCellNumber = "D" & Counter1.ToString
                            Case 5
                                strCellNumber = "E" & Counter1.ToString
                            Case 6
                                strCellNumber = "F" & Counter1.ToString
                            Case 7
                                strCellNumber = "G" & Counter1.ToString
                            Case 8
                                strCellNumber = "H" & Counter1.ToString
                            Case 9
                                strCellNumber = "I" & Counter1.ToString
                            Case 10
                                strCellNumber = "J" & Counter1.ToString
                            Case 11
                                strCellNumber = "K" & Counter1.ToString
                            Case 12
                                strCellNumber = "L" & Counter1.ToString
                            Case 13
                                strCellNumber = "M" & Counter1.ToString
                            Case 14
                                strCellNumber = "N" & Counter1.ToString
                            Case 15
                                strCellNumber = "O" & Counter1.ToString
                            Case 16
                                strCellNumber = "P" & Counter1.ToString
                            Case 17
                                strCellNumber = "Q" & Counter1.ToString
                            Case 18
                                strCellNumber = "R" & Counter1.ToString
                            Case 19
                                strCellNumber = "S" & Counter1.ToString
                            Case 20
                                strCellNumber = "T" & Counter1.ToString
                            Case 21
                                strCellNumber = "U" & Counter1.ToString
                            Case 22
                                strCellNumber = "V" & Counter1.ToString
                            Case 23
                                strCellNumber = "W" & Counter1.ToString
                            Case 24
                                strCellNumber = "X" & Counter1.ToString
                            Case 25
                                strCellNumber = "Y" & Counter1.ToString
                            Case 26
                                strCellNumber = "Z" & Counter1.ToString
                        End Select

                        XLSSheet.Range("A" & Counter1.ToString).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosLadedCollection.ElementAt(Counter4).Key
                        XLSSheet.Range("A" & Counter1.ToString).Font.Bold = True
                        XLSSheet.Range("A" & Counter1.ToString).HorizontalAlignment = 1
                        XLSSheet.Range("A" & Counter1.ToString).BorderAround(ColorIndex:=-4105)

                        XLSSheet.Range("B" & Counter1.ToString).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosLadedCollection.ElementAt(Counter4).Value.Unit
                        XLSSheet.Range("B" & Counter1.ToString).Font.Bold = True
                        XLSSheet.Range("B" & Counter1.ToString).HorizontalAlignment = 3
                        XLSSheet.Range("B" & Counter1.ToString).BorderAround(ColorIndex:=-4105)

                        XLSSheet.Range(strCellNumber).Value = CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(Counter3).Value.CargosLadedCollection.ElementAt(Counter4).Value.Quantity
                        XLSSheet.Range(strCellNumber).Font.Bold = False
                        XLSSheet.Range(strCellNumber).HorizontalAlignment = 3
                        XLSSheet.Range(strCellNumber).BorderAround(ColorIndex:=-4105)
                    Next

                    ' The row returns to the loaded header row, computed again from the first
                    ' port's discharged count, with the same fallback to 15.
                    Try
                        Counter1 = 12 + CargosTotalsInTime.CargosOperationsInPortsCollection.ElementAt(0).Value.CargosDischargedCollection.Count + 3
                    Catch ex As Exception
                        Counter1 = 15
                    End Try
                    Counter2 = Counter2 + 1
                End If
            Next

            ' Saves to the name given by SaveAs above, not to the template.
            XLSWorkbook.save()

            ' References are cleared, Excel is quit and a collection is forced, so the COM objects
            ' can be released and the Excel process can end before the file is opened.
            XLSSheet = Nothing
            XLSWorkbook = Nothing
            XLSApplication.Quit()
            XLSApplication = Nothing
            GC.Collect()

            ' Opens the saved workbook with the program the shell associates with .xls files.
            System.Diagnostics.Process.Start(strSaveFileName)

            Return 1
        Catch f As Exception
            ' On any failure, the references are dropped and Excel is asked to quit. Quit has its
            ' own Try because XLSApplication is still Nothing when CreateObject itself failed, and
            ' any error from it is ignored.
            XLSSheet = Nothing
            XLSWorkbook = Nothing
            Try

                XLSApplication.Quit()
            Catch ex As Exception

            End Try
            XLSApplication = Nothing
            GC.Collect()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Closes the dialog without writing anything.
    ''' </summary>
    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the numbers, the dates, the CargosTotalsInTime from the last refresh and the loaded
    ''' Vessel to repOperateReportTotals, and shows the report in a ribbon print preview.
    ''' </summary>
    Private Sub cbtExport_Click(sender As Object, e As EventArgs) Handles cbtExport.Click
        Dim Report As New repOperateReportTotals(strDRNumber, DateInitial, DateFinal, strOwnerVoyageNo, strChartererVoyageNo, CargosTotalsInTime, Vessel)

        Dim reportPrintTool As New DevExpress.XtraReports.UI.ReportPrintTool(Report, False)
        reportPrintTool.ShowRibbonPreview()
    End Sub

    ''' <summary>
    ''' Opens this dialog's help page according to three settings read from frmZALVINIA.ZALVINIA:
    ''' the viewer (internal form or web browser), the location (on-line or local server) and the
    ''' language (English or Polish). In the browser branch, an unmatched setting starts nothing. In
    ''' the viewer branch, the help form is still shown, with HelpFile left unset by this code.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame is asked for a Help frame first. When it returns False, a message
                ' says no more windows can be opened and no help form is created.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim HelpView As New frmHelp
                    ' The on-line directory is built by wrapping the configured
                    ' HelpDirectoryOnLine in a fixed prefix and a trailing slash, and the local
                    ' directory is passed unchanged.
                    HelpView.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpView.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection returns False, but the file name is still
                            ' chosen by language in the same way.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                'if no internet connection
                                HelpView.HelpFilesLocation = "Local server"
                            Else
                                HelpView.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpView.HelpFile = "3230_StatisticConsumptionReport.html"
                                Case "Polish"
                                    HelpView.HelpFile = "3230_StatisticConsumptionReportPOL.html"
                            End Select
                        Case "Local server"
                            HelpView.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpView.HelpFile = "3230_StatisticConsumptionReport.html"
                                Case "Polish"
                                    HelpView.HelpFile = "3230_StatisticConsumptionReportPOL.html"
                            End Select
                    End Select
                    ' The help form is shown modeless, so this dialog stays usable while help is
                    ' open.
                    HelpView.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                End If
            ' The browser branch starts the page through the shell, with no connection test and no
            ' window-count check.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3230_StatisticConsumptionReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3230_StatisticConsumptionReportPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Local file names are appended directly to HelpDirectoryLocal, so
                                ' that setting must end with a folder separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3230_StatisticConsumptionReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3230_StatisticConsumptionReportPOL.html")
                        End Select
                End Select
        End Select
    End Sub

End Class
