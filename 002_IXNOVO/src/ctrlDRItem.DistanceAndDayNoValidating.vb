' Validating handlers on a daily report item control that check the distance-gone field, the owner
' and charterer voyage day numbers, and two hour fields. Each numeric handler runs its field's
' number check first and then, only once _DRItemMAIsCompleted is set, updates the monitoring list
' of the parent frmVessel. It adds an entry keyed by a monitoring number and DRItemQueue while
' provErrEntry shows an error, removes that entry once the error is gone, and then calls
' GetMonitoringData to refresh. When the item is edited, it also applies plausibility rules that
' add or retire a second monitoring entry and set a provMessage warning, which a matching entry
' marked solved suppresses. These handlers cast ParentForm to frmVessel, so the control must be
' hosted on that form.
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Distance rules depend on _DRIType. For "Sea" or "Manouvering" a distance of exactly "0"
    ''' raises monitoring 2209, and a non-zero distance is checked against elapsed hours times
    ''' VesselMaxSpeed, raising 1234 when it is higher. For every other type a non-zero distance
    ''' raises 2215. Input errors from the number check itself are tracked as 1227.
    ''' </summary>
    Private Sub txtMADistance_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMADistance.Validating
        Dim TextBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' The error that provErrEntry shows for this box decides the branch below, so the number
        ' check has to run before it is read.
        procValidateTxtNumber(TextBox, e.Cancel)
        ' While the item's MA section is not completed, only the number check runs, and the
        ' monitoring list is left untouched.
        If _DRItemMAIsCompleted Then
            ' A non-empty entry error registers monitoring 1227 for this item. In this file
            ' GetMonitoringData gets True as its second argument after each addition and False
            ' after each removal.
            If provErrEntry.GetError(TextBox) <> "" Then
                Dim lDRMon As New clsDRMonitoring(1227, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' The input is valid, so 1227 is retired unconditionally. The call is made even if
                ' no such entry exists.
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1227, DRItemQueue)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                ' The distance plausibility rules apply only to an edited item. On an unedited
                ' item the 2209/1234/2215 entries keep whatever state they already have.
                If _DRItemIsEdited Then
                    ' These are exact, case-sensitive string comparisons. A type spelled in any
                    ' other way falls into the branch that expects zero distance.
                    If (_DRIType = "Sea") Or (_DRIType = "Manouvering") Then
                        ' This test is textual, so "0.0" or "00" does not count as zero here. Such
                        ' values go on to the speed check instead.
                        If TextBox.Text = "0" Then
                            ' wIsThere records whether a 2209 entry already exists for this item,
                            ' and wIsSolved records its solved flag. The first match ends the
                            ' scan, so only one entry is ever consulted.
                            Dim wIsThere As Boolean = False
                            Dim wIsSolved As Boolean = False
                            Dim ix As Integer
                            For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2209 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                    wIsThere = True
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                        wIsSolved = True
                                        Exit For
                                    Else
                                        wIsSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' An entry already marked solved removes the "required or 0" warning.
                            ' An unsolved or absent entry shows the warning on provMessage, which
                            ' is separate from the entry-error provider.
                            If wIsSolved Then
                                provMessage.SetError(TextBox, "")
                            Else
                                provMessage.SetError(TextBox, "Distance gone – required or 0")
                            End If
                            ' The empty Then branch means a 2209 entry is added only when none was
                            ' found. An existing entry, solved or not, is left as is.
                            If wIsThere Then
                            Else
                                ' A new 2209 entry is created against the current DRHeader number
                                ' and this item's queue position, then merged into the form's
                                ' list.
                                Dim lDRMon As New clsDRMonitoring(2209, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' The distance is non-zero, so any 2209 entry for this item is
                            ' retired. An entry still flagged IsNew is only dropped from the list,
                            ' while an older one first goes through UpdateDelete(False, "").
                            Dim ix As Integer
                            For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2209 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2209, DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2209, DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    ' The warning is cleared only when a matching entry was found.
                                    ' Exit For stops the loop right after the list has shrunk, so
                                    ' its precomputed upper bound is never used again.
                                    provMessage.SetError(TextBox, "")
                                    Exit For
                                End If
                            Next


                            ' wPeriodHour is the report period in hours, used as the time base for
                            ' the maximum achievable distance.
                            Dim wPeriodHour As Single

                            ' The From/To UTC difference is requested in minutes and divided by
                            ' 60. For example, 08:00 to 20:00 gives 720 minutes, which is 12
                            ' hours.
                            wPeriodHour = GetTimeDiff(txtMAFromUTC.Text, txtMAToUTC.Text, DateInterval.Minute) / 60

                            ' The largest allowed distance is hours times VesselMaxSpeed. With 12
                            ' hours and a maximum speed of 14 the limit is 168, so 170 is rejected
                            ' and exactly 168 passes because the comparison is strict.
                            If CType(TextBox.Text, Single) > (wPeriodHour * CType(Me.ParentForm, frmVessel).Vessel.VesselMaxSpeed) Then
                                ' This error goes on provErrEntry, the same provider the top-level
                                ' check reads, rather than on provMessage. It therefore counts as
                                ' an entry error for this box.
                                provErrEntry.SetError(TextBox, "Improper distance value !")

                                ' Monitoring 1234 records the over-speed distance for this item
                                ' alongside the provErrEntry error.
                                Dim lDRMon As New clsDRMonitoring(1234, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            Else
                                ' A distance within the limit clears the error, retires 1234 and
                                ' refreshes the monitoring data.
                                provErrEntry.SetError(TextBox, "")
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1234, DRItemQueue)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                        End If
                    Else
                        ' For any other item type a distance is not expected. Any text other than
                        ' exactly "0" raises monitoring 2215, following the same find/warn/add
                        ' pattern as 2209.
                        If TextBox.Text <> "0" Then
                            Dim wIsThere As Boolean = False
                            Dim wIsSolved As Boolean = False
                            Dim ix As Integer
                            ' The scan finds the first 2215 entry for this item and captures its
                            ' presence and solved state.
                            For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2215 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                    wIsThere = True
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                        wIsSolved = True
                                        Exit For
                                    Else
                                        wIsSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' A solved 2215 entry removes the "expected 0" warning. An unsolved or
                            ' missing entry shows it.
                            If wIsSolved Then
                                provMessage.SetError(TextBox, "")
                            Else
                                provMessage.SetError(TextBox, "Distance gone – expected 0")
                            End If
                            ' A 2215 entry is added only when the scan found none, so an existing
                            ' entry keeps its solved state.
                            If wIsThere Then
                            Else
                                Dim lDRMon As New clsDRMonitoring(2215, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' A zero distance retires any 2215 entry for this item. New entries
                            ' are just removed, while stored ones go through UpdateDelete(False,
                            ' "") first.
                            Dim ix As Integer
                            For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2215 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2215, DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2215, DRItemQueue)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    ' The warning is cleared only when a matching 2215 entry was
                                    ' found and handled.
                                    provMessage.SetError(TextBox, "")
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Owner voyage day number rules compare this report against the previous header
    ''' (DRHeaderLast). On the same voyage, a day number different from DRHeader.OwnerVoyageDayNo
    ''' raises monitoring 2207. On a different voyage the day number must be 1, or 0 when the voyage
    ''' number is "-none-". Entry errors from the number check are tracked as 1208.
    ''' </summary>
    Private Sub txtMAOwnerVoyageDayNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMAOwnerVoyageDayNo.Validating
        Dim TextBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' The entry error produced here decides between registering and retiring 1208, so this
        ' check has to run first.
        procValidateTxtNumber(TextBox, e.Cancel)

        ' Until the MA section is completed, no monitoring entry is added or removed for this
        ' field.
        If _DRItemMAIsCompleted Then
            ' While the field shows an entry error, monitoring 1208 is registered for this item
            ' and the monitoring data is refreshed.
            If provErrEntry.GetError(TextBox) <> "" Then
                Dim lDRMon As New clsDRMonitoring(1208, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else


                ' The field is valid, so 1208 is retired before the day-number rules are applied.
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1208, DRItemQueue)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                ' The day-number rules below run only on an edited item.
                If _DRItemIsEdited Then
                    ' When DRHeader.Count is 1, none of the day-number rules apply and any 2207
                    ' entry is left untouched.
                    If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                        ' Equal owner voyage numbers mean the report continues the previous
                        ' voyage. A different number means a new voyage, handled in the Else
                        ' branch.
                        If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.OwnerVoyageNumber = CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.OwnerVoyageNumber Then
                            ' The typed value is converted to Double before comparing. If the
                            ' header holds 5, entering 6 raises 2207, while entering 5 or 5.0
                            ' retires it.
                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.OwnerVoyageDayNo <> CType(txtMAOwnerVoyageDayNo.Text, Double)) And IsNumeric(txtMAOwnerVoyageDayNo.Text) Then
                                ' The scan for an existing 2207 entry on this item stops at the
                                ' first match and records its presence and solved flag.
                                Dim wIsThere As Boolean = False
                                Dim wIsSolved As Boolean = False
                                Dim ix As Integer
                                For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2207 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                        wIsThere = True
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                            wIsSolved = True
                                            Exit For
                                        Else
                                            wIsSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' An entry already marked solved removes the "changed improper
                                ' way" warning. An unsolved or absent entry shows it on
                                ' provMessage.
                                If wIsSolved Then
                                    provMessage.SetError(txtMAOwnerVoyageDayNo, "")
                                Else
                                    provMessage.SetError(txtMAOwnerVoyageDayNo, "Owner voyage day number – changed improper way")
                                End If
                                ' A 2207 entry is created only when none exists, so the solved
                                ' state of an earlier one is preserved.
                                If wIsThere Then
                                Else
                                    Dim lDRMon As New clsDRMonitoring(2207, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else
                                ' The day number matches the header, so any 2207 entry for this
                                ' item is retired. New entries are dropped, and stored ones go
                                ' through UpdateDelete(False, "") first.
                                Dim ix As Integer
                                For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2207 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2207, DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2207, DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                                        End If
                                        ' The warning is cleared only for the matched entry's
                                        ' case, and the loop exits immediately after the list has
                                        ' changed.
                                        provMessage.SetError(txtMAOwnerVoyageDayNo, "")
                                        Exit For
                                    End If
                                Next
                            End If
                        Else
                            ' "-none-" is the voyage number that means no owner voyage. In that
                            ' case the expected day number is 0, and for any real voyage number it
                            ' is 1.
                            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.OwnerVoyageNumber <> "-none-" Then
                                ' A new voyage must start at day 1. For voyage "A" after voyage
                                ' "B", entering 3 raises 2207, while entering 1 retires it.
                                If CType(txtMAOwnerVoyageDayNo.Text, Double) <> 1 Then
                                    ' This scan looks for a 2207 entry on this item, exactly as on
                                    ' the same-voyage path.
                                    Dim wIsThere As Boolean = False
                                    Dim wIsSolved As Boolean = False
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2207 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            wIsThere = True
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                                wIsSolved = True
                                                Exit For
                                            Else
                                                wIsSolved = False
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    ' The same solved-suppresses-warning rule applies on the
                                    ' new-voyage path.
                                    If wIsSolved Then
                                        provMessage.SetError(txtMAOwnerVoyageDayNo, "")
                                    Else
                                        provMessage.SetError(txtMAOwnerVoyageDayNo, "Owner voyage day number – changed improper way")
                                    End If
                                    ' 2207 is added only if absent, so the state of an existing
                                    ' entry is kept.
                                    If wIsThere Then
                                    Else
                                        Dim lDRMon As New clsDRMonitoring(2207, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    End If
                                Else
                                    ' Day 1 on a new voyage is correct, so any 2207 entry is
                                    ' retired. New entries are removed, and stored ones are marked
                                    ' via UpdateDelete first.
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2207 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2207, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2207, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                                            End If
                                            ' The warning is cleared only when a 2207 entry was
                                            ' found for this item.
                                            provMessage.SetError(txtMAOwnerVoyageDayNo, "")
                                            Exit For
                                        End If
                                    Next
                                End If
                            Else
                                ' Without an owner voyage, any non-zero day number raises 2207.
                                ' For example, entering 2 flags it, while 0 retires it.
                                If CType(txtMAOwnerVoyageDayNo.Text, Double) <> 0 Then
                                    ' This is the same lookup of an existing 2207 entry and its
                                    ' solved state.
                                    Dim wIsThere As Boolean = False
                                    Dim wIsSolved As Boolean = False
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2207 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            wIsThere = True
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                                wIsSolved = True
                                                Exit For
                                            Else
                                                wIsSolved = False
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    ' A solved entry suppresses the warning here as well.
                                    If wIsSolved Then
                                        provMessage.SetError(txtMAOwnerVoyageDayNo, "")
                                    Else
                                        provMessage.SetError(txtMAOwnerVoyageDayNo, "Owner voyage day number – changed improper way")
                                    End If
                                    ' An entry is created only when the scan found none.
                                    If wIsThere Then
                                    Else
                                        Dim lDRMon As New clsDRMonitoring(2207, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    End If
                                Else
                                    ' A zero day number without a voyage is accepted, so any 2207
                                    ' entry for this item is retired.
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2207 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2207, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2207, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                                            End If
                                            ' The warning is cleared only after a matching entry
                                            ' has been handled.
                                            provMessage.SetError(txtMAOwnerVoyageDayNo, "")
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    End If

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler mirrors the owner voyage handler, using the charterer voyage fields of DRHeader
    ''' and DRHeaderLast. Input errors are tracked as 1209 and day-number rule breaches as 2208.
    ''' </summary>
    Private Sub txtMAChartererVoyageDayNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMAChartererVoyageDayNo.Validating
        Dim TextBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' The entry error read next comes from this number check, so the check has to come first.
        procValidateTxtNumber(TextBox, e.Cancel)
        ' No charterer monitoring entries change until the MA section is completed.
        If _DRItemMAIsCompleted Then
            ' While the field shows an entry error, monitoring 1209 is registered for this item.
            If provErrEntry.GetError(TextBox) <> "" Then
                Dim lDRMon As New clsDRMonitoring(1209, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else


                ' The field is valid, so 1209 is retired before the charterer day-number rules are
                ' checked.
                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1209, DRItemQueue)
                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                ' The charterer day-number rules apply only to an edited item.
                If _DRItemIsEdited Then
                    ' A DRHeader.Count of 1 skips all charterer day-number rules.
                    If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                        ' The same charterer voyage number as DRHeaderLast means the voyage
                        ' continues. Otherwise the new-voyage rules below apply.
                        If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.ChartererVoyageNumber = CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.ChartererVoyageNumber Then
                            ' Within the same voyage, any difference from
                            ' DRHeader.ChartererVoyageDayNo raises 2208. For example, a header
                            ' value of 10 with 11 entered is flagged.
                            If (CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.ChartererVoyageDayNo <> CType(txtMAChartererVoyageDayNo.Text, Double)) And IsNumeric(txtMAChartererVoyageDayNo.Text) Then
                                ' This scan finds the first 2208 entry for this item and records
                                ' whether it exists and whether it is solved.
                                Dim wIsThere As Boolean = False
                                Dim wIsSolved As Boolean = False
                                Dim ix As Integer
                                For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2208 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                        wIsThere = True
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                            wIsSolved = True
                                            Exit For
                                        Else
                                            wIsSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' A solved 2208 entry suppresses the warning. Otherwise the
                                ' "changed improper way" message is shown.
                                If wIsSolved Then
                                    provMessage.SetError(txtMAChartererVoyageDayNo, "")
                                Else
                                    provMessage.SetError(txtMAChartererVoyageDayNo, "Charterer voyage day number – changed improper way")
                                End If
                                ' 2208 is added only when no entry exists, so earlier solved
                                ' entries stay intact.
                                If wIsThere Then
                                Else
                                    Dim lDRMon As New clsDRMonitoring(2208, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else
                                ' The day number matches the header, so any 2208 entry is retired.
                                ' New entries are simply removed, while stored ones go through
                                ' UpdateDelete(False, "") first.
                                Dim ix As Integer
                                For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2208 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2208, DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        Else
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2208, DRItemQueue)
                                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                                        End If
                                        ' The warning is cleared only for a found entry, and the
                                        ' loop exits right after the list changes.
                                        provMessage.SetError(txtMAChartererVoyageDayNo, "")
                                        Exit For
                                    End If
                                Next
                            End If
                        Else
                            ' "-none-" means no charterer voyage. The expected day number is then
                            ' 0, and for any real voyage number it is 1.
                            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.ChartererVoyageNumber <> "-none-" Then
                                ' A new charterer voyage must start at day 1, so any other value
                                ' raises 2208.
                                If CType(txtMAChartererVoyageDayNo.Text, Double) <> 1 Then
                                    ' This is the lookup of an existing 2208 entry on the
                                    ' new-voyage path.
                                    Dim wIsThere As Boolean = False
                                    Dim wIsSolved As Boolean = False
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2208 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            wIsThere = True
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                                wIsSolved = True
                                                Exit For
                                            Else
                                                wIsSolved = False
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    ' A solved entry suppresses the warning on this path too.
                                    If wIsSolved Then
                                        provMessage.SetError(txtMAChartererVoyageDayNo, "")
                                    Else
                                        provMessage.SetError(txtMAChartererVoyageDayNo, "Charterer voyage day number – changed improper way")
                                    End If
                                    ' An entry is created only when the scan found none.
                                    If wIsThere Then
                                    Else
                                        Dim lDRMon As New clsDRMonitoring(2208, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    End If
                                Else
                                    ' Day 1 on a new charterer voyage retires any 2208 entry for
                                    ' this item.
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2208 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2208, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2208, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                                            End If
                                            ' The warning is cleared only after a matching entry
                                            ' has been handled.
                                            provMessage.SetError(txtMAChartererVoyageDayNo, "")
                                            Exit For
                                        End If
                                    Next
                                End If
                            Else
                                ' Without a charterer voyage, any non-zero day number raises 2208,
                                ' while 0 retires it.
                                If CType(txtMAChartererVoyageDayNo.Text, Double) <> 0 Then
                                    ' This is the same lookup of an existing 2208 entry and its
                                    ' solved flag.
                                    Dim wIsThere As Boolean = False
                                    Dim wIsSolved As Boolean = False
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2208 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            wIsThere = True
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringSolved Then
                                                wIsSolved = True
                                                Exit For
                                            Else
                                                wIsSolved = False
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    ' A solved entry suppresses the warning.
                                    If wIsSolved Then
                                        provMessage.SetError(txtMAChartererVoyageDayNo, "")
                                    Else
                                        provMessage.SetError(txtMAChartererVoyageDayNo, "Charterer voyage day number – changed improper way")
                                    End If
                                    ' 2208 is added only when absent.
                                    If wIsThere Then
                                    Else
                                        Dim lDRMon As New clsDRMonitoring(2208, CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(lDRMon)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                    End If
                                Else
                                    ' A zero day number is accepted here, so any 2208 entry for
                                    ' this item is retired.
                                    Dim ix As Integer
                                    For ix = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).MonitoringNumber = 2208 And CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).DRElementNumber = DRItemQueue Then
                                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).IsNew Then
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2208, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Else
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(ix).UpdateDelete(False, "")
                                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2208, DRItemQueue)
                                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                                            End If
                                            ' The warning is cleared only when a 2208 entry was
                                            ' found for this item.
                                            provMessage.SetError(txtMAChartererVoyageDayNo, "")
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    End If

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared hour check for the anchor and NOR fields. It runs procValidateTxtHour only and does
    ''' not touch the monitoring list.
    ''' </summary>
    Private Sub txtHourValidation(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtMAAnchor.Validating, txtMANOR.Validating
        ' Both handled controls are MaskedTextBoxes. A sender of any other type would make this
        ' CType throw an InvalidCastException.
        Dim TextBox As System.Windows.Forms.MaskedTextBox = CType(sender, System.Windows.Forms.MaskedTextBox)
        procValidateTxtHour(TextBox, e.Cancel)
    End Sub

End Class
