' Builds the fuel-consumption grid for a clsDRItem. Column 0 holds the row labels and column 1 a
' totals cell, the device columns come next, and column 14 takes comments. The grid is cleared,
' then five fixed rows are laid out at indexes 0 to 4 (run hours, fuel index, revolutions, slip,
' power consumption), followed by one row per fuel. For a new item, column visibility and editable
' cells come from EnginesMatrix and FuelsMatrix, and every editable cell starts at zero. For a
' stored item they come from the FuelsOperations entries, whose values are then copied into the
' cells. Cells that must not be edited are made ReadOnly and painted WhiteSmoke, and that colour
' is later read back to tell locked cells apart.
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds the rows and column visibility for DRItem, taking one of two branches on
    ''' DRItem.IsNew. Both branches add rows in the same order, so the fixed rows can be reached by
    ''' index 0 to 4 and the fuel rows start at index 5.
    ''' </summary>
    Private Sub procRefreshTableFuelConsumption(ByVal DRItem As clsDRItem)

        Dim i As Integer
        Dim f As Integer
        ' r holds the index returned by Rows.Add. In the stored-item branch it is also the loop
        ' variable of the row scans, so after each scan it must be reassigned before being used as
        ' a row index.
        Dim r As Integer

        ' Set before Rows.Clear, so the whole rebuild, including the clearing, runs with the flag
        ' True; it is set False only after both branches end.
        DRIsLoadingData = True
        ' Only rows are removed here; columns and their Visible state carry over from the previous
        ' call.
        dbgItemFuelConsumption.Rows.Clear()

        'New item (Report) - prepare table
        If DRItem.IsNew Then
            ' Columns beyond the engine count are hidden. With MEnginesNumber = 2 the loop runs
            ' for 3 and 4 and hides ME3 and ME4; with 4 the body never runs. This branch only
            ' hides columns and never makes one visible again.
            With DRItem.EnginesMatrix
                For i = .MEnginesNumber + 1 To 4
                    dbgItemFuelConsumption.Columns("ME" & i.ToString).Visible = False
                Next i

                For i = .AEnginesNumber + 1 To 4
                    dbgItemFuelConsumption.Columns("AE" & i.ToString).Visible = False
                Next i

                ' Optional devices that are not in use lose their column; the Other column has no
                ' such switch and keeps its current state.
                If Not .BoilerInUse Then dbgItemFuelConsumption.Columns("Boiler").Visible = False
                If Not .IncineratorInUse Then dbgItemFuelConsumption.Columns("Incinerator").Visible = False
                If Not .ShaftGeneratorInUse Then dbgItemFuelConsumption.Columns("ShaftGenerator").Visible = False

                '*****************************************************************
                'I ROW Run Hours
                r = dbgItemFuelConsumption.Rows.Add("Run hours")
                ' Column 1 (totals) and column 14 (comments) take no run hours, so both are locked
                ' and greyed.
                dbgItemFuelConsumption.Rows(r).Cells(1).ReadOnly = True
                dbgItemFuelConsumption.Rows(r).Cells(1).Style.BackColor = Color.WhiteSmoke
                dbgItemFuelConsumption.Rows(r).Cells(14).ReadOnly = True
                dbgItemFuelConsumption.Rows(r).Cells(14).Style.BackColor = Color.WhiteSmoke
                ' Columns.Count - 2 stops one short of the last column. Every device column,
                ' visible or hidden, starts at zero with two decimals.
                For i = 2 To dbgItemFuelConsumption.Columns.Count - 2
                    dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(0, 2)
                    dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Run hours during period for single device."
                Next i

                '*****************************************************************
                'II row Fuel Index
                r = dbgItemFuelConsumption.Rows.Add("Fuel index [%]")
                ' From column 1 onward, each column whose name does not start with ME is locked,
                ' so only main engine cells take a fuel index. Substring(0, 2) needs every column
                ' name to be at least two characters long.
                For i = 1 To dbgItemFuelConsumption.Columns.Count - 1
                    If dbgItemFuelConsumption.Columns(i).Name.Substring(0, 2) <> "ME" Then
                        dbgItemFuelConsumption.Rows(r).Cells(i).ReadOnly = True
                        dbgItemFuelConsumption.Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Fuel doses settings in [%]. Input 0 if not used."
                    End If
                Next i

                '*****************************************************************
                'III row Revolutions
                r = dbgItemFuelConsumption.Rows.Add("Revolutions [rpm]")
                ' Same ME-only rule as the fuel index row, with one decimal.
                For i = 1 To dbgItemFuelConsumption.Columns.Count - 1
                    If dbgItemFuelConsumption.Columns(i).Name.Substring(0, 2) <> "ME" Then
                        dbgItemFuelConsumption.Rows(r).Cells(i).ReadOnly = True
                        dbgItemFuelConsumption.Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Revolution in [rpm]. Input 0 if not used."
                    End If
                Next i

                '*****************************************************************
                'IV row Slip
                r = dbgItemFuelConsumption.Rows.Add("Slip [%]")
                ' Slip follows the same ME-only pattern; the three rows differ only in label and
                ' tooltip.
                For i = 1 To dbgItemFuelConsumption.Columns.Count - 1
                    If dbgItemFuelConsumption.Columns(i).Name.Substring(0, 2) <> "ME" Then
                        dbgItemFuelConsumption.Rows(r).Cells(i).ReadOnly = True
                        dbgItemFuelConsumption.Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Propeller slip in [%]. Input 0 if not used."
                    End If
                Next i

                '*****************************************************************
                'V row Power Consumption
                r = dbgItemFuelConsumption.Rows.Add("Power consumption [kWh]")
                ' For a new item the totals cell of the power row is given a zero but, unlike in
                ' the stored-item branch, is left editable.
                dbgItemFuelConsumption.Rows(r).Cells(1).Value = FormatNumber(0, 1)
                dbgItemFuelConsumption.Rows(r).Cells(1).ToolTipText = "Total for all Auxiliary Engines"

                For i = 2 To dbgItemFuelConsumption.Columns.Count - 1
                    ' Power consumption is editable only in columns whose name starts with AE and
                    ' in ShaftGenerator; every other column from 2 to the last is locked and
                    ' greyed.
                    If dbgItemFuelConsumption.Columns(i).Name.Substring(0, 2) <> "AE" And dbgItemFuelConsumption.Columns(i).Name <> "ShaftGenerator" Then
                        dbgItemFuelConsumption.Rows(r).Cells(i).ReadOnly = True
                        dbgItemFuelConsumption.Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Input 0 if not used"
                    End If
                Next i

                With DRItem.FuelsMatrix
                    ' A fuel gets a row only if at least one of its five Refers flags is set; a
                    ' fuel with none set produces no row at all.
                    For i = 0 To .FuelsCollection.Count - 1
                        Dim useThisFuel As Boolean = False
                        If .FuelsCollection.ElementAt(i).Value.MERefers Then useThisFuel = True
                        If .FuelsCollection.ElementAt(i).Value.AERefers Then useThisFuel = True
                        If .FuelsCollection.ElementAt(i).Value.BoilerRefers Then useThisFuel = True
                        If .FuelsCollection.ElementAt(i).Value.IncineratorRefers Then useThisFuel = True
                        If .FuelsCollection.ElementAt(i).Value.OtherRefers Then useThisFuel = True
                        If useThisFuel Then
                            ' The row label is the fuel name, and the stored-item branch later
                            ' matches rows to operations by this exact text.
                            r = dbgItemFuelConsumption.Rows.Add(.FuelsCollection.ElementAt(i).Value.FuelName)
                            ' The totals cell gets fixed text with a comma decimal separator
                            ' rather than a FormatNumber result.
                            dbgItemFuelConsumption.Rows(r).Cells(1).Value = "0,0"
                            dbgItemFuelConsumption.Rows(r).Cells(1).ToolTipText = "Total for all Engines"

                            ' Only the first MEnginesNumber ME cells are touched, so cells in
                            ' hidden engine columns stay blank and editable. When the fuel is not
                            ' used by main engines those cells are locked; otherwise they start at
                            ' zero.
                            If Not .FuelsCollection.ElementAt(i).Value.MERefers Then
                                For f = 1 To DRItem.EnginesMatrix.MEnginesNumber
                                    dbgItemFuelConsumption.Rows(r).Cells("ME" & f.ToString).ReadOnly = True
                                    dbgItemFuelConsumption.Rows(r).Cells("ME" & f.ToString).Style.BackColor = Color.WhiteSmoke
                                Next f
                            Else
                                For f = 1 To DRItem.EnginesMatrix.MEnginesNumber
                                    dbgItemFuelConsumption.Rows(r).Cells("ME" & f.ToString).Value = FormatNumber(0, 1)
                                    dbgItemFuelConsumption.Rows(r).Cells("ME" & f.ToString).ToolTipText = "Fuel consumption in [kg] for single Main Engine. Input 0 if not used."
                                Next f
                            End If

                            ' Same rule for auxiliary engines, bounded by AEnginesNumber.
                            If Not .FuelsCollection.ElementAt(i).Value.AERefers Then
                                For f = 1 To DRItem.EnginesMatrix.AEnginesNumber
                                    dbgItemFuelConsumption.Rows(r).Cells("AE" & f.ToString).ReadOnly = True
                                    dbgItemFuelConsumption.Rows(r).Cells("AE" & f.ToString).Style.BackColor = Color.WhiteSmoke
                                Next f
                            Else
                                For f = 1 To DRItem.EnginesMatrix.AEnginesNumber
                                    dbgItemFuelConsumption.Rows(r).Cells("AE" & f.ToString).Value = FormatNumber(0, 1)
                                    dbgItemFuelConsumption.Rows(r).Cells("AE" & f.ToString).ToolTipText = "Fuel consumption in [kg] for single Auxiliary Engine. Input 0 if not used."
                                Next f
                            End If

                            ' Boiler and incinerator cells are set only when the device is in use;
                            ' otherwise their cells are left untouched in a hidden column.
                            If DRItem.EnginesMatrix.BoilerInUse Then
                                If Not .FuelsCollection.ElementAt(i).Value.BoilerRefers Then
                                    dbgItemFuelConsumption.Rows(r).Cells("Boiler").ReadOnly = True
                                    dbgItemFuelConsumption.Rows(r).Cells("Boiler").Style.BackColor = Color.WhiteSmoke
                                Else
                                    dbgItemFuelConsumption.Rows(r).Cells("Boiler").Value = FormatNumber(0, 1)
                                    dbgItemFuelConsumption.Rows(r).Cells("Boiler").ToolTipText = "Fuel consumption in [kg] for boiler.  Input 0 if not used."
                                End If
                            End If
                            If DRItem.EnginesMatrix.IncineratorInUse Then
                                If Not .FuelsCollection.ElementAt(i).Value.IncineratorRefers Then
                                    dbgItemFuelConsumption.Rows(r).Cells("Incinerator").ReadOnly = True
                                    dbgItemFuelConsumption.Rows(r).Cells("Incinerator").Style.BackColor = Color.WhiteSmoke
                                Else
                                    dbgItemFuelConsumption.Rows(r).Cells("Incinerator").Value = FormatNumber(0, 1)
                                    dbgItemFuelConsumption.Rows(r).Cells("Incinerator").ToolTipText = "Fuel consumption in [kg] for incinerator.  Input 0 if not used."
                                End If
                            End If

                            ' Other has no in-use flag, so its cell is always either locked or
                            ' zeroed according to OtherRefers.
                            If Not .FuelsCollection.ElementAt(i).Value.OtherRefers Then
                                dbgItemFuelConsumption.Rows(r).Cells("Other").ReadOnly = True
                                dbgItemFuelConsumption.Rows(r).Cells("Other").Style.BackColor = Color.WhiteSmoke
                            Else
                                dbgItemFuelConsumption.Rows(r).Cells("Other").Value = FormatNumber(0, 1)
                                dbgItemFuelConsumption.Rows(r).Cells("Other").ToolTipText = "Fuel consumption in [kg] for other devices.  Input 0 if not used."
                            End If

                            ' Fuel rows never take a value in the shaft generator column; its
                            ' figures appear only in the run hours and power consumption rows.
                            dbgItemFuelConsumption.Rows(r).Cells("ShaftGenerator").ReadOnly = True
                            dbgItemFuelConsumption.Rows(r).Cells("ShaftGenerator").Style.BackColor = Color.WhiteSmoke

                            dbgItemFuelConsumption.Rows(r).Cells("FuelConsumptionComments").Value = ""
                            dbgItemFuelConsumption.Rows(r).Cells("FuelConsumptionComments").ToolTipText = ""
                        End If
                    Next i
                End With
            End With

            'Existing DRItem
        Else
            ' Columns 2 to 13 are all hidden first. Then only those named by a stored operation
            ' are shown again, so visibility here follows the saved data rather than
            ' EnginesMatrix.
            For i = 2 To 13
                dbgItemFuelConsumption.Columns(i).Visible = False
            Next i

            Dim key As String

            'assign DRItem
            For i = 0 To DRItem.FuelsOperations.FuelsOperations.Count - 1
                ' The entry is looked up again by its own key, which yields the same entry as
                ' ElementAt(i).Value. DeviceName must equal the Name of a grid column. Several
                ' operations naming the same device simply show that column again.
                dbgItemFuelConsumption.Columns(DRItem.FuelsOperations.FuelsOperations(DRItem.FuelsOperations.FuelsOperations.ElementAt(i).Key).DeviceName).Visible = True
            Next i

            ' The shaft generator column is shown from EnginesMatrix rather than from the
            ' operations.
            If DRItem.EnginesMatrix.ShaftGeneratorInUse Then
                dbgItemFuelConsumption.Columns("ShaftGenerator").Visible = True
            End If

            'I ROW Run Hours
            r = dbgItemFuelConsumption.Rows.Add("Run hours")
            ' The five fixed rows follow the same layout rules as for a new item, so rows 0 to 4
            ' mean the same in both branches. Their cells start at zero and are filled from the
            ' operations further down.
            dbgItemFuelConsumption.Rows(r).Cells(1).ReadOnly = True
            dbgItemFuelConsumption.Rows(r).Cells(1).Style.BackColor = Color.WhiteSmoke
            dbgItemFuelConsumption.Rows(r).Cells(14).ReadOnly = True
            dbgItemFuelConsumption.Rows(r).Cells(14).Style.BackColor = Color.WhiteSmoke

            For i = 2 To dbgItemFuelConsumption.Columns.Count - 2
                dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(0, 2)
                dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Run hours during period for single device."
            Next

            'II row Fuel Index
            r = dbgItemFuelConsumption.Rows.Add("Fuel index [%]")
            With dbgItemFuelConsumption
                For i = 1 To .Columns.Count - 1
                    If .Columns(i).Name.Substring(0, 2) <> "ME" Then
                        .Rows(r).Cells(i).ReadOnly = True
                        .Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        .Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        .Rows(r).Cells(i).ToolTipText = "Fuel doses settings in [%]. Input 0 if not used."
                    End If
                Next i
            End With

            'III row Revolutions
            r = dbgItemFuelConsumption.Rows.Add("Revolutions [rpm]")
            With dbgItemFuelConsumption
                For i = 1 To .Columns.Count - 1
                    If .Columns(i).Name.Substring(0, 2) <> "ME" Then
                        .Rows(r).Cells(i).ReadOnly = True
                        .Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        .Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        .Rows(r).Cells(i).ToolTipText = "Revolution in [rpm]. Input 0 if not used."
                    End If
                Next i
            End With

            'IV row Slip
            r = dbgItemFuelConsumption.Rows.Add("Slip [%]")
            With dbgItemFuelConsumption
                For i = 1 To .Columns.Count - 1
                    If .Columns(i).Name.Substring(0, 2) <> "ME" Then
                        .Rows(r).Cells(i).ReadOnly = True
                        .Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        .Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        .Rows(r).Cells(i).ToolTipText = "Propeller slip in [%]. Input 0 if not used."
                    End If
                Next i
            End With

            'V row Power Consumption
            r = dbgItemFuelConsumption.Rows.Add("Power consumption [kWh]")
            ' Here the totals cell of the power row is both locked and zeroed.
            dbgItemFuelConsumption.Rows(r).Cells(1).ReadOnly = True
            dbgItemFuelConsumption.Rows(r).Cells(1).Style.BackColor = Color.WhiteSmoke
            dbgItemFuelConsumption.Rows(r).Cells(1).Value = FormatNumber(0, 1)
            dbgItemFuelConsumption.Rows(r).Cells(1).ToolTipText = "Total for all Auxiliary Engines"

            With dbgItemFuelConsumption
                For i = 2 To .Columns.Count - 1
                    If .Columns(i).Name.Substring(0, 2) <> "AE" And .Columns(i).Name <> "ShaftGenerator" Then
                        .Rows(r).Cells(i).ReadOnly = True
                        .Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                    Else
                        .Rows(r).Cells(i).Value = FormatNumber(0, 1)
                        .Rows(r).Cells(i).ToolTipText = "Input 0 if not used"
                    End If
                Next i
            End With

            With DRItem.FuelsOperations
                For i = 0 To .FuelsOperations.Count - 1

                    'Check if Fuel row exists
                    Dim rowFound As Boolean = False
                    ' A fuel can have several operations, one per device, so every row is scanned
                    ' for a label equal to the fuel name, and a row is added only the first time
                    ' that fuel appears. The scan also covers the five fixed rows, so a fuel named
                    ' like one of their labels would get no row of its own.
                    For r = 0 To dbgItemFuelConsumption.Rows.Count - 1
                        If dbgItemFuelConsumption.Rows(r).Cells(0).Value.ToString = .FuelsOperations.ElementAt(i).Value.FuelName Then
                            rowFound = True
                        End If
                    Next r

                    If Not rowFound Then
                        ' A new fuel row only gets a locked zero total here; its device cells are
                        ' set in the final loop.
                        r = dbgItemFuelConsumption.Rows.Add(.FuelsOperations.ElementAt(i).Value.FuelName)
                        dbgItemFuelConsumption.Rows(r).Cells(1).Value = FormatNumber(0, 1)
                        dbgItemFuelConsumption.Rows(r).Cells(1).ReadOnly = True
                        dbgItemFuelConsumption.Rows(r).Cells(1).Style.BackColor = Color.WhiteSmoke
                        dbgItemFuelConsumption.Rows(r).Cells(1).ToolTipText = "Total for all Engines"

                    End If

                Next i

                ' Shaft generator figures come from the item itself. ExtraDataCE1 goes to run
                ' hours (row 0, two decimals) and ExtraDataCE2 to power consumption (row 4, one
                ' decimal). A zero is written as fixed comma-decimal text instead of going through
                ' FormatNumber.
                If DRItem.EnginesMatrix.ShaftGeneratorInUse Then
                    If DRItem.ExtraDataCE1 <> 0 Then
                        dbgItemFuelConsumption.Rows(0).Cells("ShaftGenerator").Value = FormatNumber(DRItem.ExtraDataCE1, 2)
                    Else
                        dbgItemFuelConsumption.Rows(0).Cells("ShaftGenerator").Value = "0,00"
                    End If

                    If DRItem.ExtraDataCE2 <> 0 Then
                        dbgItemFuelConsumption.Rows(4).Cells("ShaftGenerator").Value = FormatNumber(DRItem.ExtraDataCE2, 1)
                    Else
                        dbgItemFuelConsumption.Rows(4).Cells("ShaftGenerator").Value = "0,0"
                    End If
                End If

                'Assign whole table
                For i = 2 To dbgItemFuelConsumption.Columns.Count - 2
                    ' Each device column from 2 up to one short of the last is crossed with every
                    ' fuel row from index 5 onward.
                    For r = 5 To dbgItemFuelConsumption.Rows.Count - 1
                        ' The lookup key is the fuel name followed directly by the column name.
                        ' For example, row FuelA and column AE2 give FuelAAE2, and an operation is
                        ' found only if its key has exactly this form.
                        key = dbgItemFuelConsumption.Rows(r).Cells(0).Value.ToString & dbgItemFuelConsumption.Columns(i).Name
                        If .FuelsOperations.ContainsKey(key) Then
                            ' Run hours belong to the device but are written once per matching
                            ' fuel. When two fuels both use ME1, the value from the lower fuel row
                            ' is the one left in row 0.
                            dbgItemFuelConsumption.Rows(0).Cells(i).Value = FormatNumber(.FuelsOperations(key).RunHours, 2).ToString
                            'Fuel Index, Revolutions and Slip are presented per device, not per Fuel per device
                            If dbgItemFuelConsumption.Rows(1).Cells(i).Style.BackColor <> Color.WhiteSmoke Then
                                ' The fixed-row cells are written only where the layout above left
                                ' them editable, judged by the WhiteSmoke back colour, so only ME
                                ' columns receive fuel index, revolutions and slip. Changing that
                                ' colour in the layout code changes which cells are filled here.
                                dbgItemFuelConsumption.Rows(1).Cells(i).Value = FormatNumber(.FuelsOperations(key).FuelIndex, 1).ToString
                            End If

                            If dbgItemFuelConsumption.Rows(2).Cells(i).Style.BackColor <> Color.WhiteSmoke Then
                                dbgItemFuelConsumption.Rows(2).Cells(i).Value = FormatNumber(.FuelsOperations(key).Revolutions, 1).ToString
                            End If

                            If dbgItemFuelConsumption.Rows(3).Cells(i).Style.BackColor <> Color.WhiteSmoke Then
                                dbgItemFuelConsumption.Rows(3).Cells(i).Value = FormatNumber(.FuelsOperations(key).Slip, 1).ToString
                            End If

                            ' Only the AE and ShaftGenerator cells pass this test. A stored shaft
                            ' generator operation for a fuel would therefore replace the value
                            ' just taken from ExtraDataCE2.
                            If dbgItemFuelConsumption.Rows(4).Cells(i).Style.BackColor <> Color.WhiteSmoke Then
                                dbgItemFuelConsumption.Rows(4).Cells(i).Value = FormatNumber(.FuelsOperations(key).PowerConsumption, 1).ToString
                            End If

                            ' The fuel quantity goes in the cell where fuel and device cross. The
                            ' row's comment is overwritten for each matching column, so it ends up
                            ' holding the comment of the rightmost device that has an entry for
                            ' that fuel.
                            dbgItemFuelConsumption.Rows(r).Cells(i).Value = FormatNumber(.FuelsOperations(key).Quantity, 1).ToString
                            dbgItemFuelConsumption.Rows(r).Cells(i).ToolTipText = "Input 0 if not used"
                            dbgItemFuelConsumption.Rows(r).Cells(14).Value = .FuelsOperations(key).Comments
                        Else
                            ' A device with no stored operation for this fuel gets a locked,
                            ' greyed, empty cell.
                            dbgItemFuelConsumption.Rows(r).Cells(i).ReadOnly = True
                            dbgItemFuelConsumption.Rows(r).Cells(i).Style.BackColor = Color.WhiteSmoke
                        End If
                    Next r
                Next i
            End With

        End If

        ' Set False only after both branches have finished building the grid.
        DRIsLoadingData = False

    End Sub


End Class
