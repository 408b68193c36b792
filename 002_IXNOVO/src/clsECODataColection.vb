' Turns semicolon-separated sample lines of ME, AE, SG, boiler, incinerator and position readings
' into running hours, revolutions, power and fuel quantities per status range of a daily report.
' The constructor splits the lines into TableHeader and TableRows, checks the column map in
' TableMatrix against the header and the first row's date against the report date, parses the rows
' into ECODataItemList, and derives a status and a CountSequence for every kept sample. GetData
' must be called after the constructor. It groups samples into ranges by CountSequence and tags
' each range with a voyage status from the daily report items. It merges equal neighbours, fills
' the clsDRFuelsOperations object at the same position from the range's samples, then converts
' seconds to hours and rounds. The problems the code checks for are reported through IsTableData,
' IsDataValid, ErrorMessage and GetData's Boolean result.
Option Strict Off
Option Explicit On
''' <summary>
''' All state lives in instance fields shared by the constructor and GetData. ECODataItemList, both
''' range lists and DRItemsFuelOperations are only appended to and never cleared, so a second
''' GetData call on the same instance adds further ranges and fuel operation objects behind the
''' first call's entries.
''' </summary>
Public Class clsECODataColection
    Implements IDisposable

    ' Public collections
    ' Table data
    Public TableMatrix As New clsECODataMatrixItemList
    ''' <summary>
    ''' Cells of the first input line, split on ';'. The numeric ColumnAddressCSV values of the map
    ''' index into it during validation. It stays Nothing when no lines are given.
    ''' </summary>
    Public TableHeader As Array
    ''' <summary>
    ''' One String array per line after the header, in file order. Kept rows are copied into
    ''' ECODataItemList, but rejected rows are skipped, so an index here no longer matches the same
    ''' index there once a row has been dropped.
    ''' </summary>
    Public TableRows As New ArrayList

    ''' <summary>
    ''' Nothing in this class adds to Distances. GetData expects every element to be an Array and
    ''' replaces it with its first element converted to Single.
    ''' </summary>
    Public Distances As New ArrayList

    ' Variables used for data creation
    Public ECODataItemList As New clsECODataItemList
    ''' <summary>
    ''' Runs of consecutive samples that share one CountSequence, built in GetData Step 1 and given
    ''' a voyage status in Step 2.
    ''' </summary>
    Private ECORangeItemListPreliminary As New clsECORangeItemList
    ''' <summary>
    ''' Preliminary ranges after neighbours with the same ShipStatusVOY are merged. Step 3 pairs
    ''' entry i with the i-th daily report item, and Step 4 pairs it with DRItemsFuelOperations(i),
    ''' both by position only.
    ''' </summary>
    Private ECORangeItemListFinal As New clsECORangeItemList
    ''' <summary>
    ''' clsDRFuelsOperations objects, one per queued daily report item, in queue order. Step 4
    ''' writes the computed values into them and Step 5 rounds them.
    ''' </summary>
    Public DRItemsFuelOperations As New ArrayList

    ' Error flags
    Public IsTableData As Boolean = True
    ''' <summary>
    ''' IsTableData only tells whether any data lines were split. IsDataValid also covers the column
    ''' map and the date check, and while it is False no row is parsed at all, leaving
    ''' ECODataItemList empty.
    ''' </summary>
    Public IsDataValid As Boolean = True
    ''' <summary>
    ''' Each failed check assigns a new text, so after the constructor or GetData only the latest
    ''' message remains. The only exception is the incinerator check, which extends an existing
    ''' message into a combined one.
    ''' </summary>
    Public ErrorMessage As String = ""

    ' For state indicators
    Private flagStateIndicator As Integer = 0
    ''' <summary>
    ''' The counter starts at -1 and the last status starts empty. Every derived status text differs
    ''' from that, so the first kept sample always raises the counter and gets CountSequence 0.
    ''' </summary>
    Private flagSequenceIndicator As Integer = -1
    Private flagShipStatus As String = ""
    ''' <summary>
    ''' These are the rounding arguments SetRound receives in Step 5, chosen from the vessel options
    ''' in Step 4. Because they are fields, an option value other than 1 or 10 leaves the previous
    ''' range's choice in place, and the start value 0 is used when Step 4 runs no iteration.
    ''' </summary>
    Private tempFuelConsumptionRound As Integer = 0
    Private tempPowerConsumptionRange As Integer = 0

    ' Collection ECOData constructor
    Sub New(nTableData As IEnumerable(Of String), nTableMatrix As clsECODataMatrixItemList, nDRDate As Date)

        ' Expects nTableData to hold the header line first and the sample lines after it, and
        ' nTableMatrix to map value descriptions to header positions. The steps depend on one
        ' another in order: header and rows must be split before the map can be checked, and the
        ' checks must pass before rows are parsed and statuses are derived.
        Dim tempArray As Array, tempInteger As Integer

        'Table matrix
        TableMatrix = nTableMatrix

        ' With no lines at all the table is marked absent. With a header but no further lines, the
        ' Else branch of the row check below reports 'No data' instead.
        If nTableData.Count <> 0 Then

            ' GetChar(";", 1) yields the first character of ";". String.Split does not handle
            ' quotes, so a ';' inside a field value shifts every later cell of that line one
            ' position to the right.
            TableHeader = nTableData(0).Split(GetChar(";", 1))

            ' Starting at index 1 skips the header line. Nothing checks that a line has as many
            ' cells as the header; a short line only fails later, when a mapped address is read
            ' from it.
            For tempInteger = 1 To nTableData.Count - 1
                tempArray = nTableData(tempInteger).Split(GetChar(";", 1))
                TableRows.Add(tempArray)
            Next


            If TableRows.Count <> 0 Then
                ErrorMessage = ""
                IsTableData = True
            Else
                ErrorMessage = "No data"
                IsTableData = False
            End If

        Else
            ErrorMessage = "Invalid CSV header"
            IsTableData = False

        End If


        If IsTableData = True Then

            ' Validating table Matrix
            For tempInteger = 0 To TableMatrix.Count - 1

                ' An empty ColumnAddressCSV means the value is not mapped. Such an entry is
                ' skipped here and, through the IsNumeric tests on the address, while rows are
                ' parsed too.
                If TableMatrix(tempInteger).ColumnAddressCSV <> "" Then
                    ' The address must lie within the header's indexes, otherwise GetValue throws.
                    ' Because of AndAlso, a boiler counter mapped to 100 or more never reaches the
                    ' header lookup, so those addresses cannot throw here. CInt rounds a
                    ' fractional address with ties to even: '2.5' becomes 2.
                    If IsNumeric(TableMatrix(tempInteger).ColumnAddressCSV) Then
                        ' The header text at the mapped position must match ColumnTitleCSV
                        ' exactly, except for a boiler counter mapped to 100 or more (not logged).
                        ' Each failure overwrites ErrorMessage, so only the last mismatch is
                        ' reported.
                        If Not ((TableMatrix(tempInteger).ValueDescription = "Boiler counter Unit 1 [kg]" OrElse TableMatrix(tempInteger).ValueDescription = "Boiler counter Unit 2 [kg]") AndAlso CInt(TableMatrix(tempInteger).ColumnAddressCSV) >= 100) AndAlso TableMatrix(tempInteger).ColumnTitleCSV <> TableHeader.GetValue(CInt(TableMatrix(tempInteger).ColumnAddressCSV)).ToString() Then
                            ' The message contains both the expected title and the header text
                            ' actually found at that address, which makes a shifted column layout
                            ' visible.
                            ErrorMessage = "Invalid CSV column location: VOY: " & TableMatrix(tempInteger).ColumnTitleCSV & " > " & TableHeader.GetValue(CInt(TableMatrix(tempInteger).ColumnAddressCSV)).ToString()
                            IsDataValid = False
                        End If
                    Else
                        ' A non-empty, non-numeric address sets IsDataValid to False, and that
                        ' alone stops all row parsing below.
                        ErrorMessage = "Invalid CSV column address"
                        IsDataValid = False
                    End If
                End If

            Next

            ' Validating Date [LT]
            If TableMatrix.Count > 1 Then

                ' This loop runs only when the map has more than one entry. With a single entry,
                ' the result is 'Data not found' even when that entry is the date column.
                For tempInteger = 0 To TableMatrix.Count - 1

                    ' With And instead of AndAlso both tests are evaluated. The first data row
                    ' must have a cell at the date address, or GetValue throws. The parsed value
                    ' is compared with nDRDate using <> on full Date values.
                    If TableMatrix.ElementAt(tempInteger).ValueDescription = "Date [LT]" And IsNumeric(TableMatrix.ElementAt(tempInteger).ColumnAddressCSV) Then
                        ' Only TableRows(0), the first data row, is compared with the report
                        ' date. Rows from other dates are not checked.
                        If nDRDate <> StringToDate(TryCast(TableRows(0), Array).GetValue(CInt(TableMatrix.ElementAt(tempInteger).ColumnAddressCSV)).ToString()) Then
                            ErrorMessage = "Improper file date"
                            IsDataValid = False
                        End If

                    End If

                Next

            Else
                ' The map has one entry or none, so a date column cannot be checked together with
                ' any reading.
                ErrorMessage = "Data not found"
                IsDataValid = False
            End If

        Else
            ' This branch runs whenever IsTableData is False, so it replaces whatever message the
            ' splitting step set, 'Invalid CSV header' included.
            ErrorMessage = "No data"
            IsDataValid = False
        End If

        ' Fill ECODataItem collection from TableRows
        If IsDataValid Then

            ' Runs only if every check above passed. Each row is read through every mapped entry,
            ' so an address beyond the last cell of a shorter row makes GetValue throw and stops
            ' the constructor.
            For i As Integer = 0 To TableRows.Count - 1

                ' A field whose map entry is missing, or has a non-numeric address, keeps the
                ' default of clsECODataItem. The row is kept only if IsValid is still True after
                ' all map entries have been applied.
                Dim NewECODataItem As New clsECODataItem

                ' Filling ECODataItem
                With NewECODataItem

                    For j As Integer = 0 To TableMatrix.Count - 1

                        ' Date [LT]
                        If TableMatrix.ElementAt(j).ValueDescription = "Date [LT]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            .ItemDate = StringToDate(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)).ToString())
                        End If


                        ' Time [LT]
                        If TableMatrix.ElementAt(j).ValueDescription = "Time [LT]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            ' TimeItem keeps the raw cell text. GetData passes it unchanged to
                            ' GetDateTime and GetTimeDiff, so its format must suit those helpers.
                            .TimeItem = TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)).ToString()
                        End If

                        ' Ship status
                        If TableMatrix.ElementAt(j).ValueDescription = "Ship status" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            .ShipStatus = TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)).ToString()
                            ' Rows with this status text are dropped. For every kept row, the
                            ' status read here is replaced later by the one derived from the
                            ' readings.
                            If .ShipStatus = "B.D." Then
                                .IsValid = False
                            End If
                        End If

                        ' ME counter Unit 1 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "ME counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            ' One non-numeric counter cell rejects the whole sample. CInt rounds
                            ' with ties to even, so '12.5' gives 12 and '13.5' gives 14, and it
                            ' throws OverflowException outside the Integer range.
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .MECounterUnit1KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If

                        End If

                        ' ME counter Unit 2 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "ME counter Unit 2 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .MECounterUnit2KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE counter Unit 1 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .AECounterUnit1KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE counter Unit 2 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE counter Unit 2 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .AECounterUnit2KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' Boiler counter Unit 1 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "Boiler counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            ' An address of 100 or more marks the counter as absent from the file,
                            ' and every row then gets -1. In GetData this keeps both boiler window
                            ' averages at -1, so the running-hour test never fires, and makes the
                            ' difference between the first and last counter of a range 0.
                            If CInt(TableMatrix.ElementAt(j).ColumnAddressCSV) < 100 Then
                                If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                    .BoilerCounterUnit1KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                                Else
                                    .IsValid = False
                                End If
                            ElseIf IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                                .BoilerCounterUnit1KG = -1
                            End If
                        End If

                        ' Boiler counter Unit 2 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "Boiler counter Unit 2 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If CInt(TableMatrix.ElementAt(j).ColumnAddressCSV) < 100 Then
                                If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                    .BoilerCounterUnit2KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                                Else
                                    .IsValid = False
                                End If
                            ElseIf IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                                .BoilerCounterUnit2KG = -1
                            End If
                        End If

                        ' Incinerator counter Unit 1 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "Incinerator counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            ' Incinerator counters follow the ME and AE counter rule: a numeric
                            ' cell is rounded to Integer, and a non-numeric one rejects the row.
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .IncineratorCounterUnit1KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' Incinerator counter Unit 2 [kg]
                        If TableMatrix.ElementAt(j).ValueDescription = "Incinerator counter Unit 2 [kg]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .IncineratorCounterUnit2KG = CInt(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' ME1 [rpm]
                        If TableMatrix.ElementAt(j).ValueDescription = "ME1 [rpm]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                ' RPM and power are read as Double without rounding. The
                                ' constructor and GetData later compare them with 100 rpm and 0 kW
                                ' respectively.
                                .ME1RPM = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' ME2 [rpm]
                        If TableMatrix.ElementAt(j).ValueDescription = "ME2 [rpm]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .ME2RPM = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' ME3 [rpm]
                        If TableMatrix.ElementAt(j).ValueDescription = "ME3 [rpm]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .ME3RPM = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' ME4 [rpm]
                        If TableMatrix.ElementAt(j).ValueDescription = "ME4 [rpm]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .ME4RPM = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' SG1 power [kW]
                        If TableMatrix.ElementAt(j).ValueDescription = "SG1 power [kW]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                ' SG power decides two things: whether the state indicator gets
                                ' its 100 bonus, and, in GetData, the SG hours and energy stored
                                ' on the daily report item.
                                .SG1powerKW = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' SG2 power [kW]
                        If TableMatrix.ElementAt(j).ValueDescription = "SG2 power [kW]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .SG2powerKW = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE1 power [kW]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE1 power [kW]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .AE1powerKW = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE2 power [kW]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE2 power [kW]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .AE2powerKW = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE3 power [kW]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE3 power [kW]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .AE3powerKW = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE1 consumption [kg/h]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE1 consumption [kg/h]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                ' Fallback order: a numeric cell wins. Otherwise the map's
                                ' AlternativeConsumption is used, but only if AE1powerKW is
                                ' already above 0. That power is set from this row only if the
                                ' 'AE1 power [kW]' entry comes earlier in TableMatrix, so the
                                ' order of the map decides whether rows without a consumption cell
                                ' survive.
                                .AE1ConsumptionKGH = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            ElseIf IsNumeric(TableMatrix.ElementAt(j).AlternativeConsumption) And .AE1powerKW > 0 Then
                                .AE1ConsumptionKGH = TableMatrix.ElementAt(j).AlternativeConsumption
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE2 consumption [kg/h]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE2 consumption [kg/h]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                ' Same fallback as AE1, tested against AE2powerKW, which again
                                ' depends on the AE2 power entry coming earlier in the map.
                                .AE2ConsumptionKGH = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            ElseIf IsNumeric(TableMatrix.ElementAt(j).AlternativeConsumption) And .AE2powerKW > 0 Then
                                .AE2ConsumptionKGH = TableMatrix.ElementAt(j).AlternativeConsumption
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' AE3 consumption [kg/h]
                        If TableMatrix.ElementAt(j).ValueDescription = "AE3 consumption [kg/h]" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .AE3ConsumptionKGH = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            ElseIf IsNumeric(TableMatrix.ElementAt(j).AlternativeConsumption) And .AE3powerKW > 0 Then
                                .AE3ConsumptionKGH = TableMatrix.ElementAt(j).AlternativeConsumption
                            Else
                                .IsValid = False
                            End If
                        End If

                        ' Position Latitude
                        If TableMatrix.ElementAt(j).ValueDescription = "Position Latitude" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            ' A missing or non-numeric position gives 0. Unlike the other
                            ' readings, it does not reject the row.
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .PositionLAT = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .PositionLAT = 0
                            End If
                        End If

                        ' Position Longitude
                        If TableMatrix.ElementAt(j).ValueDescription = "Position Longitude" And IsNumeric(TableMatrix.ElementAt(j).ColumnAddressCSV) Then
                            If IsNumeric(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer))) Then
                                .PositionLON = CDbl(TryCast(TableRows(i), Array).GetValue(CType(TableMatrix.ElementAt(j).ColumnAddressCSV, Integer)))
                            Else
                                .PositionLON = 0
                            End If
                        End If

                    Next

                    ' Checking if data is valid, adding to data item collection
                    If NewECODataItem.IsValid Then
                        ' ECODataItemList ends up holding only complete rows, in file order. Every
                        ' later index, CountFrom and CountTo included, refers to this list and not
                        ' to TableRows.
                        Me.ECODataItemList.Add(NewECODataItem)
                    End If

                End With

            Next

            ' State indicator & ship status
            If ECODataItemList.Count > 0 Then

                ' Only kept rows take part, so a dropped row neither breaks nor starts a run of
                ' equal statuses.
                For i As Integer = 0 To ECODataItemList.Count - 1

                    ' Adding ECORangeItem
                    flagStateIndicator = 0

                    With ECODataItemList(i)

                        ' 100 rpm is the running threshold both here and in GetData's running-hour
                        ' and revolution sums. Changing it in one place only makes the derived
                        ' statuses disagree with the accumulated hours.
                        If .ME1RPM > 100 Then flagStateIndicator += 1
                        If .ME2RPM > 100 Then flagStateIndicator += 1
                        If .ME3RPM > 100 Then flagStateIndicator += 1
                        If .ME4RPM > 100 Then flagStateIndicator += 1

                        ' Workaround is to always take times when ME and SG are working after port stay (24h)
                        ' Keelung and Ports along Australia East Coast might use SG in port
                        If (.SG1powerKW > 0 Or .SG2powerKW > 0) And flagStateIndicator > 1 Then flagStateIndicator += 100

                        ' The sum encodes the readings: the units digit counts MEs above 100 rpm
                        ' (0-4), the tens digit counts AEs with power (0-3), and 100 is added when
                        ' an SG has power and at least two MEs run. For example, two MEs, SG1 on
                        ' and one AE give 2 + 100 + 10 = 112.
                        If .AE1powerKW > 0 Then flagStateIndicator += 10
                        If .AE2powerKW > 0 Then flagStateIndicator += 10
                        If .AE3powerKW > 0 Then flagStateIndicator += 10

                        ' Voyage ship status
                        Select Case flagStateIndicator

                            ' Every sum the code above can produce has a case: 0-4, 10-14, 20-24
                            ' and 30-34 without the SG bonus, 102-104 and 112 or more with it. So
                            ' each kept row's status is replaced here. One AE alone (10) gives
                            ' Port, two MEs and one AE (12) Sea, two MEs and two AEs (22)
                            ' Manouvering.
                            Case 0
                                .ShipStatus = "Blackout"
                            Case 1
                                .ShipStatus = "Blackout"
                            Case 2
                                .ShipStatus = "Blackout"
                            Case 3
                                .ShipStatus = "Blackout"
                            Case 4
                                .ShipStatus = "Blackout"
                            Case 10
                                .ShipStatus = "Port"
                            Case 11
                                .ShipStatus = "Port"
                            Case 12
                                .ShipStatus = "Sea"
                            Case 13
                                .ShipStatus = "Sea"
                            Case 14
                                .ShipStatus = "Sea"
                            Case 20
                                .ShipStatus = "Port"
                            Case 21
                                .ShipStatus = "Manouvering"
                            Case 22
                                .ShipStatus = "Manouvering"
                            Case 23
                                .ShipStatus = "Manouvering"
                            Case 24
                                .ShipStatus = "Manouvering"
                            Case 30
                                .ShipStatus = "Port"
                            Case 31
                                .ShipStatus = "Manouvering"
                            Case 32
                                .ShipStatus = "Manouvering"
                            Case 33
                                .ShipStatus = "Manouvering"
                            Case 34
                                .ShipStatus = "Manouvering"
                            Case 101
                                .ShipStatus = "Sea"
                            Case 102
                                .ShipStatus = "Sea"
                            Case 103
                                .ShipStatus = "Sea"
                            Case 104
                                .ShipStatus = "Sea"
                            ' Covers every sum where the SG bonus and at least one AE are present,
                            ' for example 112 or 134.
                            Case Is >= 111
                                .ShipStatus = "Manouvering"

                        End Select

                        'Flag VOY_SHIP_STATUS changed
                        If .ShipStatus <> flagShipStatus Then
                            ' CountSequence numbers the runs of equal statuses: the statuses Port,
                            ' Port, Sea, Port get 0, 0, 1, 2. GetData Step 1 starts a new range
                            ' wherever this number changes.
                            flagSequenceIndicator += 1
                            .CountSequence = flagSequenceIndicator
                            flagShipStatus = .ShipStatus
                        Else
                            .CountSequence = flagSequenceIndicator
                        End If

                    End With

                Next

            End If

        End If


    End Sub


    ' Collection ECOData GetData function
    Public Function GetData(ByRef nDailyReport As clsDR, ByRef nVessel As clsVessel) As Boolean

        ' Only Step 3's count mismatch and the seasonal-setting checks turn the result False.
        ' IsDataValid is not consulted: with an empty ECODataItemList no ranges are built, and
        ' Steps 3 and 4 then have nothing to pair.
        Dim tempBoolean As Boolean = True

        ' The seasonal quarter for every range comes from the report's begin date, not from the
        ' dates of the samples.
        Dim tempDate2 As Date = nDailyReport.DRHeader.DateDRBegin
        ' CountSequence values start at 0, so -1 never equals one and the first sample always
        ' opens a range.
        Dim tempInteger1 As Integer = -1

        Dim tempStringItemStampDRItem As String = ""
        Dim tempStringItemStampDRItemFuelsOperations As String = ""

        Dim tempEngineCountLoop As Integer

        ' Load fuel operations for each queued daily report item
        For i As Integer = 1 To nDailyReport.DRItemsQueue.Count
            ' One clsDRFuelsOperations object is built per queued item, from the item's ToString
            ' text and the report's ConnectionString. The order of the queue is the order Step 4
            ' relies on when it pairs these objects with final ranges.
            Dim tempNewDRItemFuelsOperations As New clsDRFuelsOperations(nDailyReport.DRItemsQueue(i).ToString(), nDailyReport.ConnectionString, False)
            Me.DRItemsFuelOperations.Add(tempNewDRItemFuelsOperations)
        Next


        ' Step 1 - Building ECORangePreliminary collection, getting ship status (differentiated ranges)
        ' EcoData collection contains from 11 16 00 till next day 11 15 59
        For i As Integer = 0 To Me.ECODataItemList.Count - 1

            ' Ranges follow the runs of CountSequence. For example, the sequences 0, 0, 1, 1, 1
            ' give ranges over samples 0-1 and 2-4.
            If ECODataItemList(i).CountSequence <> tempInteger1 Then

                ' CountFrom is the sample index i. For a range of a single sample the Else branch
                ' never runs, so CountTo and DateTimeTo keep whatever this constructor assigns
                ' them.
                Dim NewECORangeItem As New clsECORangeItem(ECODataItemList(i).ItemDate, ECODataItemList(i).TimeItem, ECODataItemList(i).CountSequence, i, ECODataItemList(i).ShipStatus)
                Me.ECORangeItemListPreliminary.Add(NewECORangeItem)
                ' The run number is remembered, so the following samples of the same run extend
                ' this range instead of opening new ones.
                tempInteger1 = ECODataItemList(i).CountSequence

            Else

                ' Moves the end of the open range to sample i. Its DateTimeTo is built with
                ' GetDateTime from the sample's date and time text.
                Me.ECORangeItemListPreliminary(Me.ECORangeItemListPreliminary.Count - 1).CountTo = i
                Me.ECORangeItemListPreliminary(Me.ECORangeItemListPreliminary.Count - 1).DateTimeTo = GetDateTime(ECODataItemList(i).ItemDate, ECODataItemList(i).TimeItem)

            End If

        Next

        'Step 2 - Updating items status and creating final range collection
        For i As Integer = 0 To Me.ECORangeItemListPreliminary.Count - 1

            ' The first daily report item, in collection order, whose begin-to-end window contains
            ' the value GetMidDate returns for the range's From and To times decides the voyage
            ' status. Later items are never tested for this range.
            For j As Integer = 0 To nDailyReport.DRItems.DRItemsCollection.Count - 1

                Dim tempDRItemDate1 As Date
                Dim tempDRItemDate2 As Date
                Dim tempDRItemDate3 As Date
                Dim tempDRItemDate4 As Date
                ' The begin and end dates are combined with HourBegin and HourEnd through
                ' GetDateTime before the window test, so the item's hours count as well as its
                ' dates.
                tempDRItemDate1 = nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.DateBegin
                tempDRItemDate2 = GetDateTime(tempDRItemDate1, nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.HourBegin)
                tempDRItemDate3 = nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.DateEnd
                tempDRItemDate4 = GetDateTime(tempDRItemDate3, nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.HourEnd)

                If GetIsDateBetweenDates(GetMidDate(Me.ECORangeItemListPreliminary(i).DateTimeFrom, Me.ECORangeItemListPreliminary(i).DateTimeTo), tempDRItemDate2, tempDRItemDate4) Then


                    ' Only these pairs set ShipStatusVOY: ECO Sea with DR Sea; ECO Manouvering
                    ' with DR Sea, Manouvering or Anchor, which takes the DR type; ECO Port with
                    ' DR Port or Anchor. Any other pair, and every Blackout range, keeps the value
                    ' clsECORangeItem was created with. For example, ECO Sea against DR type
                    ' Manouvering changes nothing.
                    Select Case Me.ECORangeItemListPreliminary(i).ShipStatusECO

                        Case "Sea"

                            Select Case nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.Type
                                Case "Sea"
                                    Me.ECORangeItemListPreliminary(i).ShipStatusVOY = "Sea"
                            End Select

                        Case "Manouvering"

                            Select Case nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.Type
                                Case "Sea"
                                    Me.ECORangeItemListPreliminary(i).ShipStatusVOY = "Sea"
                                Case "Manouvering"
                                    Me.ECORangeItemListPreliminary(i).ShipStatusVOY = "Manouvering"
                                Case "Anchor"
                                    Me.ECORangeItemListPreliminary(i).ShipStatusVOY = "Anchor"
                            End Select

                        Case "Port"

                            Select Case nDailyReport.DRItems.DRItemsCollection.ElementAt(j).Value.Type
                                Case "Port"
                                    Me.ECORangeItemListPreliminary(i).ShipStatusVOY = "Port"
                                Case "Anchor"
                                    Me.ECORangeItemListPreliminary(i).ShipStatusVOY = "Anchor"
                            End Select

                    End Select

                    ' Stops at the first window match even when the pair above set no status.
                    Exit For

                End If

            Next

        Next

        ' Updating final ECO Data Range item collection (reduce items due to status changes)
        For i As Integer = 0 To Me.ECORangeItemListPreliminary.Count - 1

            With Me.ECORangeItemListPreliminary(i)

                ' Neighbouring preliminary ranges with equal ShipStatusVOY collapse into one. For
                ' example, the statuses Manouvering, Manouvering, Sea give two final ranges, the
                ' first spanning the samples of both Manouvering ranges.
                If .ShipStatusVOY <> tempStringItemStampDRItem Then

                    ' Only the times, the sample indexes and ShipStatusVOY are copied.
                    ' ShipStatusECO and the run number are not carried into the final ranges.
                    Dim tempNewECODataRangeItem As New clsECORangeItem()

                    With tempNewECODataRangeItem

                        .DateTimeFrom = ECORangeItemListPreliminary(i).DateTimeFrom
                        .DateTimeTo = ECORangeItemListPreliminary(i).DateTimeTo
                        .CountFrom = ECORangeItemListPreliminary(i).CountFrom
                        .CountTo = ECORangeItemListPreliminary(i).CountTo
                        .ShipStatusVOY = ECORangeItemListPreliminary(i).ShipStatusVOY
                        Me.ECORangeItemListFinal.Add(tempNewECODataRangeItem)
                        tempStringItemStampDRItem = ECORangeItemListPreliminary(i).ShipStatusVOY

                    End With

                Else

                    ' Extending keeps the first range's DateTimeFrom and CountFrom and takes the
                    ' later range's end time and last sample.
                    Me.ECORangeItemListFinal(Me.ECORangeItemListFinal.Count - 1).DateTimeTo = ECORangeItemListPreliminary(i).DateTimeTo
                    Me.ECORangeItemListFinal(Me.ECORangeItemListFinal.Count - 1).CountTo = ECORangeItemListPreliminary(i).CountTo

                End If

            End With

        Next

        ' Step 3 - Update DRItem count
        If nDailyReport.DRItems.DRItemsCollection.Count = ECORangeItemListFinal.Count Then

            ' Range i receives the Count of the i-th daily report item. The pairing is by position
            ' only; the windows matched in Step 2 are not consulted again.
            For i As Integer = 0 To nDailyReport.DRItems.DRItemsCollection.Count - 1

                ' (Using .ElementAt(i).Key -> not working)
                Me.ECORangeItemListFinal(i).DRItemCount = nDailyReport.DRItems.DRItemsCollection.ElementAt(i).Value.Count

            Next

        Else

            ' A count mismatch only sets the result to False and the message. Processing continues
            ' with the steps below, and Step 4 stops at the last final range.
            tempBoolean = False
            ErrorMessage = "Daily Report items collection count different than economizer collection count"

        End If


        'Step 4 - Iterate all status ranges, update data -> running hours, revolutions ME/GE, work generator
        For i As Integer = 0 To Me.DRItemsFuelOperations.Count - 1

            ' Fuel operation objects beyond the number of final ranges get no values in this step,
            ' yet Step 5 still converts and rounds their hours and quantities.
            If i >= Me.ECORangeItemListFinal.Count Then Exit For
            ' Results go to two places: the device entries of this fuel operations object (running
            ' hours, revolutions, power, quantities) and, through its DRItemItemStamp key,
            ' ExtraDataCE1 and ExtraDataCE2 of the daily report item with that key.
            With CType(Me.DRItemsFuelOperations(i), clsDRFuelsOperations)

                ' These are inclusive indexes into ECODataItemList. A range of one sample runs the
                ' loop once but adds no intervals and no counter differences, because those need j
                ' > CountFrom.
                Dim tempItemCountFrom As Integer = Me.ECORangeItemListFinal(i).CountFrom
                Dim tempItemCountTo As Integer = Me.ECORangeItemListFinal(i).CountTo
                ' Applied only to the ME quantities below. EconomizerSeparatorSludges 2 gives 1 +
                ' 2 / 100 = 1.02, so 1000 kg becomes 1020 kg.
                Dim tempTimeMultiplyerFuels As Single = 1 + (nVessel.EconomizerSeparatorSludges / 100)

                Dim tempItemCountME1 As Integer = 0
                Dim tempItemCountME2 As Integer = 0
                Dim tempItemCountME3 As Integer = 0
                Dim tempItemCountME4 As Integer = 0
                Dim tempItemCountAE1 As Integer = 0
                Dim tempItemCountAE2 As Integer = 0
                Dim tempItemCountAE3 As Integer = 0
                Dim tempQuantityUnit1ME As Integer = 0
                Dim tempQuantityUnit2ME As Integer = 0
                Dim tempQuantityUnit1BOI As Integer = 0
                Dim tempQuantityUnit1INC As Integer = 0
                Dim tempQuantityUnit2BOI As Integer = 0
                Dim tempQuantityUnit2INC As Integer = 0

                Dim tempShareME1a As Single = 0         'Share of the ME1 running on the main fuel within ME1/ME2 operations
                Dim tempRREMElapsedME1 As Integer = 0   'Real revolutions per engine
                Dim tempRREMElapsedME2 As Integer = 0   'Real revolutions per engine
                Dim tempShareME2a As Single = 0         'Share of the ME3 running on the main fuel within ME3/ME4 operations
                Dim tempRREMElapsedME3 As Integer = 0   'Real revolutions per engine
                Dim tempRREMElapsedME4 As Integer = 0   'Real revolutions per engine

                ' Sample counts for the averages below. The SG count rises once per SG with power,
                ' and each AE count once per sample in which that AE has power.
                Dim tempItemCountSG As Integer = 0
                Dim tempItemCountLoop As Integer = 0
                Dim tempLoopBoilerLastMinute As Single = 0
                Dim tempLoopBoilerCurrentMinute As Single = 0

                ' Key of the daily report item that receives the SG values of this range.
                tempStringItemStampDRItemFuelsOperations = .DRItemItemStamp

                ' Define number format round, if option 'Detailed' is selected
                Select Case nVessel.EconomizerFuelConsumptionRound

                    ' Only the values 1 and 10 change the rounding argument. Any other option
                    ' value leaves the field as the previous range set it, or 0 on the first.
                    Case Is = 1
                        tempFuelConsumptionRound = 0

                    Case Is = 10
                        tempFuelConsumptionRound = -10

                End Select

                ' Same rule for the argument Step 5 uses to round AE PowerConsumption.
                Select Case nVessel.EconomizerPowerConsumptionRound

                    Case Is = 1
                        tempPowerConsumptionRange = 0

                    Case Is = 10
                        tempPowerConsumptionRange = -10

                End Select


                ' Accumulate running hours, revolutions, power and consumption over the range
                For j As Integer = tempItemCountFrom To tempItemCountTo

                    ' Running hours
                    If j > tempItemCountFrom Then

                        ' Each interval from sample j-1 to j is credited in full when the engine
                        ' runs at sample j. GetTimeDiff receives only the TimeItem texts, not
                        ' ItemDate. For example, samples at 10:00:00 and 10:00:10 with ME1 at 120
                        ' rpm add 10 s. Every ME1 entry is credited, one per fuel if there are
                        ' several.
                        If ECODataItemList(j).ME1RPM > 100 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME1" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        If ECODataItemList(j).ME2RPM > 100 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME2" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        If ECODataItemList(j).ME3RPM > 100 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME3" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        If ECODataItemList(j).ME4RPM > 100 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME4" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        ' AE time is counted by power above 0 rather than by an rpm threshold,
                        ' matching the AE test in the constructor's state indicator.
                        If ECODataItemList(j).AE1powerKW > 0 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "AE1" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        If ECODataItemList(j).AE2powerKW > 0 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "AE2" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        If ECODataItemList(j).AE3powerKW > 0 Then
                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "AE3" Then
                                    .FuelsOperations.ElementAt(r).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                                End If
                            Next
                        End If

                        ' SG running hours
                        If ECODataItemList(j).SG1powerKW > 0 Then
                            ' SG1 and SG2 add to the same ExtraDataCE1 separately, so a 10 s
                            ' interval with both SGs on adds 20 s. The value stays in seconds
                            ' until Step 5.
                            With nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations)
                                .ExtraDataCE1 += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                            End With
                        End If

                        If ECODataItemList(j).SG2powerKW > 0 Then
                            With nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations)
                                .ExtraDataCE1 += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)
                            End With
                        End If

                        ' Boiler is running when the average counter of the last 25 items rises against the 25 items before
                        If j > tempItemCountFrom + 49 Then

                            ' The test needs 50 samples inside the range before j. For j =
                            ' CountFrom + 50 the earlier window is CountFrom+1..CountFrom+25 and
                            ' the later one CountFrom+26..CountFrom+50, so the first 50 samples of
                            ' a range never count as boiler time.
                            tempLoopBoilerLastMinute = 0
                            tempLoopBoilerCurrentMinute = 0

                            For tempItemCountLoop = j - 49 To j - 25
                                tempLoopBoilerLastMinute += ECODataItemList(tempItemCountLoop).BoilerCounterUnit1KG
                            Next

                            ' Each window holds exactly 25 samples, so dividing by 25 gives the
                            ' plain average.
                            tempLoopBoilerLastMinute = tempLoopBoilerLastMinute / 25

                            For tempItemCountLoop = j - 24 To j
                                tempLoopBoilerCurrentMinute += ECODataItemList(tempItemCountLoop).BoilerCounterUnit1KG
                            Next

                            tempLoopBoilerCurrentMinute = tempLoopBoilerCurrentMinute / 25

                            ' Window averages of 500.0 and 500.24 kg, that is six of the 25 later
                            ' samples one kilo higher, differ by 0.24, so the interval from j-1 to
                            ' j counts for every Boiler entry. A counter fixed at -1 always gives
                            ' a difference of 0.
                            If (tempLoopBoilerCurrentMinute - tempLoopBoilerLastMinute) >= 0.2 Then

                                For tempEngineCountLoop = 0 To .FuelsOperations.Count - 1

                                    If .FuelsOperations.ElementAt(tempEngineCountLoop).Value.DeviceName = "Boiler" Then

                                        .FuelsOperations.ElementAt(tempEngineCountLoop).Value.RunHours += GetTimeDiff(ECODataItemList(j - 1).TimeItem, ECODataItemList(j).TimeItem, DateInterval.Second)

                                    End If

                                Next

                            End If

                        End If

                    End If
                    ' End of running hours


                    ' Revolutions
                    If ECODataItemList(j).ME1RPM > 100 Then
                        ' Revolutions holds the sum of rpm over the running samples until the pass
                        ' below divides it by the count. For example, 120 and 130 rpm give 250
                        ' here and 125 afterwards.
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME1" Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions += CSng(ECODataItemList(j).ME1RPM)
                            End If

                        Next

                        tempItemCountME1 = tempItemCountME1 + 1
                    End If

                    If ECODataItemList(j).ME2RPM > 100 Then
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME2" Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions += CSng(ECODataItemList(j).ME2RPM)
                            End If
                        Next
                        tempItemCountME2 = tempItemCountME2 + 1
                    End If

                    If ECODataItemList(j).ME3RPM > 100 Then
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME3" Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions += CSng(ECODataItemList(j).ME3RPM)
                            End If
                        Next
                        tempItemCountME3 = tempItemCountME3 + 1
                    End If

                    If ECODataItemList(j).ME4RPM > 100 Then
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "ME4" Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions += CSng(ECODataItemList(j).ME4RPM)
                            End If
                        Next
                        tempItemCountME4 = tempItemCountME4 + 1
                    End If

                    ' ME counters
                    If j > tempItemCountFrom Then
                        ' Summing the consecutive differences comes to counter(CountTo) -
                        ' counter(CountFrom). For example, 5000, 5040 and 5100 give 40 + 60 = 100
                        ' kg. Unit 1 feeds ME1 and ME2 below, Unit 2 feeds ME3 and ME4.
                        tempQuantityUnit1ME = tempQuantityUnit1ME + (ECODataItemList(j).MECounterUnit1KG - ECODataItemList(j - 1).MECounterUnit1KG)
                        tempQuantityUnit2ME = tempQuantityUnit2ME + (ECODataItemList(j).MECounterUnit2KG - ECODataItemList(j - 1).MECounterUnit2KG)
                    End If

                    ' AE power and consumption

                    If ECODataItemList(j).AE1powerKW > 0 Then
                        ' Power is summed on every AE1 entry, but kg/h only on the entry whose
                        ' FuelName equals EconomizerAEFuelDefault.
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "AE1" Then
                                .FuelsOperations.ElementAt(r).Value.PowerConsumption += CSng(ECODataItemList(j).AE1powerKW)

                                If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerAEFuelDefault Then
                                    .FuelsOperations.ElementAt(r).Value.Quantity += CSng(ECODataItemList(j).AE1ConsumptionKGH)
                                End If

                            End If
                        Next
                        ' The count is of samples, not of time. The averages below weight every
                        ' sample equally, however far apart the samples lie.
                        tempItemCountAE1 = tempItemCountAE1 + 1
                    End If

                    If ECODataItemList(j).AE2powerKW > 0 Then
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "AE2" Then
                                .FuelsOperations.ElementAt(r).Value.PowerConsumption += CSng(ECODataItemList(j).AE2powerKW)

                                If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerAEFuelDefault Then
                                    .FuelsOperations.ElementAt(r).Value.Quantity += CSng(ECODataItemList(j).AE2ConsumptionKGH)
                                End If
                            End If
                        Next
                        tempItemCountAE2 = tempItemCountAE2 + 1
                    End If

                    If ECODataItemList(j).AE3powerKW > 0 Then
                        For r As Integer = 0 To .FuelsOperations.Count - 1
                            If .FuelsOperations.ElementAt(r).Value.DeviceName = "AE3" Then
                                .FuelsOperations.ElementAt(r).Value.PowerConsumption += CSng(ECODataItemList(j).AE3powerKW)
                                If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerAEFuelDefault Then
                                    .FuelsOperations.ElementAt(r).Value.Quantity += CSng(ECODataItemList(j).AE3ConsumptionKGH)
                                End If
                            End If
                        Next
                        tempItemCountAE3 = tempItemCountAE3 + 1
                    End If

                    ' SG power
                    If ECODataItemList(j).SG1powerKW > 0 Or ECODataItemList(j).SG2powerKW > 0 Then
                        With nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations)
                            ' SG1 and SG2 kW are summed per sample. The sample count goes up once
                            ' per SG delivering power, so twice when both SGs run.
                            .ExtraDataCE2 += CSng(ECODataItemList(j).SG1powerKW + ECODataItemList(j).SG2powerKW)
                            tempItemCountSG = tempItemCountSG + If(ECODataItemList(j).SG1powerKW > 0, 1, 0) + If(ECODataItemList(j).SG2powerKW > 0, 1, 0)
                        End With
                    End If

                Next

                ' Average revolutions per minute
                For r As Integer = 0 To .FuelsOperations.Count - 1

                    ' Only ME entries with at least one running sample are divided. For the others
                    ' Revolutions is left as it was.
                    Select Case .FuelsOperations.ElementAt(r).Value.DeviceName

                        Case "ME1"

                            If tempItemCountME1 <> 0 Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions = .FuelsOperations.ElementAt(r).Value.Revolutions / tempItemCountME1
                            End If

                        Case "ME2"

                            If tempItemCountME2 <> 0 Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions = .FuelsOperations.ElementAt(r).Value.Revolutions / tempItemCountME2
                            End If

                        Case "ME3"

                            If tempItemCountME3 <> 0 Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions = .FuelsOperations.ElementAt(r).Value.Revolutions / tempItemCountME3
                            End If

                        Case "ME4"

                            If tempItemCountME4 <> 0 Then
                                .FuelsOperations.ElementAt(r).Value.Revolutions = .FuelsOperations.ElementAt(r).Value.Revolutions / tempItemCountME4

                            End If

                    End Select

                Next

                For r As Integer = 0 To .FuelsOperations.Count - 1
                    'Power consumed over running time

                    Select Case .FuelsOperations.ElementAt(r).Value.DeviceName

                        Case "AE1"

                            If tempItemCountAE1 <> 0 Then
                                ' Average kW over the running samples times running hours, with
                                ' RunHours still in seconds and divided by 3600 and rounded here.
                                ' Samples of 400 and 420 kW with RunHours at 7200 s give 410 × 2 =
                                ' 820.
                                .FuelsOperations.ElementAt(r).Value.PowerConsumption = .FuelsOperations.ElementAt(r).Value.PowerConsumption / tempItemCountAE1 * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))


                                ' AE1 and AE2 read their seasonal settings from the 'AE counter
                                ' Unit 1 [kg]' map entry, AE3 from 'AE counter Unit 2 [kg]'. The
                                ' loop continues past a match, so every matching entry is applied.
                                For t As Integer = 0 To TableMatrix.Count - 1

                                    ' AE counter Unit 1 [kg]
                                    If TableMatrix.ElementAt(t).ValueDescription = "AE counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(t).ColumnAddressCSV) Then

                                        ' Without seasonal values, the averaged kg/h is multiplied
                                        ' by running hours on every AE1 entry, whatever its fuel.
                                        ' Only the default-fuel entry had kg/h added in the sample
                                        ' loop.
                                        If TableMatrix.ElementAt(t).AlternativeSesonalConsumption.ToString = "" Then

                                            ' If monthly consumption is disabled, else
                                            .FuelsOperations.ElementAt(r).Value.Quantity = .FuelsOperations.ElementAt(r).Value.Quantity / tempItemCountAE1 * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                        Else

                                            Dim tempAlternativeConsumptionValues As Array
                                            Dim tempAlternativeShareMonthly As Single = 1

                                            ' Final ranges with voyage status Port scale the
                                            ' seasonal rate by 1.4; every other voyage status uses
                                            ' 1.
                                            If ECORangeItemListFinal(i).ShipStatusVOY = "Port" Then
                                                tempAlternativeShareMonthly = 1.4
                                            Else
                                                tempAlternativeShareMonthly = 1
                                            End If

                                            If TableMatrix.ElementAt(t).AlternativeSesonalConsumption <> "" Then

                                                ' The seasonal string holds one rate per quarter
                                                ' separated by ';', first quarter first.
                                                tempAlternativeConsumptionValues = TableMatrix.ElementAt(t).AlternativeSesonalConsumption.Split(GetChar(";", 1))

                                                ' (Month - 1) \ 3 is the quarter index: May gives 4
                                                ' \ 3 = 1, so at least two values are needed. With
                                                ' too few values the result turns False, and
                                                ' Quantity keeps the kg/h sum from the sample loop.
                                                If tempAlternativeConsumptionValues.GetLength(0) > (tempDate2.Date.Month - 1) \ 3 Then

                                                    ' The quarter's rate replaces the measured
                                                    ' consumption. For example, May with '50;60;70;80'
                                                    ' and 3 running hours in a Port range gives 60 × 3 ×
                                                    ' 1.4 = 252. A non-numeric quarter value leaves
                                                    ' Quantity as the kg/h sum, and CInt rounds a
                                                    ' decimal rate first.
                                                    Select Case tempDate2.Date.Month

                                                        Case 1, 2, 3
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(0)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(0)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 4, 5, 6
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(1)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(1)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 7, 8, 9
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(2)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(2)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 10, 11, 12
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(3)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(3)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                    End Select

                                                Else

                                                    ' Processing continues with the other devices and
                                                    ' ranges, and a later check may overwrite this
                                                    ' message.
                                                    tempBoolean = False
                                                    ErrorMessage = "Sesonal alternative consumption for AE Unit 1 not defined proprly"

                                                End If

                                            End If
                                        End If

                                    End If

                                Next

                            End If

                        Case "AE2"

                            If tempItemCountAE2 <> 0 Then
                                ' Same power formula as AE1, divided by AE2's own sample count.
                                .FuelsOperations.ElementAt(r).Value.PowerConsumption = .FuelsOperations.ElementAt(r).Value.PowerConsumption / tempItemCountAE2 * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                ' This lookup uses the same Unit 1 entry as AE1, so AE1 and AE2
                                ' share one seasonal rate string, and its message below names Unit
                                ' 1 as well.
                                For t As Integer = 0 To TableMatrix.Count - 1

                                    ' AE counter Unit 1 [kg]
                                    If TableMatrix.ElementAt(t).ValueDescription = "AE counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(t).ColumnAddressCSV) Then

                                        If TableMatrix.ElementAt(t).AlternativeSesonalConsumption.ToString = "" Then

                                            'If monthly consumption is disabled, else
                                            .FuelsOperations.ElementAt(r).Value.Quantity = .FuelsOperations.ElementAt(r).Value.Quantity / tempItemCountAE2 * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))


                                        Else

                                            Dim tempAlternativeConsumptionValues As Array
                                            Dim tempAlternativeShareMonthly As Single = 1

                                            If ECORangeItemListFinal(i).ShipStatusVOY = "Port" Then
                                                tempAlternativeShareMonthly = 1.4
                                            Else
                                                tempAlternativeShareMonthly = 1
                                            End If

                                            If TableMatrix.ElementAt(t).AlternativeSesonalConsumption <> "" Then

                                                tempAlternativeConsumptionValues = TableMatrix.ElementAt(t).AlternativeSesonalConsumption.Split(GetChar(";", 1))

                                                If tempAlternativeConsumptionValues.GetLength(0) > (tempDate2.Date.Month - 1) \ 3 Then

                                                    Select Case tempDate2.Date.Month

                                                        Case 1, 2, 3
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(0)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(0)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 4, 5, 6
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(1)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(1)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 7, 8, 9
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(2)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(2)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 10, 11, 12
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(3)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(3)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                    End Select

                                                Else

                                                    tempBoolean = False
                                                    ErrorMessage = "Sesonal alternative consumption for AE Unit 1 not defined proprly"

                                                End If

                                            End If

                                        End If

                                    End If

                                Next

                            End If

                        Case "AE3"
                            If tempItemCountAE3 <> 0 Then
                                .FuelsOperations.ElementAt(r).Value.PowerConsumption = .FuelsOperations.ElementAt(r).Value.PowerConsumption / tempItemCountAE3 * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                ' Only AE3 uses the seasonal string of the Unit 2 counter entry.
                                For t As Integer = 0 To TableMatrix.Count - 1

                                    ' AE counter Unit 2 [kg]
                                    If TableMatrix.ElementAt(t).ValueDescription = "AE counter Unit 2 [kg]" And IsNumeric(TableMatrix.ElementAt(t).ColumnAddressCSV) Then

                                        If TableMatrix.ElementAt(t).AlternativeSesonalConsumption.ToString = "" Then

                                            'If monthly consumption is disabled, else
                                            .FuelsOperations.ElementAt(r).Value.Quantity = .FuelsOperations.ElementAt(r).Value.Quantity / tempItemCountAE3 * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                        Else

                                            Dim tempAlternativeConsumptionValues As Array
                                            Dim tempAlternativeShareMonthly As Single = 1

                                            If ECORangeItemListFinal(i).ShipStatusVOY = "Port" Then
                                                tempAlternativeShareMonthly = 1.4
                                            Else
                                                tempAlternativeShareMonthly = 1
                                            End If

                                            If TableMatrix.ElementAt(t).AlternativeSesonalConsumption <> "" Then

                                                tempAlternativeConsumptionValues = TableMatrix.ElementAt(t).AlternativeSesonalConsumption.Split(GetChar(";", 1))

                                                If tempAlternativeConsumptionValues.GetLength(0) > (tempDate2.Date.Month - 1) \ 3 Then

                                                    Select Case tempDate2.Date.Month
                                                        Case 1, 2, 3
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(0)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(0)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 4, 5, 6
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(1)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(1)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 7, 8, 9
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(2)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(2)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                        Case 10, 11, 12
                                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(3)) Then
                                                                .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(3)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)) * tempAlternativeShareMonthly
                                                            End If

                                                    End Select

                                                Else

                                                    tempBoolean = False
                                                    ErrorMessage = "Sesonal alternative consumption for AE Unit 2 not defined proprly"

                                                End If

                                            End If

                                        End If

                                    End If

                                Next

                            End If

                    End Select

                Next

                ' Finish SG power consumption over running time
                If tempItemCountSG <> 0 Then
                    ' Average kW per running SG times the SG hours in ExtraDataCE1 (both SGs'
                    ' hours), which still holds seconds here. Step 5 converts it afterwards, so
                    ' this line must stay before that conversion.
                    nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations).ExtraDataCE2 = nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations).ExtraDataCE2 / tempItemCountSG * CSng(Math.Round(nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations).ExtraDataCE1 / 3600, nVessel.EconomizerTimeDecimalRound))
                End If

                ' Collects each ME's default-fuel RunHours, still in seconds. CInt rounds them to
                ' whole seconds before the shares are formed.
                For r As Integer = 0 To .FuelsOperations.Count - 1

                    ' ME running time on the default fuel

                    Select Case .FuelsOperations.ElementAt(r).Value.DeviceName

                        Case "ME1"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then
                                tempRREMElapsedME1 = CInt(.FuelsOperations.ElementAt(r).Value.RunHours)
                            End If


                        Case "ME2"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then
                                tempRREMElapsedME2 = CInt(.FuelsOperations.ElementAt(r).Value.RunHours)
                            End If


                        Case "ME3"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then
                                tempRREMElapsedME3 = CInt(.FuelsOperations.ElementAt(r).Value.RunHours)
                            End If


                        Case "ME4"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then
                                tempRREMElapsedME4 = CInt(.FuelsOperations.ElementAt(r).Value.RunHours)
                            End If


                    End Select

                Next


                ' Guards the division when neither engine of the pair ran on the default fuel. The
                ' share then stays 0, which gives ME2 the whole Unit 1 quantity, times the sludge
                ' factor, below.
                If tempRREMElapsedME1 + tempRREMElapsedME2 <> 0 Then
                    ' ME1 at 3600 s and ME2 at 1200 s give 3600 / 4800 = 0.75.
                    tempShareME1a = tempRREMElapsedME1 / (tempRREMElapsedME1 + tempRREMElapsedME2)
                End If

                If tempRREMElapsedME3 + tempRREMElapsedME4 <> 0 Then
                    tempShareME2a = tempRREMElapsedME3 / (tempRREMElapsedME3 + tempRREMElapsedME4)
                End If

                For r As Integer = 0 To .FuelsOperations.Count - 1
                    ' ME fuel quantity split by running time share

                    Select Case .FuelsOperations.ElementAt(r).Value.DeviceName

                        Case "ME1"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then

                                ' With a Unit 1 counter difference of 1000 kg, a share of 0.75 and
                                ' a factor of 1.02, ME1 gets 765 kg and ME2 1000 × 0.25 × 1.02 =
                                ' 255 kg. Only each engine's default-fuel entry receives a
                                ' quantity.
                                .FuelsOperations.ElementAt(r).Value.Quantity = tempQuantityUnit1ME * tempShareME1a * tempTimeMultiplyerFuels

                            End If

                        Case "ME2"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then

                                .FuelsOperations.ElementAt(r).Value.Quantity = tempQuantityUnit1ME * (1 - tempShareME1a) * tempTimeMultiplyerFuels

                            End If

                        Case "ME3"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then

                                ' ME3 and ME4 split the Unit 2 counter difference by tempShareME2a
                                ' in the same way.
                                .FuelsOperations.ElementAt(r).Value.Quantity = tempQuantityUnit2ME * tempShareME2a * tempTimeMultiplyerFuels

                            End If

                        Case "ME4"

                            If .FuelsOperations.ElementAt(r).Value.FuelName = nVessel.EconomizerMEFuelDefault Then

                                .FuelsOperations.ElementAt(r).Value.Quantity = tempQuantityUnit2ME * (1 - tempShareME2a) * tempTimeMultiplyerFuels

                            End If
                    End Select
                Next


                ' Boiler fuel consumption
                tempQuantityUnit1BOI = ECODataItemList(tempItemCountTo).BoilerCounterUnit1KG - ECODataItemList(tempItemCountFrom).BoilerCounterUnit1KG
                ' Differences between the range's first and last samples, in kg. A boiler counter
                ' fixed at -1 gives 0.
                tempQuantityUnit2BOI = ECODataItemList(tempItemCountTo).BoilerCounterUnit2KG - ECODataItemList(tempItemCountFrom).BoilerCounterUnit2KG

                ' Incinerator fuel consumption
                tempQuantityUnit1INC = ECODataItemList(tempItemCountTo).IncineratorCounterUnit1KG - ECODataItemList(tempItemCountFrom).IncineratorCounterUnit1KG
                tempQuantityUnit2INC = ECODataItemList(tempItemCountTo).IncineratorCounterUnit2KG - ECODataItemList(tempItemCountFrom).IncineratorCounterUnit2KG

                ' Boiler fuel consumption
                For t As Integer = 0 To TableMatrix.Count - 1

                    ' Boiler counter Unit 1 [kg]
                    If TableMatrix.ElementAt(t).ValueDescription = "Boiler counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(t).ColumnAddressCSV) Then

                        ' The boiler quantity uses only the Unit 1 counter entry. Without a
                        ' seasonal string, its counter difference goes to every Boiler entry
                        ' regardless of running time.
                        If TableMatrix.ElementAt(t).AlternativeSesonalConsumption.ToString = "" Then

                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "Boiler" Then
                                    .FuelsOperations.ElementAt(r).Value.Quantity = tempQuantityUnit1BOI
                                End If
                            Next

                        Else

                            'BOI sesonal consumption goes here
                            Dim tempAlternativeConsumptionValues As Array

                            If TableMatrix.ElementAt(t).AlternativeSesonalConsumption <> "" Then

                                tempAlternativeConsumptionValues = TableMatrix.ElementAt(t).AlternativeSesonalConsumption.Split(GetChar(";", 1))

                                ' Same quarter rule as for the AE rates, but with no Port factor.
                                ' The boiler running hours come only from the rising-counter test
                                ' in the sample loop, so a counter fixed at -1 yields a seasonal
                                ' quantity built on no boiler time from this method.
                                If tempAlternativeConsumptionValues.GetLength(0) > (tempDate2.Date.Month - 1) \ 3 Then

                                    Select Case tempDate2.Date.Month

                                        Case 1, 2, 3
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(0)) Then

                                                ' Every Boiler entry gets the same rate times its
                                                ' own running hours.
                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Boiler" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(0)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                        Case 4, 5, 6
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(1)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Boiler" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(1)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                        Case 7, 8, 9
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(2)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Boiler" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(2)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                        Case 10, 11, 12
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(3)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Boiler" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(3)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                    End Select

                                Else

                                    tempBoolean = False
                                    ErrorMessage = "Sesonal alternative consumption for boiler not defined proprly"

                                End If

                            End If

                        End If

                    End If

                Next

                ' Incinerator fuel consumption
                For t As Integer = 0 To TableMatrix.Count - 1

                    ' Incinerator counter Unit 1 [kg]
                    If TableMatrix.ElementAt(t).ValueDescription = "Incinerator counter Unit 1 [kg]" And IsNumeric(TableMatrix.ElementAt(t).ColumnAddressCSV) Then

                        ' Mirrors the boiler: either the Unit 1 counter difference, or the
                        ' quarter's rate times the Incinerator entry's RunHours, which the sample
                        ' loop above does not add to.
                        If TableMatrix.ElementAt(t).AlternativeSesonalConsumption.ToString = "" Then

                            For r As Integer = 0 To .FuelsOperations.Count - 1
                                If .FuelsOperations.ElementAt(r).Value.DeviceName = "Incinerator" Then
                                    .FuelsOperations.ElementAt(r).Value.Quantity = tempQuantityUnit1INC
                                End If
                            Next

                        Else

                            'Incinerator sesonal consumption goes here
                            Dim tempAlternativeConsumptionValues As Array

                            If TableMatrix.ElementAt(t).AlternativeSesonalConsumption <> "" Then

                                tempAlternativeConsumptionValues = TableMatrix.ElementAt(t).AlternativeSesonalConsumption.Split(GetChar(";", 1))

                                ' November gives 10 \ 3 = 3, so four values are needed for the
                                ' last quarter.
                                If tempAlternativeConsumptionValues.GetLength(0) > (tempDate2.Date.Month - 1) \ 3 Then

                                    Select Case tempDate2.Date.Month

                                        Case 1, 2, 3
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(0)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Incinerator" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(0)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                        Case 4, 5, 6
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(1)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Incinerator" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(1)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                        Case 7, 8, 9
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(2)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Incinerator" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(2)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                        Case 10, 11, 12
                                            If IsNumeric(tempAlternativeConsumptionValues.GetValue(3)) Then

                                                For r As Integer = 0 To .FuelsOperations.Count - 1

                                                    If .FuelsOperations.ElementAt(r).Value.DeviceName = "Incinerator" Then

                                                        .FuelsOperations.ElementAt(r).Value.Quantity = CInt(tempAlternativeConsumptionValues.GetValue(3)) * CSng(Math.Round(.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound))

                                                    End If

                                                Next

                                            End If

                                    End Select

                                Else

                                    tempBoolean = False

                                    ' Any earlier message, from whichever step or range, leads to
                                    ' the combined boiler-and-incinerator text.
                                    If Me.ErrorMessage = "" Then
                                        ErrorMessage = "Sesonal alternative consumption for incinerator not defined proprly"
                                    Else
                                        ErrorMessage = "Sesonal alternative consumption for boiler and incinerator not defined proprly"
                                    End If

                                End If

                            End If

                        End If

                    End If

                Next

            End With

        Next

        ' Step 5 - Rounding
        For i As Integer = 0 To Me.DRItemsFuelOperations.Count - 1

            ' Runs over every fuel operation object, including those Step 4 skipped. It also
            ' converts ExtraDataCE1 of the daily report item keyed by each object's
            ' DRItemItemStamp, after Step 4 used that value in seconds for the SG energy.
            Dim ECOData As clsDRFuelsOperations = CType(Me.DRItemsFuelOperations(i), clsDRFuelsOperations)

            ' Round Daily Report fuel operation (convert seconds to hours)
            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1
                ' Seconds become hours only here. Step 4 divided its own copies, so this
                ' conversion must come after it, and a second run would divide again. Math.Round
                ' rounds half to even: 9000 s is 2.5 h, which becomes 2 with 0 decimals.
                ECOData.FuelsOperations.ElementAt(r).Value.RunHours = Math.Round(ECOData.FuelsOperations.ElementAt(r).Value.RunHours / 3600, nVessel.EconomizerTimeDecimalRound)
            Next
            ' END Round Daily Report fuel operation (convert seconds to hours)

            tempStringItemStampDRItemFuelsOperations = ECOData.DRItemItemStamp
            ' Round extra Daily Report item data, here CE1 contains seconds, convert to hours
            nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations).ExtraDataCE1 = CSng(Math.Round(nDailyReport.DRItems.DRItemsCollection(tempStringItemStampDRItemFuelsOperations).ExtraDataCE1 / 3600, nVessel.EconomizerTimeDecimalRound))
            ' END Round extra daily report item data, here CE1 contains seconds, convert to hours


            ' Round ME revolutions to one decimal
            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1

                ' The averaged rpm is rounded to one decimal with ties to even, so 125.25 gives
                ' 125.2.
                Select Case ECOData.FuelsOperations.ElementAt(r).Value.DeviceName

                    Case "ME1"

                        ECOData.FuelsOperations.ElementAt(r).Value.Revolutions = Math.Round(ECOData.FuelsOperations.ElementAt(r).Value.Revolutions, 1)

                    Case "ME2"

                        ECOData.FuelsOperations.ElementAt(r).Value.Revolutions = Math.Round(ECOData.FuelsOperations.ElementAt(r).Value.Revolutions, 1)

                    Case "ME3"

                        ECOData.FuelsOperations.ElementAt(r).Value.Revolutions = Math.Round(ECOData.FuelsOperations.ElementAt(r).Value.Revolutions, 1)

                    Case "ME4"

                        ECOData.FuelsOperations.ElementAt(r).Value.Revolutions = Math.Round(ECOData.FuelsOperations.ElementAt(r).Value.Revolutions, 1)

                End Select


            Next

            ' Round ME fuel consumption
            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1

                Select Case ECOData.FuelsOperations.ElementAt(r).Value.DeviceName

                    Case "ME1"

                        ' SetRound receives the fuel rounding argument chosen in Step 4 for the
                        ' last range processed, and it is the same for every object in this loop.
                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)


                    Case "ME2"

                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)

                    Case "ME3"

                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)

                    Case "ME4"

                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)

                End Select

            Next

            ' Round AE power consumption
            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1

                Select Case ECOData.FuelsOperations.ElementAt(r).Value.DeviceName

                    Case "AE1"

                        ' AE power uses the separate power rounding argument, while AE, ME, boiler
                        ' and incinerator quantities all use the fuel one.
                        ECOData.FuelsOperations.ElementAt(r).Value.PowerConsumption = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.PowerConsumption, tempPowerConsumptionRange)

                    Case "AE2"

                        ECOData.FuelsOperations.ElementAt(r).Value.PowerConsumption = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.PowerConsumption, tempPowerConsumptionRange)

                    Case "AE3"

                        ECOData.FuelsOperations.ElementAt(r).Value.PowerConsumption = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.PowerConsumption, tempPowerConsumptionRange)

                End Select

            Next

            ' Round AE fuel consumption
            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1

                Select Case ECOData.FuelsOperations.ElementAt(r).Value.DeviceName

                    Case "AE1"

                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)


                    Case "AE2"

                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)

                    Case "AE3"

                        ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)
                End Select

            Next

            ' Round BO/IN fuel consumption
            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1

                If ECOData.FuelsOperations.ElementAt(r).Value.DeviceName = "Boiler" Then

                    ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)

                End If

            Next

            For r As Integer = 0 To ECOData.FuelsOperations.Count - 1

                If ECOData.FuelsOperations.ElementAt(r).Value.DeviceName = "Incinerator" Then

                    ECOData.FuelsOperations.ElementAt(r).Value.Quantity = SetRound(ECOData.FuelsOperations.ElementAt(r).Value.Quantity, tempFuelConsumptionRound)

                End If

            Next

        Next

        ' Convert distances to single values
        For i As Integer = 0 To Me.Distances.Count - 1
            ' Each element must still be an Array at this point. TryCast of an element already
            ' converted to Single gives Nothing, and GetValue then throws, so this conversion can
            ' run only once per instance.
            Me.Distances.Item(i) = CSng(TryCast(Me.Distances(i), Array).GetValue(0))

        Next

        ' True unless Step 3 found a count mismatch or a seasonal string lacked a value for the
        ' current quarter.
        Return tempBoolean

    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call, so later calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Disposing only records the call. None of the lists or objects above are cleared or
        ' disposed here.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
