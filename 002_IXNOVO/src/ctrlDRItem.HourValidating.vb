' Checks the hours typed into this control's masked boxes and keeps the parent frmVessel's
' MonitoringDailyReport list in step with what it finds. Each Validating handler runs
' procValidateTxtHour first and then reads the error that provErrEntry holds for the box. A format
' error adds one monitoring code. A valid hour removes that code and the box's range codes, then
' checks the hour again against other hours and adds back only the codes that still fail. The four
' cargo hour handlers run only when _DRItemCOIsCompleted is set, and the two MA handlers only when
' _DRItemMAIsCompleted is set. After every add or remove, the handler calls
' GetMonitoringData(False, True) after adds and GetMonitoringData(False, False) after removals.
Imports System.ComponentModel
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handles the discharging-commenced hour. Code 1405 marks a format error, 1409 an hour before
    ''' the element begin label lblMAFromUTC, and 1410 an hour after the element end label
    ''' lblMAToUTC, each keyed by report number and DRItemQueue.
    ''' </summary>
    Private Sub txtCODisComeHour_Validating(sender As Object, e As CancelEventArgs) Handles txtCODisComeHour.Validating
        Dim txtCOCurrentTextBox As MaskedTextBox = sender
        ' Format validation must come first, because every branch below depends on the error text
        ' it leaves on provErrEntry for this box.
        procValidateTxtHour(txtCOCurrentTextBox, e.Cancel)
        ' When the flag is off, only the format check runs and the monitoring list is not touched.
        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtCOCurrentTextBox) <> "" Then
                ' The item carries the report number from the parent's DailyReport header, this
                ' element's DRItemQueue, the "Starszy Oficer" text and the connection string.
                ' AddIfNewMonitoringItem is used so that validating the same bad hour again does
                ' not add a second entry.
                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1405, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' All three codes for this box are cleared before the range checks below. So a
                ' code that no longer applies disappears, and one that still applies is rebuilt
                ' from scratch.
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1405, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1409, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1410, DRItemQueue)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                ' The range checks run only while the item is being edited; otherwise a valid hour
                ' just leaves the three codes removed.
                If _DRItemIsEdited Then
                    ' Both texts must pass IsHourFormat before HourToSingle is used. If either is
                    ' not an hour, neither the code nor the message is set for this comparison.
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAFromUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) < HourToSingle(lblMAFromUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1409, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            ' The message text is set as the box error and is later matched word
                            ' for word when it is cleared, so the two strings must stay identical.
                            provErrEntry.SetError(txtCOCurrentTextBox, "Discharging commenced hour – earlier than element begin hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1409, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            ' Only this check's own message is cleared, so a message placed by
                            ' another check on the same box is left alone.
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Discharging commenced hour – earlier than element begin hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                    ' This check runs after the begin-hour check. If the hour fails both, both
                    ' codes stay in the list, but this message replaces the begin-hour message on
                    ' the box.
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAToUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) > HourToSingle(lblMAToUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1410, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Discharging commenced hour – later than element end hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1410, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Discharging commenced hour – later than element end hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the discharging-completed hour the same way as the commenced hour, using codes 1406,
    ''' 1411 and 1412. It adds a third check, code 1413, that the completed hour comes after the
    ''' commenced hour in txtCODisComeHour.
    ''' </summary>
    Private Sub txtCODisCompHour_Validating(sender As Object, e As CancelEventArgs) Handles txtCODisCompHour.Validating
        Dim txtCOCurrentTextBox As MaskedTextBox = sender
        procValidateTxtHour(txtCOCurrentTextBox, e.Cancel)
        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtCOCurrentTextBox) <> "" Then
                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1406, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' Four codes are cleared here because this box has three range checks plus its
                ' format code.
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1406, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1411, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1412, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1413, DRItemQueue)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                If _DRItemIsEdited Then
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAFromUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) < HourToSingle(lblMAFromUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1411, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Discharging completed hour – earlier than element begin hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1411, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Discharging completed hour – earlier than element begin hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAToUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) > HourToSingle(lblMAToUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1412, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Discharging completed hour – later than element end hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1412, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Discharging completed hour – later than element end hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                    ' The comparison value is read from the commenced-hour text box itself, not
                    ' from a label, so it uses whatever that box currently shows.
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(txtCODisComeHour.Text) Then
                        ' The test is less-or-equal, so equal hours also fail. With 08:00 in both
                        ' boxes, HourToSingle gives the same value for each, and 1413 is added
                        ' with the "earlier than" message.
                        If HourToSingle(txtCOCurrentTextBox.Text) <= HourToSingle(txtCODisComeHour.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1413, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            ' Being the last check, this message wins over the begin-hour and
                            ' end-hour messages when several checks fail together.
                            provErrEntry.SetError(txtCOCurrentTextBox, "Discharging completed hour – earlier than discharging commenced hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1413, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            ' Cleared only when this exact text is present, so a failing
                            ' begin-hour or end-hour message set just above is kept.
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Discharging completed hour – earlier than discharging commenced hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the loading-commenced hour with the same pattern as the discharging-commenced hour.
    ''' Code 1407 marks a format error, 1414 an hour before the element begin and 1415 an hour after
    ''' the element end.
    ''' </summary>
    Private Sub txtCOLoadComeHour_Validating(sender As Object, e As CancelEventArgs) Handles txtCOLoadComeHour.Validating
        Dim txtCOCurrentTextBox As MaskedTextBox = sender
        procValidateTxtHour(txtCOCurrentTextBox, e.Cancel)
        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtCOCurrentTextBox) <> "" Then
                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1407, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' Clears the format code and both range codes so they are rebuilt only when they
                ' still apply.
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1407, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1414, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1415, DRItemQueue)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                If _DRItemIsEdited Then
                    ' Like the other range checks, this is skipped unless both texts are valid
                    ' hours.
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAFromUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) < HourToSingle(lblMAFromUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1414, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Loading commenced hour – earlier than element begin hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1414, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Loading commenced hour – earlier than element begin hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                    ' The end-hour check comes second, so its message overwrites the begin-hour
                    ' message when both fail.
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAToUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) > HourToSingle(lblMAToUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1415, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Loading commenced hour – later than element end hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1415, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Loading commenced hour – later than element end hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the loading-completed hour with the same pattern as the discharging-completed hour.
    ''' It uses codes 1408, 1416 and 1417, plus 1418 for a completed hour not after the
    ''' loading-commenced hour in txtCOLoadComeHour.
    ''' </summary>
    Private Sub txtCOLoadCompHour_Validating(sender As Object, e As CancelEventArgs) Handles txtCOLoadCompHour.Validating
        Dim txtCOCurrentTextBox As MaskedTextBox = sender
        procValidateTxtHour(txtCOCurrentTextBox, e.Cancel)
        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtCOCurrentTextBox) <> "" Then
                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1408, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' Four codes are removed: the format code and the three range codes this box can
                ' raise.
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1408, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1416, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1417, DRItemQueue)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1418, DRItemQueue)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                If _DRItemIsEdited Then
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAFromUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) < HourToSingle(lblMAFromUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1416, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Loading completed hour – earlier than element begin hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1416, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Loading completed hour – earlier than element begin hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(lblMAToUTC.Text) Then
                        If HourToSingle(txtCOCurrentTextBox.Text) > HourToSingle(lblMAToUTC.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1417, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Loading completed hour – later than element end hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1417, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Loading completed hour – later than element end hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                    ' The order check reads txtCOLoadComeHour, so its result depends on what that
                    ' box holds at the moment this box loses focus.
                    If IsHourFormat(txtCOCurrentTextBox.Text) And IsHourFormat(txtCOLoadComeHour.Text) Then
                        ' Less-or-equal means equal commenced and completed hours are flagged as
                        ' well as earlier ones.
                        If HourToSingle(txtCOCurrentTextBox.Text) <= HourToSingle(txtCOLoadComeHour.Text) Then
                            Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1418, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            provErrEntry.SetError(txtCOCurrentTextBox, "Loading completed hour – earlier than loading commenced hour")
                        Else
                            TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1418, DRItemQueue)
                            TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                            ' Clears only its own message, keeping a begin-hour or end-hour
                            ' message set by the checks above.
                            If provErrEntry.GetError(txtCOCurrentTextBox) = "Loading completed hour – earlier than loading commenced hour" Then provErrEntry.SetError(txtCOCurrentTextBox, "")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the EOSP hour. A format error adds code 1220. A valid hour that differs from the
    ''' element end time in txtMAToUTC keeps one code 2212 entry per element and shows a note
    ''' through provMessage. A matching or blank hour removes that entry.
    ''' </summary>
    Private Sub txtMAEOSP_Validating(sender As Object, e As CancelEventArgs) Handles txtMAEOSP.Validating
        Dim txtMACurrentTextBox As MaskedTextBox = sender
        procValidateTxtHour(txtMACurrentTextBox, e.Cancel)
        ' This handler is gated by the MA completion flag, not the CO one used by the cargo hours.
        If _DRItemMAIsCompleted Then
            If provErrEntry.GetError(txtMACurrentTextBox) <> "" Then
                ' Entries from this handler carry the "Kapitan" text instead of the cargo
                ' handlers' "Starszy Oficer".
                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1220, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' Only the format code is removed unconditionally. The 2212 entry is handled
                ' below, depending on whether it already exists and whether it is solved.
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1220, DRItemQueue)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                If _DRItemIsEdited Then
                    ' Both an empty string and "  :" count as no entry and lead to the removal
                    ' branch at the bottom.
                    If txtMACurrentTextBox.Text <> "" And txtMACurrentTextBox.Text <> "  :" Then
                        ' The two hours are compared as text, not through HourToSingle, so any
                        ' difference in the strings counts as a mismatch.
                        If txtMACurrentTextBox.Text <> txtMAToUTC.Text Then
                            Dim monitoringItemExists As Boolean = False
                            Dim monitoringItemSolved As Boolean = False
                            ' Looks for an existing 2212 entry for this element (DRItemQueue). The
                            ' first match decides both flags and ends the scan.
                            For indexMonitoringItem As Integer = 0 To TryCast(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringNumber = 2212 And TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).DRElementNumber = DRItemQueue Then
                                    monitoringItemExists = True
                                    If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringSolved Then
                                        monitoringItemSolved = True
                                        Exit For
                                    Else
                                        monitoringItemSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' The note is shown when no entry exists or the found entry is
                            ' unsolved, so a new mismatch always shows it. It is hidden only once
                            ' the entry is marked solved.
                            If Not monitoringItemSolved Then
                                ' The note goes to provMessage, not provErrEntry, so the
                                ' format-error test that reads provErrEntry does not see it.
                                provMessage.SetError(txtMACurrentTextBox, "EOSP (LT) – different than element end time")
                            Else
                                provMessage.SetError(txtMACurrentTextBox, "")
                            End If
                            ' A new entry is added only when none was found, so an entry that is
                            ' already solved is not replaced by a fresh unsolved one.
                            If Not monitoringItemExists Then
                                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(2212, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' The hour now matches the end time, so any 2212 entry for this
                            ' element is withdrawn and the note cleared.
                            For indexMonitoringItem As Integer = 0 To TryCast(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringNumber = 2212 And TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).DRElementNumber = DRItemQueue Then
                                    ' An entry still marked IsNew is only dropped from the list.
                                    ' Any other entry first gets UpdateDelete(False, "") and is
                                    ' then removed.
                                    If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).IsNew Then
                                        TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2212, DRItemQueue)
                                        TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).UpdateDelete(False, "")
                                        TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2212, DRItemQueue)
                                        TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    provMessage.SetError(txtMACurrentTextBox, "")
                                    ' The scan must stop here, because the removal shortened the
                                    ' list while the loop's upper bound was fixed when the loop
                                    ' began.
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' With no hour entered, there is nothing to compare, so the 2212 entry is
                        ' withdrawn the same way as when the hours match.
                        For indexMonitoringItem As Integer = 0 To TryCast(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringNumber = 2212 And TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).DRElementNumber = DRItemQueue Then
                                If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).IsNew Then
                                    TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2212, DRItemQueue)
                                    TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).UpdateDelete(False, "")
                                    TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2212, DRItemQueue)
                                    TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                ' The note is cleared only when an entry was found; with no entry,
                                ' provMessage is left as it is.
                                provMessage.SetError(txtMACurrentTextBox, "")
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the COSP hour with the same logic as EOSP. Code 1222 marks a format error, and code
    ''' 2213 marks a hour that differs from the element begin time in txtMAFromUTC.
    ''' </summary>
    Private Sub txtMACOSP_Validating(sender As Object, e As CancelEventArgs) Handles txtMACOSP.Validating
        Dim txtMACurrentTextBox As MaskedTextBox = sender
        procValidateTxtHour(txtMACurrentTextBox, e.Cancel)
        If _DRItemMAIsCompleted Then
            If provErrEntry.GetError(txtMACurrentTextBox) <> "" Then
                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(1222, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' Only the format code 1222 is removed here. The 2213 entry depends on the
                ' comparison below.
                TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1222, DRItemQueue)
                TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                If _DRItemIsEdited Then
                    If txtMACurrentTextBox.Text <> "" And txtMACurrentTextBox.Text <> "  :" Then
                        ' COSP is compared as text with the begin time, where EOSP is compared
                        ' with the end time.
                        If (txtMACurrentTextBox.Text <> txtMAFromUTC.Text) Then
                            Dim monitoringItemExists As Boolean = False
                            Dim monitoringItemSolved As Boolean = False
                            ' The first 2213 entry for this element sets both flags. If none is
                            ' found, both stay False.
                            For indexMonitoringItem As Integer = 0 To TryCast(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringNumber = 2213 And TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).DRElementNumber = DRItemQueue Then
                                    monitoringItemExists = True
                                    If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringSolved Then
                                        monitoringItemSolved = True
                                        Exit For
                                    Else
                                        monitoringItemSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' A missing or unsolved entry shows the note, and a solved entry hides
                            ' it.
                            If Not monitoringItemSolved Then
                                provMessage.SetError(txtMACurrentTextBox, "COSP (LT) - different than element begin time")
                            Else
                                provMessage.SetError(txtMACurrentTextBox, "")
                            End If
                            ' The entry is added only when none exists, so a solved entry keeps
                            ' its state.
                            If Not monitoringItemExists Then
                                Dim itemMonitoringData As clsDRMonitoring = New clsDRMonitoring(2213, TryCast(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                TryCast(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(itemMonitoringData)
                                TryCast(ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            For indexMonitoringItem As Integer = 0 To TryCast(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringNumber = 2213 And TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).DRElementNumber = DRItemQueue Then
                                    ' An IsNew entry is simply removed. Others get
                                    ' UpdateDelete(False, "") before removal from the list.
                                    If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).IsNew Then
                                        TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2213, DRItemQueue)
                                        TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).UpdateDelete(False, "")
                                        TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2213, DRItemQueue)
                                        TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    provMessage.SetError(txtMACurrentTextBox, "")
                                    ' Exit right after removal, because the list has shrunk and
                                    ' the loop bound does not change.
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' A blank COSP withdraws the 2213 entry in the same way as a matching
                        ' hour.
                        For indexMonitoringItem As Integer = 0 To TryCast(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).MonitoringNumber = 2213 And TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).DRElementNumber = DRItemQueue Then
                                If TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).IsNew Then
                                    TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2213, DRItemQueue)
                                    TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    TryCast(ParentForm, frmVessel).MonitoringDailyReport.Item(indexMonitoringItem).UpdateDelete(False, "")
                                    TryCast(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2213, DRItemQueue)
                                    TryCast(ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                provMessage.SetError(txtMACurrentTextBox, "")
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

End Class
