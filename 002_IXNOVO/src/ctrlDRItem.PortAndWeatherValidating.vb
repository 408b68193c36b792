' Validating handlers for a daily-report item's port, berthing-time, element-time and weather
' inputs turn field checks into entries in the parent frmVessel's MonitoringDailyReport list. Each
' handler first runs a shared validator that writes any field error to provErrEntry. It then reads
' that error back to add or remove a clsDRMonitoring keyed by a check number, the report header
' number and DRItemQueue, and refreshes the form with GetMonitoringData after each change. The
' flags _DRItemMAIsCompleted and _DRItemIsEdited, together with the item type in _DRIType, decide
' which checks run. Checks that honor a monitoring item's solved state put their warnings on
' provMessage, while required-value checks write to provErrEntry.
Imports DevExpress.XtraEditors

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handles the Berthed hour. Check 1224 tracks a malformed hour, and 2210 tracks a well-formed
    ''' Berthed time on an edited item that differs from txtMAFromUTC.
    ''' </summary>
    Private Sub txtMABerthed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMABerthed.Validating
        Dim txt As MaskedTextBox = CType(sender, MaskedTextBox)
        ' The validator's verdict is read back only through provErrEntry.GetError below, so this
        ' call must stay ahead of every GetError check in the handler.
        Call procValidateTxtHour(txt, e.Cancel)
        ' Monitoring items are kept in sync only while _DRItemMAIsCompleted is True. Before that,
        ' only the field error from procValidateTxtHour is set.
        If _DRItemMAIsCompleted = True Then
            ' Any non-empty error text counts as a failure. The monitoring item is identified by
            ' check number 1224 together with this control's DRItemQueue, and the header number
            ' comes from the parent form's DailyReport.
            If provErrEntry.GetError(txt) <> "" Then
                ' Me.ParentForm must be a frmVessel. Otherwise TryCast returns Nothing and the
                ' member access throws NullReferenceException.
                Dim monitor As New clsDRMonitoring(1224, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                ' A new clsDRMonitoring is built on each failed validation, so whether repeated
                ' failures leave one 1224 entry or several depends on AddIfNewMonitoringItem.
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                ' GetMonitoringData follows every add or remove, with True after an add and False
                ' after a remove. Keep that pairing when adding new checks.
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' The removal is issued on every passing validation, whether or not a 1224 item
                ' was ever added for this element.
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1224, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                ' The 2210 begin-time check runs only for an edited item, and only when the hour
                ' itself has no field error.
                If _DRItemIsEdited = True Then
                    ' A blank mask reads as "  :" rather than "", so both count as no entry. An
                    ' empty Berthed field clears 2210 instead of being compared.
                    If txt.Text <> "" And txt.Text <> "  :" Then
                        ' This is an exact text comparison with the element begin field, not a
                        ' time comparison, so any character difference counts as a mismatch.
                        If txt.Text <> txtMAFromUTC.Text Then
                            ' These flags are local and start False on each validation, so results
                            ' from an earlier run never carry over.
                            Dim bolMonitorExists As Boolean = False
                            Dim bolMonitorSolved As Boolean = False
                            ' Only the first 2210 item for this element is looked at. A solved
                            ' item suppresses the warning but stays in the list, and because it
                            ' exists it is not added again.
                            For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                ' And evaluates both sides, so MonitoringNumber and
                                ' DRElementNumber are both read for every item. Example: with
                                ' items (2210, queue 3) and (2210, queue 5) and a DRItemQueue of
                                ' 5, only the second matches.
                                If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2210 _
                               And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                                    ' Trace: an unsolved match gives exists True and solved False,
                                    ' so the warning is shown and nothing is added. A solved match
                                    ' gives True and True, so the warning is cleared and nothing
                                    ' is added.
                                    bolMonitorExists = True
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringSolved = True Then
                                        bolMonitorSolved = True
                                        Exit For
                                    Else
                                        bolMonitorSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' bolMonitorSolved stays False when no item exists, so a new mismatch
                            ' always shows the warning.
                            If bolMonitorSolved = False Then
                                ' The warning goes to provMessage rather than provErrEntry, and
                                ' e.Cancel is not touched here, so focus can still leave the field
                                ' while the mismatch stands.
                                Me.provMessage.SetError(txt, "Berthed time (LT) - different than element begin time")
                            Else
                                Me.provMessage.SetError(txt, "")
                            End If
                            ' A new item is added only when none exists. An existing item, solved
                            ' or not, is left as it is.
                            If bolMonitorExists = False Then
                                ' Only this branch creates a 2210 item, and the header number is
                                ' read from the parent form at the moment of validation.
                                Dim monitor As New clsDRMonitoring(2210, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' With matching texts, the loop looks for this element's 2210 item so
                            ' that it can be withdrawn.
                            For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2210 _
                                    And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                                    ' A new item is only dropped from the list. An item that is
                                    ' not new first gets UpdateDelete(False, "") and is then
                                    ' removed.
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).IsNew = True Then
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2210, Me.DRItemQueue)
                                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        ' UpdateDelete runs on Item(i) before the removal because,
                                        ' once RemoveMonitoringItem has run, index i may no longer
                                        ' point at the same item.
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(i).UpdateDelete(False, "")
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2210, Me.DRItemQueue)
                                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    ' provMessage is cleared only inside a match, so a 2210
                                    ' warning left on the field without a matching list entry
                                    ' stays visible.
                                    Me.provMessage.SetError(txt, "")
                                    Exit For
                                End If
                            Next
                            Exit Sub
                        End If
                    Else
                        ' An empty or blank-mask entry has no mismatch to report. Any 2210 item
                        ' for this element is cleared the same way as when the times match.
                        For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                            If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2210 _
                                    And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                                If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).IsNew = True Then
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2210, Me.DRItemQueue)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(i).UpdateDelete(False, "")
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2210, Me.DRItemQueue)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                Me.provMessage.SetError(txt, "")
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same flow as txtMABerthed_Validating. It uses 1226 for the field error and
    ''' 2211 for a mismatch against txtMAToUTC, the element end time.
    ''' </summary>
    Private Sub txtMAUnberthed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMAUnberthed.Validating
        Dim txt As MaskedTextBox = CType(sender, MaskedTextBox)
        Call procValidateTxtHour(txt, e.Cancel)
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                Dim monitor As New clsDRMonitoring(1226, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                ' Clearing 1226 happens before the 2211 check, so a valid hour still has its
                ' field-error item removed even when the mismatch check then adds 2211.
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1226, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)

                If _DRItemIsEdited = True Then
                    If txt.Text <> "" And txt.Text <> "  :" Then
                        ' Example: an Unberthed value of "18:30" against a txtMAToUTC of "18:30"
                        ' takes the match branch and withdraws 2211. A value of "18:45" against
                        ' "18:30" takes the mismatch branch.
                        If txt.Text <> txtMAToUTC.Text Then
                            Dim bolMonitorExists As Boolean = False
                            Dim bolMonitorSolved As Boolean = False
                            For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2211 _
                               And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                                    bolMonitorExists = True
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringSolved = True Then
                                        bolMonitorSolved = True
                                        Exit For
                                    Else
                                        bolMonitorSolved = False
                                        Exit For
                                    End If
                                End If
                            Next
                            ' The loop stops at the first 2211 entry for this element, so a solved
                            ' entry earlier in the list hides the warning even when a later
                            ' unsolved one exists.
                            If bolMonitorSolved = False Then
                                Me.provMessage.SetError(txt, "Unberthed time (LT) - different than element end time")
                            Else
                                Me.provMessage.SetError(txt, "")
                            End If
                            ' Once any 2211 item exists for this element, including a solved one,
                            ' later mismatches add nothing new.
                            If bolMonitorExists = False Then
                                Dim monitor As New clsDRMonitoring(2211, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2211 _
                                    And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).IsNew = True Then
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2211, Me.DRItemQueue)
                                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        ' A persisted item gets UpdateDelete before removal, as in
                                        ' the Berthed handler, so that index i is still valid when
                                        ' it is called.
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(i).UpdateDelete(False, "")
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2211, Me.DRItemQueue)
                                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    Me.provMessage.SetError(txt, "")
                                    Exit For
                                End If
                            Next
                            Exit Sub
                        End If
                    Else
                        ' An empty or blank-mask Unberthed entry withdraws this element's 2211
                        ' item, using the same new-or-persisted split as the matching-times
                        ' branch.
                        For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                            If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2211 _
                                    And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                                If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).IsNew = True Then
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2211, Me.DRItemQueue)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(i).UpdateDelete(False, "")
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2211, Me.DRItemQueue)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                Me.provMessage.SetError(txt, "")
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only 1205 is kept in sync here. The Berthed 2210 comparison reads txtMAFromUTC but re-runs
    ''' only when txtMABerthed itself validates, so editing this field leaves any existing 2210 item
    ''' and warning as they were.
    ''' </summary>
    Private Sub txtMAFromUTC_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtMAFromUTC.Validating
        Dim txt As MaskedTextBox = CType(sender, MaskedTextBox)

        ' This uses the NoEmpty variant, whereas Berthed and Unberthed use procValidateTxtHour. An
        ' error here adds 1205.
        Call procValidateTxtHourNoEmpty(txt, e.Cancel)
        ' No _DRItemIsEdited branch follows, so 1205 depends only on the completion flag and the
        ' validator's result.
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                Dim monitor As New clsDRMonitoring(1205, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1205, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the end-time counterpart, using 1206. Changing this field does not re-check
    ''' Unberthed against it, so 2211 is updated only from txtMAUnberthed_Validating.
    ''' </summary>
    Private Sub txtMAToUTC_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtMAToUTC.Validating
        Dim txt As MaskedTextBox = CType(sender, MaskedTextBox)
        Call procValidateTxtHourNoEmpty(txt, e.Cancel)
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                Dim monitor As New clsDRMonitoring(1206, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1206, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the field error is set here, and no monitoring item is tied to the anchor operation.
    ''' </summary>
    Private Sub cmbMAAnchorOperation_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMAAnchorOperation.Validating
        Dim txt As ComboBox = CType(sender, ComboBox)
        Call procValidateCmbNoEmpty(txt, e.Cancel)
    End Sub

    ''' <summary>
    ''' This runs whether or not _DRItemMAIsCompleted is set, unlike the time and weather handlers.
    ''' </summary>
    Private Sub cmbMAPortsLocal_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMAPortsLocal.Validating
        ' This control is a DevExpress LookUpEdit, unlike the other combos here, so it goes
        ' through procValidateCmbNoEmptyDX instead of procValidateCmbNoEmpty.
        Dim txt As LookUpEdit = CType(sender, LookUpEdit)

        Call procValidateCmbNoEmptyDX(txt, e.Cancel)

        ' Monitoring number 1228 with this DRItemQueue is also added and removed by
        ' cmbMANextPort_Validating. A valid entry in either combo removes the item the other one
        ' added.
        If provErrEntry.GetError(txt) <> "" Then
            Dim monitor As New clsDRMonitoring(1228, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1228, Me.DRItemQueue)
            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        ' SetError below overwrites the error procValidateCmbNoEmptyDX set. The 1228 check above
        ' must therefore read GetError before this block runs.
        If _DRItemIsEdited = True Then
            ' _DRIType is compared as exact text, so only the value "Port" enables the 1229 check.
            If _DRIType = "Port" Then
                ' For a Port item, "-none-" counts as missing just like an empty selection and
                ' raises 1229.
                If txt.Text = "-none-" Or txt.Text = "" Then
                    ' Example: on an edited Port item, choosing "-none-" adds 1229 and shows "Port
                    ' name - required". Choosing a named port removes 1229 and clears the field
                    ' error.
                    Dim monitor As New clsDRMonitoring(1229, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    ' This error is written after the validator has already set e.Cancel, so it
                    ' marks the field without stopping focus from leaving it.
                    provErrEntry.SetError(txt, "Port name - required")
                Else
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1229, Me.DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    provErrEntry.SetError(txt, "")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 1228 follows the validator's verdict. For Port items, 2214 flags a next port that is blank
    ''' or "-none-".
    ''' </summary>
    Private Sub cmbMANextPort_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMANextPort.Validating
        Dim txt As ComboBox = CType(sender, ComboBox)
        ' These are not initialized here, so Visual Basic starts them as False, and the Port
        ' branch resets both before the search anyway.
        Dim bolMonitorExists As Boolean
        Dim bolMonitorSolved As Boolean
        ' The result of procValidateCmbNoEmpty decides between adding and removing 1228 right
        ' below.
        Call procValidateCmbNoEmpty(txt, e.Cancel)

        ' A required-field error ends the handler here. The 2214 next-port check below never runs
        ' while 1228 is open for this element.
        If provErrEntry.GetError(txt) <> "" Then
            Dim monitor As New clsDRMonitoring(1228, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ' Returning here also skips the 2214 branch, so any 2214 item and provMessage warning
            ' already on this element stay as they are until the field passes validation again.
            Exit Sub
        Else
            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1228, Me.DRItemQueue)
            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        ' This check applies to Port items whether or not the item is edited or completed.
        ' "-none-" also raises 2214 here, following the same exists and solved rules as the 2210
        ' check in txtMABerthed_Validating.
        If _DRIType = "Port" Then
            If txt.Text = "-none-" Or txt.Text = "" Then
                bolMonitorExists = False
                bolMonitorSolved = False
                ' Example: an existing unsolved 2214 entry for this queue keeps the warning and
                ' adds nothing. A solved one clears provMessage. No entry at all shows the warning
                ' and adds a new 2214 item.
                For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2214 _
                   And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                        bolMonitorExists = True
                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringSolved = True Then
                            bolMonitorSolved = True
                            Exit For
                        Else
                            bolMonitorSolved = False
                            Exit For
                        End If
                    End If
                Next
                If bolMonitorSolved = False Then
                    Me.provMessage.SetError(txt, "Next port name – required or -none- if unknown")
                Else
                    Me.provMessage.SetError(txt, "")
                End If
                If bolMonitorExists = False Then
                    Dim monitor As New clsDRMonitoring(2214, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                End If
            Else
                ' A real port name withdraws this element's 2214 item. A new item is dropped
                ' directly, and a persisted one gets UpdateDelete before removal.
                For i As Integer = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).MonitoringNumber = 2214 _
                   And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).DRElementNumber = Me.DRItemQueue Then
                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Item(i).IsNew = True Then
                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2214, Me.DRItemQueue)
                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        Else
                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(i).UpdateDelete(False, "")
                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2214, Me.DRItemQueue)
                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        End If
                        ' As in the Berthed handler, provMessage is cleared only when a 2214 entry
                        ' was found for this element.
                        Me.provMessage.SetError(txt, "")
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' 1210 reflects the validator's result on a completed item, and 1211 adds a stricter check for
    ''' edited Sea and Manouvering items.
    ''' </summary>
    Private Sub cmbMAWeatherGeneral_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMAWeatherGeneral.Validating
        Dim txt As ComboBox = CType(sender, ComboBox)

        Call procValidateCmbNoEmpty(txt, e.Cancel)
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                ' 1210 applies to every item type, whereas the 1211 check below is limited to Sea
                ' and Manouvering.
                Dim monitor As New clsDRMonitoring(1210, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1210, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If

            If _DRItemIsEdited = True Then
                ' _DRIType must equal "Sea" or "Manouvering" exactly, with this spelling, for 1211
                ' to be raised or cleared.
                If _DRIType = "Sea" Or _DRIType = "Manouvering" Then
                    ' A "-" entry counts as missing just like an empty one. The requirement
                    ' applies only to Sea and Manouvering items, and other types never raise or
                    ' clear 1211.
                    If txt.Text = "-" Or txt.Text = "" Then
                        ' Example: on an edited Sea item with "-" selected, 1211 is added and the
                        ' field shows "Weather general – required". Any other value removes 1211
                        ' and clears provErrEntry.
                        Dim monitor As New clsDRMonitoring(1211, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        provErrEntry.SetError(txt, "Weather general – required")
                    Else
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1211, Me.DRItemQueue)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        ' This overwrites whatever field error procValidateCmbNoEmpty set earlier
                        ' in this run, in the same way as the port combo's block.
                        provErrEntry.SetError(txt, "")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 1212 follows the validator and 1213 the Sea and Manouvering requirement. This combo's text
    ''' also decides the "VA" exemption in cmbMAWindForce_Validating.
    ''' </summary>
    Private Sub cmbMAWindDirection_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMAWindDirection.Validating
        Dim txt As ComboBox = CType(sender, ComboBox)
        Call procValidateCmbNoEmpty(txt, e.Cancel)
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                Dim monitor As New clsDRMonitoring(1212, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1212, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If

            If _DRItemIsEdited = True Then
                If _DRIType = "Sea" Or _DRIType = "Manouvering" Then
                    If txt.Text = "-" Or txt.Text = "" Then
                        ' Example: an edited Manouvering item with an empty direction adds 1213
                        ' and shows "Wind direction – required".
                        Dim monitor As New clsDRMonitoring(1213, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        provErrEntry.SetError(txt, "Wind direction – required")
                    Else
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1213, Me.DRItemQueue)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        provErrEntry.SetError(txt, "")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 1214 follows the validator and 1215 the Sea and Manouvering requirement, and here "0" also
    ''' counts as missing.
    ''' </summary>
    Private Sub cmbMAWindForce_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMAWindForce.Validating
        Dim txt As ComboBox = CType(sender, ComboBox)
        Call procValidateCmbNoEmpty(txt, e.Cancel)
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                Dim monitor As New clsDRMonitoring(1214, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1214, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If

            If _DRItemIsEdited = True Then
                If _DRIType = "Sea" Or _DRIType = "Manouvering" Then
                    ' A force of "0" counts as missing unless the wind direction is "VA". The
                    ' check reads cmbMAWindDirection's current text, so changing the direction
                    ' afterwards does not re-run it.
                    If (txt.Text = "0" Or txt.Text = "") And cmbMAWindDirection.Text <> "VA" Then
                        ' Example: a force of "0" with direction "N" adds 1215 and sets "Wind
                        ' force – required". A force of "0" with direction "VA" takes the else
                        ' branch, which removes 1215 and clears the field error.
                        Dim monitor As New clsDRMonitoring(1215, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        provErrEntry.SetError(txt, "Wind force – required")
                    Else
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1215, Me.DRItemQueue)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        provErrEntry.SetError(txt, "")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 1216 follows the validator. 1217 requires a hull direction on edited Sea and Manouvering
    ''' items unless the sea state reads "0".
    ''' </summary>
    Private Sub cmbMAHullDirection_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMAHullDirection.Validating
        Dim txt As ComboBox = CType(sender, ComboBox)
        Call procValidateCmbNoEmpty(txt, e.Cancel)
        If _DRItemMAIsCompleted = True Then
            If provErrEntry.GetError(txt) <> "" Then
                Dim monitor As New clsDRMonitoring(1216, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1216, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If

            If _DRItemIsEdited = True Then
                If _DRIType = "Sea" Or _DRIType = "Manouvering" Then
                    ' A missing hull direction is accepted when the sea state is "0". As with wind
                    ' force, a later sea-state change does not re-run this check.
                    If (txt.Text = "-" Or txt.Text = "") And cmbMASeaState.Text <> "0" Then
                        ' Example: a hull value of "-" with sea state "3" adds 1217 and sets "Hull
                        ' relative direction – required". The same hull value with sea state "0"
                        ' removes 1217 and clears the field error.
                        Dim monitor As New clsDRMonitoring(1217, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", Me._DRDatabaseConnectionString)
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monitor)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        provErrEntry.SetError(txt, "Hull relative direction – required")
                    Else
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1217, Me.DRItemQueue)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        provErrEntry.SetError(txt, "")
                    End If
                End If
            End If
        End If
    End Sub

End Class
