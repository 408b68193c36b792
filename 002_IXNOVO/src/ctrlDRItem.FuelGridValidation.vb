' Checks a daily-report item's fuel-consumption grid and keeps the host vessel form's monitoring
' list in step with it, returning whether the grid passed. A selection sweep that may write the
' grid's Tag runs first. Only for a completed item whose sweep leaves Tag empty do the per-unit
' checks run, in this order: boiler, incinerator, other, shaft generator, auxiliary engines, main
' engines, then the checks for the report type. Each unit column is found by its header and summed
' to decide whether it is in use. Each check then either raises a coded monitoring item and sets a
' cell error text, or removes the item and clears the text. The power sums collected by the shaft
' generator, AE and ME scans feed the final report-type checks, so those checks must stay last.
' GetMonitoringData is called on the host after each add and after each removal or group of
' removals.
Imports DevExpress.XtraEditors

Partial Public Class ctrlDRItem
    Inherits UserControl

    ''' <summary>
    ''' Validates the fuel-consumption grid and keeps the monitoring list in step with it. Returns
    ''' False if any check fails or the Tag sweep flags the grid, and True otherwise. The grid rows
    ''' have fixed meanings, taken from the error texts: row 0 is run hours, row 1 is fuel index,
    ''' row 2 is revolutions, row 3 is slip, row 4 is power consumed, and rows 5 onward are fuel
    ''' consumption. Columns 0 and 1 are never examined. Every monitoring call casts ParentForm to
    ''' frmVessel, so this control must sit on a frmVessel when the completed branch runs. Any other
    ''' host makes the cast throw.
    ''' </summary>
    Private Function dbgItemFuelConsumptionValidated() As Boolean
        ' x always indexes rows and y always indexes columns. Both are shared by every loop in the
        ' method, and each For restarts them, so no loop depends on a value an earlier loop left
        ' behind.
        Dim x As Integer, y As Integer
        ' CEQValidated starts as True, so any branch that never assigns it still returns a pass.
        Dim CEQValidated As Boolean = True

        ' Only the completed branch reads ParentForm, the report header status, the vessel status
        ' or the distance box. An item that is not completed therefore validates the same way on
        ' any host and never touches the monitoring list.
        If _DRItemCEIsCompleted Then
            ' Tag must be cleared before the sweep, because the check after the sweep treats any
            ' non-empty Tag as bad input. A value left over from an earlier pass would block
            ' validation even if every cell is now fine.
            dbgItemFuelConsumption.Tag = ""
            ' A grid with no rows skips both the sweep and the Rows(4) selection, so that
            ' selection can only fail on a grid with one to four rows.
            If dbgItemFuelConsumption.Rows.Count <> 0 Then
                ' The sweep visits every row and, within each row, the columns from left to right,
                ' setting Selected as it goes. The selections are made for their effect on Tag,
                ' not to leave anything selected for the user.
                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                    ' The sweep starts at column 2 and skips hidden columns, so hidden or label
                    ' columns never contribute to Tag.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' Visibility is read for each cell inside the row loop, so whether a
                        ' column takes part depends on its Visible flag at the moment of
                        ' validation, not on its header.
                        If dbgItemFuelConsumption.Columns(y).Visible = True Then
                            Me.dbgItemFuelConsumption.Rows(x).Cells(y).Selected = True
                        End If
                    Next
                Next
                ' This needs at least five rows and at least three columns. With fewer rows,
                ' Rows(4) throws before any check runs. The call comes after the sweep, so it is
                ' the last selection made before Tag is read.
                Me.dbgItemFuelConsumption.Rows(4).Cells(2).Selected = True

                ' Tag was set to "" just before the selection sweep, and nothing in this method
                ' writes it in between. A non-empty Tag here can therefore only come from code
                ' that runs while the cells are being selected. If the sweep is removed, this
                ' check always passes.
                If dbgItemFuelConsumption.Tag.ToString = "" Then
                    ' From here on CEQValidated only ever changes to False. One failing check
                    ' anywhere below decides the result, and a later passing check cannot undo it.
                    CEQValidated = True

                    ' ROB_Boiler holds, for one column at a time, the sum that decides whether the
                    ' boiler was used. It is only ever compared with zero, so its size carries no
                    ' meaning.
                    Dim ROB_Boiler As Double
                    ' The match is on the exact header text. Codes belong to a header, not to a
                    ' column. Two columns both headed "Boiler" would share 1333 and 1334, and the
                    ' later column's result would decide what stays on the list.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' Every column from 2 onward is tested here, hidden ones included. A
                        ' hidden Boiler column is therefore still validated and can still raise
                        ' items, even though the sweep above skipped it.
                        If dbgItemFuelConsumption.Columns(y).HeaderText = "Boiler" Then

                            ' The reset sits inside the header match, so each Boiler column is
                            ' summed from zero even though the variable lives outside the column
                            ' loop.
                            ROB_Boiler = 0
                            ' The use sum walks every row and the filter inside drops the rows
                            ' that do not apply, so rows added after row 5 join the sum without
                            ' any change here.
                            For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                ' Rows 1 to 4 (fuel index, revolutions, slip, power) do not apply
                                ' to a boiler. Only run hours and the consumption rows decide
                                ' whether the column is in use.
                                If Not x = 1 And Not x = 2 And Not x = 3 And Not x = 4 Then
                                    ' Every cell in row 0 and in rows 5 onward must be something
                                    ' CDbl accepts. This sum has no IsNumeric guard, unlike the
                                    ' consumption total below.
                                    ROB_Boiler += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                End If
                            Next

                            ' A non-zero sum means the column holds some entry, so the unit is
                            ' treated as in use and its checks run. A sum of 0 means no entry, and
                            ' both boiler items are removed instead. Example: run hours 12 and all
                            ' consumption rows 0 gives 12, so the checks run and 1334 is raised.
                            ' Run hours 0 and consumption 0 gives 0, so nothing is raised.
                            If ROB_Boiler <> 0 Then
                                ' rowIndex serves only as the counter for the loops that set or
                                ' clear the consumption error text from row 5 down.
                                Dim rowIndex As Integer
                                ' BoilerTotal is declared inside the in-use branch, so it restarts
                                ' at 0 for each Boiler column that has any entry.
                                Dim BoilerTotal As Double = 0
                                ' This second pass over the same column does two jobs together:
                                ' the run-hours check on row 0 and the consumption total over rows
                                ' 5 onward. Rows 1 to 4 match neither test and are passed over.
                                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                    ' Run hours are checked only while the item is being edited.
                                    ' When _DRItemIsEdited is False, item 1333 is neither added
                                    ' nor removed, so whatever an earlier pass left stays on the
                                    ' list.
                                    If x = 0 AndAlso _DRItemIsEdited Then
                                        ' Only an exact zero counts as missing. Example: run hours
                                        ' of -3 or 0.01 are not 0, so they take the Else path and
                                        ' withdraw 1333.
                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                            ' An off-hire shipyard report is exempt. A zero in
                                            ' this cell is then accepted: the item is removed, the
                                            ' cell error is cleared, and CEQValidated is left as
                                            ' it is.
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                ' Each raised item carries a check code, the report
                                                ' number, this item's queue and the role literal.
                                                ' Validation can run many times, and each failing
                                                ' pass calls AddIfNewMonitoringItem again with the
                                                ' same code and queue.
                                                Dim monitoring As New clsDRMonitoring(1333, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                ' Every add in this method is followed by
                                                ' GetMonitoringData with True as its second
                                                ' argument. Every removal, or group of removals, is
                                                ' followed by the same call with False.
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                ' The host is refreshed after each single list
                                                ' change. A pass over a grid with many used units
                                                ' therefore calls it many times: once per add and
                                                ' once per removal or removal group.
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                ' The run-hours text goes only on this column's row
                                                ' 0 cell, so the user sees which unit's run hours
                                                ' failed. Consumption errors, by contrast, span rows
                                                ' 5 onward.
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "Boiler run hours – improper or missing"
                                                ' Setting the flag does not leave the loop. The rest
                                                ' of this column and every later unit are still
                                                ' checked, so one pass raises every failing item
                                                ' together.
                                                CEQValidated = False
                                            Else
                                                ' Off hire: the run-hours item is withdrawn even if
                                                ' an earlier pass, before the status changed, raised
                                                ' it.
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1333, Me.DRItemQueue)
                                                ' RemoveMonitoringItem is called whether or not 1333
                                                ' is on the list. This path therefore runs on every
                                                ' off-hire editing validation of a used boiler whose
                                                ' run hours are zero.
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                ' Clearing the text as well as the item keeps the
                                                ' cell and the list in step. A run-hours error left
                                                ' by an on-hire pass disappears here.
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                            End If
                                        Else
                                            ' A run-hours entry that is not zero withdraws 1333
                                            ' and clears the cell. Correcting the value and
                                            ' validating again takes the item off the list.
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1333, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                        End If
                                    End If
                                    ' The same row loop also totals consumption. The x = 0 branch
                                    ' runs once per column, and this branch adds rows 5 onward.
                                    ' IsNumeric skips cells that do not convert. Example: rows 5,
                                    ' 6 and 7 holding 1.2, 0 and 0.8 give a total of 2.0.
                                    If x > 4 Then
                                        If IsNumeric(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = True Then
                                            ' The total is only compared with zero, so entries of
                                            ' opposite sign cancel. Example: 2 and -2 in two
                                            ' consumption rows give 0, and 1334 is raised even
                                            ' though both cells hold entries.
                                            BoilerTotal += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                        End If
                                    End If
                                Next
                                rowIndex = 0
                                ' Unlike the run-hours check, this check runs whether or not the
                                ' item is being edited. A boiler with run hours but no consumption
                                ' is flagged on every validation that is not off hire.
                                If BoilerTotal = 0 Then
                                    ' The status is compared as exact text. Any status other than
                                    ' "Off hire Shipyard" counts as on hire and gets the full
                                    ' consumption check.
                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                        ' A fresh monitoring object is built for each raise,
                                        ' carrying the report number read from the host header at
                                        ' that moment. Removal later names only the code and this
                                        ' item's queue.
                                        Dim monitoring As New clsDRMonitoring(1334, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                        ' Items are raised in check order. For a boiler that fails
                                        ' both checks, the run-hours item reaches the list before
                                        ' the consumption item.
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                        ' The consumption error is placed on every row from 5 down
                                        ' to the last row of this column, because no single row is
                                        ' to blame.
                                        For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                            ' With exactly five rows this loop does not run. 1334
                                            ' is still raised and the result is False, but no cell
                                            ' shows an error text.
                                            dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "Boiler fuel consumption – improper or missing"
                                        Next
                                        CEQValidated = False
                                    Else
                                        ' Under off hire the consumption item is withdrawn.
                                        ' Changing a report to off hire and validating again
                                        ' therefore undoes a 1334 raised earlier.
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1334, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        ' The clearing loop covers the same rows the raising loop
                                        ' marks, from row 5 to the last row.
                                        For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                            dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                        Next
                                    End If
                                Else
                                    ' Any non-zero total withdraws 1334 whatever the status.
                                    ' Example: consumption of 0.4 in one row gives 0.4, so the
                                    ' item goes and rows 5 onward lose their error text.
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1334, Me.DRItemQueue)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                        dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                    Next
                                End If
                            Else
                                ' When the column is empty, both boiler items are withdrawn, so a
                                ' unit that was switched off stops appearing on the list.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1333, Me.DRItemQueue)
                                ' No cell error text is cleared in this branch. A run-hours or
                                ' consumption text set on an earlier pass stays on the cells after
                                ' the column is emptied.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1334, Me.DRItemQueue)
                                ' A single refresh covers both removals.
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Next

                    ' Incinerator follows the boiler rules: rows 0 and 5 onward decide use, 1335
                    ' is for run hours, 1336 is for consumption, and an empty column removes both.
                    Dim ROB_Incinerator As Double
                    ' This scan starts again at column 2 once the boiler scan has finished. It
                    ' reuses x and y but nothing from the boiler results.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' A grid with no Incinerator column leaves 1335 and 1336 untouched, so
                        ' items raised while such a column existed stay on the list.
                        If dbgItemFuelConsumption.Columns(y).HeaderText = "Incinerator" Then

                            ' The sum is reset for each matching column, so a second Incinerator
                            ' column starts from zero.
                            ROB_Incinerator = 0
                            For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                If Not x = 1 And Not x = 2 And Not x = 3 And Not x = 4 Then
                                    ' Each cell in row 0 and in rows 5 onward of this column must
                                    ' convert with CDbl. A cell holding Nothing adds 0.
                                    ROB_Incinerator += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                End If
                            Next

                            ' Example: run hours 0 and consumption 3.5 give 3.5, so the column
                            ' counts as in use. While editing and on hire, the zero run hours then
                            ' raise 1335, and 1336 is withdrawn because the total is 3.5.
                            If ROB_Incinerator <> 0 Then
                                Dim rowIndex As Integer
                                ' IncineratorTotal restarts at 0 for each in-use Incinerator
                                ' column, because it is declared in this branch.
                                Dim IncineratorTotal As Double = 0
                                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                    ' When the item is not being edited, row 0 is passed over and
                                    ' 1335 keeps whatever state an earlier editing pass left.
                                    If x = 0 AndAlso _DRItemIsEdited Then
                                        ' The use sum above has already converted this same cell
                                        ' with CDbl, and the zero test here reads the same value
                                        ' again.
                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1335, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "Incinerator run hours – improper or missing"
                                                CEQValidated = False
                                            Else
                                                ' Under off hire, a zero run-hours entry is
                                                ' accepted: 1335 is withdrawn and the cell cleared,
                                                ' and the result is unaffected.
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1335, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                            End If
                                        Else
                                            ' Non-zero run hours withdraw 1335 on every editing
                                            ' pass, whether or not it was raised before.
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1335, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                        End If
                                    End If
                                    If x > 4 Then
                                        If IsNumeric(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = True Then
                                            ' Example: rows 5 and 6 both holding 0 give 0. With
                                            ' run hours of 2 the column is in use, so 1336 is
                                            ' raised on an on-hire report.
                                            IncineratorTotal += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                        End If
                                    End If
                                Next
                                rowIndex = 0
                                ' The consumption test does not depend on the run-hours test. Both
                                ' 1335 and 1336 can be raised for the same column in one pass when
                                ' run hours and consumption are both zero but a later row is not.
                                If IncineratorTotal = 0 Then
                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                        Dim monitoring As New clsDRMonitoring(1336, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                        For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                            dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "Incinerator fuel consumption – improper or missing"
                                        Next
                                        CEQValidated = False
                                    Else
                                        ' Under off hire, 1336 is withdrawn and the consumption
                                        ' texts of this column are cleared.
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1336, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                            dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                        Next
                                    End If
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1336, Me.DRItemQueue)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    ' A non-zero total clears the incinerator consumption text on
                                    ' every row from 5 down, including rows flagged on an earlier
                                    ' pass.
                                    For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                        dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                    Next
                                End If
                            Else
                                ' Example: run hours 0 and every consumption row 0 give a use sum
                                ' of 0. Both 1335 and 1336 are then withdrawn, whatever the
                                ' editing state or report status.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1335, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1336, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Next

                    ' "Other" follows the same rules, with 1337 for run hours and 1338 for
                    ' consumption.
                    Dim ROB_Other As Double
                    ' The Other scan follows the incinerator scan. If the grid has no "Other"
                    ' column, 1337 and 1338 stay as earlier passes left them.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        If dbgItemFuelConsumption.Columns(y).HeaderText = "Other" Then

                            ' The sum is reset for each Other column, so two such columns are
                            ' judged separately.
                            ROB_Other = 0
                            For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                If Not x = 1 And Not x = 2 And Not x = 3 And Not x = 4 Then
                                    ' There is no IsNumeric guard here. Every cell in row 0 and in
                                    ' rows 5 onward must convert with CDbl, or the method throws
                                    ' before any Other check runs.
                                    ROB_Other += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                End If
                            Next

                            ' Example: run hours 6 with every consumption row 0 give 6, so the
                            ' column is in use. Because the total is 0, 1338 is raised on an
                            ' on-hire report even when the item is not being edited.
                            If ROB_Other <> 0 Then
                                Dim rowIndex As Integer
                                ' OtherTotal is declared in the in-use branch, so it is per
                                ' column.
                                Dim OtherTotal As Double = 0
                                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                    ' Row 0 is tested only on an editing pass. On other passes
                                    ' this loop only adds up consumption.
                                    If x = 0 AndAlso _DRItemIsEdited Then
                                        ' Example: run hours 0 with consumption 1.1 are in use by
                                        ' the sum of 1.1, yet the zero run hours raise 1337 while
                                        ' editing on hire.
                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1337, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "Other run hours – improper or missing"
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1337, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                            End If
                                        Else
                                            ' A non-zero run-hours entry withdraws 1337 and clears
                                            ' the row 0 text for this column.
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1337, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                        End If
                                    End If
                                    If x > 4 Then
                                        If IsNumeric(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = True Then
                                            OtherTotal += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                        End If
                                    End If
                                Next
                                rowIndex = 0
                                ' A zero total on hire raises 1338; off hire withdraws it; any
                                ' non-zero total withdraws it whatever the status.
                                If OtherTotal = 0 Then
                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                        Dim monitoring As New clsDRMonitoring(1338, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                        For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                            dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "Other fuel consumption – improper or missing"
                                        Next
                                        CEQValidated = False
                                    Else
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1338, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                            dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                        Next
                                    End If
                                Else
                                    ' A non-zero total clears the Other consumption texts on all
                                    ' rows from 5 down.
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1338, Me.DRItemQueue)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                        dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                    Next
                                End If
                            Else
                                ' Emptying the Other column withdraws 1337 and 1338 together,
                                ' followed by one refresh.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1337, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1338, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Next

                    ' ShaftGen_Power is read only by the Sea and Manouvering checks at the end.
                    Dim ShaftGen_Power As Double

                    ' ShaftGen_Power is zeroed once, outside the column loop. It adds up every
                    ' "Shaft gen." column for the final power check on the report type.
                    ShaftGen_Power = 0
                    ' A grid with no "Shaft gen." column leaves ShaftGen_Power at 0. At sea or
                    ' when manouvering, only the AE columns can then satisfy 1341.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' The header must match "Shaft gen." exactly, period included. Hidden
                        ' columns are tested as well.
                        If dbgItemFuelConsumption.Columns(y).HeaderText = "Shaft gen." Then

                            ' The Dim carries an initializer inside the loop, so it restarts at 0
                            ' for each matching column.
                            Dim ROB_ShaftGen As Double = 0
                            For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                ' Row 4 is kept in this sum, unlike boiler, incinerator and other,
                                ' because the shaft generator's power entry is checked below. Rows
                                ' 1 to 3 are skipped.
                                If Not x = 1 And Not x = 2 And Not x = 3 Then
                                    ' Each cell in rows 0 and 4 and in rows 5 onward must convert
                                    ' with CDbl. There is no IsNumeric guard.
                                    ROB_ShaftGen += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                End If
                            Next
                            ' Despite its name, ShaftGen_Power holds run hours plus power plus
                            ' consumption. Example: 10 run hours and 500 power give 510. It is
                            ' only ever compared with zero later, so only "any entry" matters.
                            ShaftGen_Power += ROB_ShaftGen

                            ' A shaft generator has no consumption check. Only run hours (1339)
                            ' and power (1340) are examined, and both are checked only while the
                            ' item is being edited.
                            If ROB_ShaftGen <> 0 Then
                                ' Unlike the other units, this pass keeps no consumption total. It
                                ' only runs the row 0 and row 4 checks, so a shaft generator with
                                ' no consumption is never flagged for it.
                                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                    ' Example: run hours 10 and power 0 while editing give a use
                                    ' sum of 10. Row 0 is not zero, so 1339 is withdrawn, and row
                                    ' 4 then raises 1340.
                                    If x = 0 AndAlso _DRItemIsEdited Then
                                        ' Only an exact zero in row 0 counts as missing run hours.
                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1339, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                ' The run-hours text goes on this column's row 0
                                                ' cell only.
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "Shaft generator run hours – improper or missing"
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1339, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                            End If
                                        Else
                                            ' Non-zero run hours withdraw 1339 and clear the row 0
                                            ' text.
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1339, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                        End If
                                    End If
                                    ' A power check on row 4 is done only for the shaft generator
                                    ' and the auxiliary engines. A zero is flagged while the item
                                    ' is being edited and the report is not off hire.
                                    If x = 4 AndAlso _DRItemIsEdited Then
                                        ' Only an exact zero power fails. Example: a power of 500
                                        ' withdraws 1340 and clears the row 4 text.
                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1340, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                ' The power text goes on this column's row 4 cell
                                                ' only.
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "Shaft generator power consumed – improper or missing"
                                                CEQValidated = False
                                            Else
                                                ' Under off hire a zero power entry is accepted:
                                                ' 1340 is withdrawn and the cell cleared.
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1340, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1340, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                        End If
                                    End If
                                Next
                            Else
                                ' An empty shaft-generator column removes both of its items. Error
                                ' texts set on earlier passes are not touched here.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1339, Me.DRItemQueue)
                                ' Both shaft-generator items are removed here even when the item
                                ' is not being edited. In the in-use path, by contrast, both
                                ' checks need an editing pass.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1340, Me.DRItemQueue)
                                ' A single refresh follows the two removals.
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Next

                    ' ROB_AE is declared outside the column loop and reset for each AE column.
                    Dim ROB_AE As Double
                    ' AE_Power is read by every report-type case, so the AE scan must finish
                    ' before the Select on _DRIType.
                    Dim AE_Power As Double = 0

                    ' Example: a header of exactly "AE" passes the prefix test, and its entries
                    ' add to AE_Power. It matches no Case below, though, so no engine item is
                    ' raised or removed for it.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' Substring(0, 2) needs every header from column 2 onward, hidden columns
                        ' included, to be at least two characters long, or it throws. A header
                        ' such as "AE 5" still passes this test and adds to AE_Power, but no Case
                        ' below matches it, so it gets no per-engine check or item.
                        If dbgItemFuelConsumption.Columns(y).HeaderText.Substring(0, 2) = "AE" Then

                            ' The reset happens for each column that passes the prefix test, so
                            ' each engine is summed separately.
                            ROB_AE = 0
                            For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                ' As with the shaft generator, row 4 (power) counts toward use and
                                ' rows 1 to 3 are skipped. There is no IsNumeric guard on this
                                ' sum.
                                If Not x = 1 And Not x = 2 And Not x = 3 Then
                                    ' Example: run hours 12, power 300 and consumption 1.8 give
                                    ' 313.8, so the engine counts as in use.
                                    ROB_AE += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                End If
                            Next

                            ' AE_Power is the sum of all AE columns' run hours, power and
                            ' consumption. Example: AE 1 with 0 everywhere and AE 2 with 8 run
                            ' hours gives 8. It is only compared with zero in the report-type
                            ' checks.
                            AE_Power += ROB_AE

                            ' A column whose use sum is zero goes to the removal branch, where the
                            ' Case lists withdraw that engine's three items.
                            If ROB_AE <> 0 Then
                                ' AE_Fuel_Consumption is initialised in this branch, so an unused
                                ' engine never reaches the consumption Select.
                                Dim AE_Fuel_Consumption As Double = 0
                                ' Row 0 feeds the run-hours Select, row 4 the power Select and
                                ' rows 5 onward the consumption total. Rows 1 to 3 are passed
                                ' over.
                                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                    ' An editing pass is needed for the run-hours check. Otherwise
                                    ' codes 1321 to 1324 keep their earlier state for engines in
                                    ' use.
                                    If x = 0 AndAlso _DRItemIsEdited Then
                                        ' AE codes are 1320 + engine number + 4k, where k is 0 for
                                        ' run hours, 1 for power and 2 for consumption. Example:
                                        ' AE 2 power is 1320 + 2 + 4 = 1326, and AE 4 consumption
                                        ' is 1320 + 4 + 8 = 1332.
                                        Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                            ' Each Case carries its own code and error text.
                                            ' Renaming a column header means changing the Case
                                            ' label, these codes and the removal list in the
                                            ' unused branch together.
                                            Case "AE 1"
                                                ' Only an exact zero in row 0 fails for AE 1. A
                                                ' non-zero entry withdraws 1321 and clears the cell.
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1321, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 1 run hours – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1321, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1321, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                            ' AE 2 run hours use code 1322. The branch mirrors AE
                                            ' 1, with only the code and the engine name changed.
                                            Case "AE 2"
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1322, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 2 run hours – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1322, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1322, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                            ' AE 3 run hours use code 1323 and set the AE 3 text
                                            ' on row 0 when they fail.
                                            Case "AE 3"
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1323, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 3 run hours – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1323, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1323, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                            ' AE 4 is the last engine with a run-hours check. Its
                                            ' code is 1324.
                                            Case "AE 4"
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1324, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 4 run hours – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1324, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1324, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                        End Select
                                    End If
                                    ' The power check follows the same pattern as run hours, using
                                    ' codes 1325 to 1328.
                                    If x = 4 AndAlso _DRItemIsEdited Then


                                        ' The same four headers are matched again here. With no
                                        ' Case Else, any other AE header skips the power check.
                                        Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                            Case "AE 1"
                                                ' Example: AE 1 with run hours 8 and power 0 while
                                                ' editing is in use by its sum of 8. Row 4 is
                                                ' exactly 0, so 1325 is raised and the row 4 cell
                                                ' gets the power text.
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1325, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 1 power consumed – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1325, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    ' A non-zero power entry for AE 1 withdraws 1325 and
                                                    ' clears the row 4 text.
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1325, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                            ' AE 2 power uses code 1326, AE 3 uses 1327 and AE 4
                                            ' uses 1328. Each follows the AE 1 pattern.
                                            Case "AE 2"
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1326, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 2 power consumed – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1326, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1326, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                            Case "AE 3"
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1327, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 3 power consumed – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1327, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1327, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                            Case "AE 4"
                                                If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                    If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                        Dim monitoring As New clsDRMonitoring(1328, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "AE 4 power consumed – improper or missing"
                                                        CEQValidated = False
                                                    Else
                                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1328, Me.DRItemQueue)
                                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                        dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                    End If
                                                Else
                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1328, Me.DRItemQueue)
                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                End If
                                        End Select

                                    End If
                                    ' AE consumption is totalled per column. AE_Fuel_Consumption
                                    ' is declared inside the ROB_AE branch, so it starts at 0 for
                                    ' each engine.
                                    If x > 4 Then
                                        If IsNumeric(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = True Then
                                            ' Example: consumption rows of 0.6, 0 and 0.4 give 1.0
                                            ' for this engine, so its consumption item is
                                            ' withdrawn.
                                            AE_Fuel_Consumption += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                        End If
                                    End If
                                Next
                                ' The consumption check is not gated by _DRItemIsEdited. It runs
                                ' on every pass for any AE column in use.
                                Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                    ' AE_Fuel_Consumption is already totalled over every row, so
                                    ' each Case only picks the code and the text.
                                    Case "AE 1"
                                        Dim rowIndex As Integer = 0
                                        ' Example: AE 1 with run hours 5 and no consumption gives
                                        ' 0 here. On hire, 1329 is raised and every row from 5
                                        ' down shows the AE 1 consumption text.
                                        If AE_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1329, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "AE 1 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                ' Off hire withdraws 1329 and clears the consumption
                                                ' texts of this column.
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1329, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            ' Any non-zero consumption total for AE 1 withdraws
                                            ' 1329, whatever the status.
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1329, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                    ' AE 2 consumption uses code 1330, AE 3 uses 1331 and AE 4
                                    ' uses 1332, each with its own engine text.
                                    Case "AE 2"
                                        Dim rowIndex As Integer = 0
                                        If AE_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1330, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "AE 2 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1330, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1330, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                    Case "AE 3"
                                        Dim rowIndex As Integer = 0
                                        If AE_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1331, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "AE 3 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1331, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1331, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                    Case "AE 4"
                                        Dim rowIndex As Integer = 0
                                        If AE_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1332, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "AE 4 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1332, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1332, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                End Select
                            Else
                                ' For an unused AE column, all three of its codes are removed. The
                                ' codes listed for each Case must stay in step with the ones
                                ' raised above, or a stale item would survive after the engine
                                ' stops being reported.
                                Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                    Case "AE 1"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1321, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1325, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1329, Me.DRItemQueue)
                                    ' Example: AE 2 with every counted cell at 0 withdraws 1322,
                                    ' 1326 and 1330, whatever the status or editing state.
                                    Case "AE 2"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1322, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1326, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1330, Me.DRItemQueue)
                                    Case "AE 3"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1323, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1327, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1331, Me.DRItemQueue)
                                    Case "AE 4"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1324, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1328, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1332, Me.DRItemQueue)
                                End Select
                                ' One refresh follows the removals for the engine. The refresh
                                ' also runs when the header matched no Case and nothing was
                                ' removed.
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Next

                    ' ME_Power starts at 0 and adds up every column whose header starts with "ME".
                    ' It feeds the distance check at the end.
                    Dim ME_Power As Double = 0

                    ' This is the last unit scan. ME_Power is complete only after it ends, and the
                    ' distance checks below rely on that.
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' The same two-character rule as for AE applies. A header such as "ME 5"
                        ' counts toward ME_Power but matches no Case below.
                        If dbgItemFuelConsumption.Columns(y).HeaderText.Substring(0, 2) = "ME" Then
                            ' ROB_ME restarts at 0 for each ME column, because its Dim carries an
                            ' initializer inside the loop.
                            Dim ROB_ME As Double = 0
                            ' Every row is visited; only the power row is left out of the use sum.
                            For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                ' Main engines use every row except power. Fuel index, revolutions
                                ' and slip all count toward use, and IsNumeric skips cells that do
                                ' not convert.
                                If Not x = 4 Then
                                    ' Unlike the other units' use sums, this one is guarded with
                                    ' IsNumeric, so a non-numeric cell is skipped here rather than
                                    ' throwing. The row checks below still convert rows 0 to 3
                                    ' with CDbl.
                                    If IsNumeric(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = True Then
                                        ' Example: run hours, fuel index, revolutions, slip and
                                        ' consumption all 0 give 0. The engine is then treated as
                                        ' unused and its five items are withdrawn.
                                        ROB_ME += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                    End If
                                End If
                            Next
                            ' ME_Power mixes run hours, fuel index, revolutions, slip and
                            ' consumption. Example: 24 run hours plus 85 revolutions plus 30
                            ' consumption gives 139. It is only tested against zero.
                            ME_Power += ROB_ME

                            ' In use means any entry in run hours, fuel index, revolutions, slip
                            ' or consumption. Example: a slip of 3 alone gives 3, so all checks
                            ' for that engine run.
                            If ROB_ME <> 0 Then
                                ' This is the engine's own consumption total, restarting at 0 for
                                ' each in-use ME column.
                                Dim ME_Fuel_Consumption As Double = 0
                                ' A single pass handles rows 0 to 3 through the nested Select and
                                ' rows 5 onward through the consumption total.
                                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                                    ' Rows 0 to 3 are checked only while the item is being edited.
                                    ' ME codes are 1300 + engine number + 4k, where k is 0 for run
                                    ' hours, 1 for fuel index, 2 for revolutions, 3 for slip and 4
                                    ' for consumption. Example: ME 3 slip is 1300 + 3 + 12 = 1315.
                                    If x >= 0 AndAlso x <= 3 AndAlso _DRItemIsEdited Then
                                        ' The outer Select picks the field by row: 0 is run hours,
                                        ' 1 fuel index, 2 revolutions and 3 slip. The inner Select
                                        ' picks the engine.
                                        Select Case x
                                            ' Run hours fail only when exactly zero. Each engine's
                                            ' row 0 cell must convert with CDbl, with no IsNumeric
                                            ' guard here.
                                            Case 0
                                                Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                                    Case "ME 1"
                                                        ' Example: ME 1 with run hours 0 and consumption 20
                                                        ' is in use. On an on-hire editing pass, 1301 is
                                                        ' raised and row 0 gets the ME 1 run-hours text.
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1301, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 1 run hours – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1301, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            ' Non-zero run hours for ME 1 withdraw 1301 and
                                                            ' clear the row 0 text.
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1301, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                    Case "ME 2"
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1302, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 2 run hours – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1302, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1302, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                    Case "ME 3"
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1303, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 3 run hours – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1303, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1303, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                    Case "ME 4"
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1304, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 4 run hours – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1304, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1304, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                End Select
                                            ' Fuel index uses the same zero test as run hours and
                                            ' is checked on every editing pass, with no vessel
                                            ' flag involved.
                                            Case 1
                                                Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                                    Case "ME 1"
                                                        ' Example: a fuel index of 0 on ME 1 raises 1305 on
                                                        ' hire. Any non-zero index, 42 for instance,
                                                        ' withdraws it and clears the row 1 text.
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1305, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 1 fuel index – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1305, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1305, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                    Case "ME 2"
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1306, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 2 fuel index – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1306, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1306, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                    Case "ME 3"
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1307, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 3 fuel index – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1307, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1307, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                    Case "ME 4"
                                                        If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                Dim monitoring As New clsDRMonitoring(1308, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 4 fuel index – improper or missing"
                                                                CEQValidated = False
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1308, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Else
                                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1308, Me.DRItemQueue)
                                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                            dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                        End If
                                                End Select
                                            ' Revolutions are the only ME field compared with a
                                            ' stored vessel value rather than with zero.
                                            Case 2
                                                ' Revolutions are checked only when the vessel has a
                                                ' standard value set. When IsStandardRevolutions is
                                                ' False, codes 1309 to 1312 are neither added nor
                                                ' removed, so any item raised earlier stays on the
                                                ' list.
                                                If _DRItemIsEdited AndAlso CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.IsStandardRevolutions Then
                                                    ' Example: with a standard of 90, ME 2 revolutions
                                                    ' of 90 withdraw 1310, and 88 raise it on an on-hire
                                                    ' report.
                                                    Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                                        Case "ME 1"
                                                            ' Only an exact match with StandardRevolutions
                                                            ' passes. Example: with a standard of 90, an entry
                                                            ' of 89.5 raises the item for this engine. With a
                                                            ' standard of 0, every entry is flagged, because 0
                                                            ' meets the first test and anything else meets the
                                                            ' second.
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Or CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) <> CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.StandardRevolutions Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1309, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 1 revolutions – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1309, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                ' A value equal to the standard withdraws this
                                                                ' engine's revolutions item and clears the row 2
                                                                ' text.
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1309, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Case "ME 2"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Or CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) <> CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.StandardRevolutions Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1310, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 2 revolutions – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1310, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1310, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Case "ME 3"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Or CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) <> CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.StandardRevolutions Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1311, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 3 revolutions – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1311, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1311, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Case "ME 4"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Or CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) <> CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.StandardRevolutions Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1312, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 4 revolutions – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1312, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1312, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                    End Select
                                                End If
                                            ' Example: with IsStandardSlip set, an ME 1 slip of 0
                                            ' on an on-hire editing pass raises 1313. A slip of -2
                                            ' is not zero, so it withdraws the item.
                                            Case 3
                                                ' Slip is checked only when IsStandardSlip is set,
                                                ' and only a zero is flagged. Any non-zero slip
                                                ' passes. When the flag is off, codes 1313 to 1316
                                                ' are left as they were.
                                                If _DRItemIsEdited AndAlso CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.IsStandardSlip Then
                                                    Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                                        Case "ME 1"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1313, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 1 slip – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1313, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                ' Any non-zero slip for ME 1 withdraws 1313 and
                                                                ' clears the row 3 text.
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1313, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Case "ME 2"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1314, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 2 slip – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1314, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1314, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Case "ME 3"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1315, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 3 slip – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1315, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1315, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                        Case "ME 4"
                                                            If CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = 0 Then
                                                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                                    Dim monitoring As New clsDRMonitoring(1316, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = "ME 4 slip – improper or missing"
                                                                    CEQValidated = False
                                                                Else
                                                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1316, Me.DRItemQueue)
                                                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                    dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                                End If
                                                            Else
                                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1316, Me.DRItemQueue)
                                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                                dbgItemFuelConsumption.Rows(x).Cells(y).ErrorText = ""
                                                            End If
                                                    End Select
                                                End If
                                        End Select
                                    End If
                                    ' ME consumption is totalled from rows 5 onward for this
                                    ' column alone. ME_Fuel_Consumption is re-declared for each
                                    ' engine.
                                    If x > 4 Then
                                        ' The IsNumeric guard matches the use sum's, so a
                                        ' non-numeric consumption cell is skipped in both.
                                        If IsNumeric(dbgItemFuelConsumption.Rows(x).Cells(y).Value) = True Then
                                            ' Example: consumption of 14.2 and 0 gives 14.2, so
                                            ' the engine's consumption item is withdrawn.
                                            ME_Fuel_Consumption += CDbl(dbgItemFuelConsumption.Rows(x).Cells(y).Value)
                                        End If
                                    End If
                                Next
                                ' Consumption (codes 1317 to 1320) is checked whether or not the
                                ' item is being edited.
                                Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                    Case "ME 1"
                                        Dim rowIndex As Integer = 0
                                        ' Example: ME 1 with run hours 24 and no consumption gives
                                        ' 0 here. On hire, 1317 is raised and rows 5 onward show
                                        ' the ME 1 consumption text.
                                        If ME_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1317, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "ME 1 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                ' Under off hire, 1317 is withdrawn and the texts
                                                ' cleared, following the same rule as AE and boiler
                                                ' consumption.
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1317, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            ' Any non-zero consumption total for ME 1 withdraws
                                            ' 1317, whatever the status.
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1317, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                    ' ME 2 to ME 4 consumption use 1318 to 1320, each following
                                    ' the ME 1 pattern with its own engine text.
                                    Case "ME 2"
                                        Dim rowIndex As Integer = 0
                                        If ME_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1318, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "ME 2 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1318, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1318, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                    Case "ME 3"
                                        Dim rowIndex As Integer = 0
                                        If ME_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1319, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "ME 3 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1319, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1319, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                    Case "ME 4"
                                        Dim rowIndex As Integer = 0
                                        If ME_Fuel_Consumption = 0 Then
                                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                                Dim monitoring As New clsDRMonitoring(1320, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = "ME 4 fuel consumption – improper or missing"
                                                Next
                                                CEQValidated = False
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1320, Me.DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                                For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                    dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                                Next
                                            End If
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1320, Me.DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            For rowIndex = 5 To dbgItemFuelConsumption.Rows.Count - 1
                                                dbgItemFuelConsumption.Rows(rowIndex).Cells(y).ErrorText = ""
                                            Next
                                        End If
                                End Select
                            Else
                                ' An unused ME column removes all five of its codes. The list must
                                ' match the five check codes raised above for that engine.
                                Select Case dbgItemFuelConsumption.Columns(y).HeaderText
                                    ' Example: ME 1 with every counted row at 0 withdraws 1301,
                                    ' 1305, 1309, 1313 and 1317 in one step, whatever the vessel
                                    ' flags say.
                                    Case "ME 1"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1301, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1305, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1309, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1313, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1317, Me.DRItemQueue)
                                    Case "ME 2"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1302, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1306, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1310, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1314, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1318, Me.DRItemQueue)
                                    Case "ME 3"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1303, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1307, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1311, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1315, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1319, Me.DRItemQueue)
                                    Case "ME 4"
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1304, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1308, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1312, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1316, Me.DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1320, Me.DRItemQueue)
                                End Select
                                ' A single refresh follows the removals, as in the AE branch.
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Next
                    ' These checks run after every unit has been checked, because they depend on
                    ' the power sums collected above. Values of _DRIType other than the four
                    ' listed leave 1341 and 1342 untouched.
                    Select Case _DRIType
                        ' Example: all AE columns empty and a shaft generator with 4 run hours
                        ' give AE_Power 0 and ShaftGen_Power 4. The sum is 4, so at sea 1341 is
                        ' withdrawn.
                        Case "Sea"
                            ' At sea, either auxiliary engines or a shaft generator must show some
                            ' entry. Unlike Manouvering and Port, Sea has no off-hire exemption,
                            ' so 1341 and 1342 are raised even when the status is "Off hire
                            ' Shipyard". Neither item sets a cell error text; it only affects the
                            ' list and the result.
                            If (AE_Power + ShaftGen_Power) = 0 Then
                                Dim monitoring As New clsDRMonitoring(1341, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                CEQValidated = False
                            Else
                                ' Any entry in an AE or shaft-generator column withdraws 1341.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1341, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                            ' Distance is compared as a number. An empty box, or a zero such as
                            ' "0.0", counts as no distance, so 1342 is raised only when a distance
                            ' is entered with no ME entries.
                            If ME_Power = 0 And (Me.txtMADistance.Text.Trim <> "" AndAlso Not (IsNumeric(Me.txtMADistance.Text) AndAlso CDbl(Me.txtMADistance.Text) = 0)) Then
                                ' Example: with every ME column at 0, a distance of "12.5" raises
                                ' 1342 and "0.0" does not, while text such as "abc" counts as a
                                ' distance and raises it. And, not AndAlso, joins the two halves,
                                ' so the distance test runs even when ME_Power is not zero; CDbl
                                ' is reached only after IsNumeric passes.
                                Dim monitoring As New clsDRMonitoring(1342, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                CEQValidated = False
                            Else
                                ' Entries in any ME column withdraw 1342 whatever the distance. An
                                ' empty or zero distance withdraws it too.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1342, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If

                        ' Manouvering uses the same power and distance rules as Sea but exempts
                        ' off-hire shipyard reports. In that case, 1341 and 1342 are removed
                        ' instead of raised.
                        Case "Manouvering"
                            ' Example: when manouvering with AE_Power 0 and ShaftGen_Power 0, 1341
                            ' is raised on hire and withdrawn if the status is "Off hire
                            ' Shipyard".
                            If (AE_Power + ShaftGen_Power) = 0 Then
                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                    Dim monitoring As New clsDRMonitoring(1341, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    CEQValidated = False
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1341, Me.DRItemQueue)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                            Else
                                ' Any AE or shaft-generator entry withdraws 1341 while
                                ' manouvering, whatever the status.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1341, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                            ' The distance test uses the same numeric comparison as at sea, with the
                            ' off-hire exemption added.
                            If ME_Power = 0 And (Me.txtMADistance.Text.Trim <> "" AndAlso Not (IsNumeric(Me.txtMADistance.Text) AndAlso CDbl(Me.txtMADistance.Text) = 0)) Then
                                ' Under off hire, a distance with no ME entries leads to 1342
                                ' being withdrawn rather than raised.
                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                    Dim monitoring As New clsDRMonitoring(1342, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    CEQValidated = False
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1342, Me.DRItemQueue)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                            Else
                                ' ME entries, or an empty or zero distance, withdraw 1342 while
                                ' manouvering.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1342, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        ' At anchor, only the auxiliary engines count. A shaft generator entry
                        ' does not satisfy 1341, and there is no off-hire exemption.
                        Case "Anchor"
                            ' Example: AE columns all 0 with a shaft generator running 24 hours
                            ' still raise 1341 at anchor, because ShaftGen_Power is not consulted.
                            If AE_Power = 0 Then
                                Dim monitoring As New clsDRMonitoring(1341, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                CEQValidated = False
                            Else
                                ' Any AE entry withdraws 1341 at anchor.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1341, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        ' In port, only the auxiliary engines count for 1341, and off-hire
                        ' shipyard reports are exempt. Distance is not checked at anchor or in
                        ' port.
                        Case "Port"
                            ' Port shares the AE-only rule of Anchor but adds the off-hire
                            ' exemption, so an off-hire port report withdraws 1341.
                            If AE_Power = 0 Then
                                If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Status <> "Off hire Shipyard") Then
                                    Dim monitoring As New clsDRMonitoring(1341, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Starszy Mechanik", Me._DRDatabaseConnectionString)
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitoring)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    CEQValidated = False
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1341, Me.DRItemQueue)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                            Else
                                ' Any AE entry withdraws 1341 in port, whatever the status.
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1341, Me.DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                    End Select
                Else
                    ' When the sweep flags the grid, none of the checks run and the monitoring
                    ' list is left unchanged. The result is False.
                    Dim ndiag As DialogResult = XtraMessageBox.Show("Fuel consumption worksheet data not entered properly.", "Info",
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' XtraMessageBox.Show is modal, so the False result is returned only after the
                    ' user closes the message.
                    CEQValidated = False
                End If
            Else
                ' An empty grid passes without any checks, and no monitoring items are added or
                ' removed.
                CEQValidated = True
            End If
        Else
            ' For an item that is not completed, only the Tag sweep decides the result. No
            ' monitoring items are added or removed, so items from an earlier completed validation
            ' stay on the list.
            dbgItemFuelConsumption.Tag = ""
            ' The incomplete branch repeats the completed branch's sweep exactly, so a change to
            ' the sweep must be made in both places.
            If dbgItemFuelConsumption.Rows.Count <> 0 Then
                For x = 0 To dbgItemFuelConsumption.Rows.Count - 1
                    For y = 2 To dbgItemFuelConsumption.Columns.Count - 1
                        ' As in the completed sweep, only visible columns from 2 onward are
                        ' selected.
                        If dbgItemFuelConsumption.Columns(y).Visible = True Then
                            Me.dbgItemFuelConsumption.Rows(x).Cells(y).Selected = True
                        End If
                    Next
                Next
                ' Row 0 always exists here because Rows.Count is non-zero. Column 2 must still
                ' exist. Only one row is required, unlike the completed branch, which needs five
                ' rows.
                Me.dbgItemFuelConsumption.Rows(0).Cells(2).Selected = True

                ' The same Tag rule as the completed branch applies: a non-empty Tag after the
                ' sweep fails validation and shows the message.
                If dbgItemFuelConsumption.Tag.ToString = "" Then
                    ' A clean sweep passes at once. No per-unit check runs, so zero run hours or
                    ' zero consumption are not flagged for an incomplete item.
                    CEQValidated = True
                Else
                    ' The wording matches the completed branch, so the message alone does not show
                    ' which branch failed.
                    Dim ndiag As DialogResult = XtraMessageBox.Show("Fuel consumption worksheet data not entered properly.", "Info",
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CEQValidated = False
                End If
            Else
                ' With no rows there is nothing to sweep, so an incomplete item with an empty grid
                ' passes.
                CEQValidated = True
            End If
        End If

        ' True means no check failed on this pass. Cell error texts and list items set earlier in
        ' this pass stay in place whichever value is returned.
        Return CEQValidated
    End Function

End Class
