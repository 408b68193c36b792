' Validates the time-zone and sea-state combo boxes of a daily-report item control and limits
' which keys a group of text boxes accept. Both validators first run procValidateCmbNoEmpty, then
' read the message left in provErrEntry to add or remove entries in the parent frmVessel's
' MonitoringDailyReport. GetMonitoringData is called after each change, with True as second
' argument after an add and False after a removal. The time-zone validator compares the chosen
' zone with the zone of the preceding report item and keeps monitoring entry 2201 for this item in
' step with that comparison, while the sea-state validator acts only once _DRItemMAIsCompleted is
' set.
Imports DevExpress.XtraEditors.Controls
Imports System.Globalization.CultureInfo
Imports Newtonsoft.Json
Imports DevExpress.Office.History

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

#Region "MA Time Zone"
    ''' <summary>
    ''' Runs on leaving the time-zone combo; every branch works through the parent form, so the
    ''' control must be hosted on a frmVessel when this fires.
    ''' </summary>
    Private Sub cmbMATimeZone_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMATimeZone.Validating
        Dim cmb As ComboBox = sender

        ' The empty-value check runs first because the branch below decides from the error text it
        ' leaves in provErrEntry, not from the combo text itself.
        procValidateCmbNoEmpty(cmb, e.Cancel)

        ' A non-empty error means the empty check failed, so monitoring entry 1207 is raised for
        ' this item; otherwise any 1207 entry for this item's DRItemQueue is withdrawn.
        If provErrEntry.GetError(cmb) <> "" Then
            ' AddIfNewMonitoringItem is used so repeated validation of the same empty combo does
            ' not stack duplicate 1207 entries.
            Dim _newMI As New clsDRMonitoring(1207, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(_newMI)
            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1207, DRItemQueue)
            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        ' The zone comparison only runs for edited items with a chosen zone, since CInt is applied
        ' to the combo text further down.
        If _DRItemIsEdited AndAlso cmb.Text <> "" Then
            ' When the header Count is not 1, item 1 is compared with the last item of DRItemsLast
            ' and later items with their predecessor in DRItems; when Count is 1, only items after
            ' the first have a predecessor to compare with.
            If TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count <> 1 Then
                ' The first item of this report has no predecessor in DRItems, so it is compared
                ' with the final item held in DRItemsLast instead.
                If Me.DRItemQueue = 1 Then
                    ' With an empty DRItemsLast there is nothing to compare, so the code falls to
                    ' the cleanup branch that withdraws any 2201 entry for this item.
                    If TryCast(Me.ParentForm, frmVessel).DailyReport.DRItemsLast.DRItemsCollection.Count <> 0 Then
                        ' Example: last stored TimeZone 2 and combo text "3" differ, so the item
                        ' is flagged; text "2" matches and sends control to the cleanup loop
                        ' instead.
                        If TryCast(Me.ParentForm, frmVessel).DailyReport.DRItemsLast.DRItemsCollection.Last.Value.TimeZone <> CInt(cmb.Text) Then
                            Dim _createNewMonitoring As Boolean = False
                            Dim _monitoringSolved As Boolean = False
                            ' Scans for an existing 2201 entry for this item; the flag named
                            ' _createNewMonitoring becomes True once one is found, and a new entry
                            ' is added below only while it stays False.
                            For x As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).DRElementNumber = Me.DRItemQueue Then
                                    _createNewMonitoring = True
                                    If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).MonitoringSolved = True Then
                                        _monitoringSolved = True
                                    Else
                                        _monitoringSolved = False
                                    End If
                                    Exit For
                                End If
                            Next

                            ' With no existing entry, or one not yet marked solved, the "Time zone
                            ' - changed" message is shown through provMessage; a solved entry
                            ' clears it, so an accepted change stops being reported.
                            If _monitoringSolved = False Then
                                provMessage.SetError(cmb, "Time zone - changed")
                            Else
                                provMessage.SetError(cmb, "")
                            End If

                            ' Only creates the 2201 entry when the scan found none, keeping one
                            ' entry per item even when validation fires repeatedly.
                            If _createNewMonitoring = False Then
                                Dim _newMI As New clsDRMonitoring(2201, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(_newMI)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' The zone now matches the previous item, so any 2201 entry for this
                            ' item is withdrawn and its message cleared.
                            For x As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).DRElementNumber = Me.DRItemQueue Then
                                    ' Entries flagged IsNew are only dropped from the list; other
                                    ' entries first get UpdateDelete(False, "") and are then
                                    ' removed.
                                    If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).IsNew = True Then
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).UpdateDelete(False, "")
                                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    provMessage.SetError(cmb, "")
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' Reached when DRItemsLast has no items; the same cleanup as for a
                        ' matching zone runs, clearing a 2201 entry left from an earlier
                        ' comparison.
                        For x As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).DRElementNumber = Me.DRItemQueue Then
                                If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).IsNew = True Then
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(x).UpdateDelete(False, "")
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                provMessage.SetError(cmb, "")
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' For later items the predecessor is looked up in the current DRItems
                    ' collection by position rather than by key.
                    For x As Integer = 0 To TryCast(Me.ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.Count - 1
                        ' Matches the item whose Count is one less than this item's queue;
                        ' example: DRItemQueue 3 pairs with the entry whose Count is 2.
                        If TryCast(Me.ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(x).Value.Count + 1 = Me.DRItemQueue Then
                            If TryCast(Me.ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(x).Value.TimeZone <> CInt(cmb.Text) Then
                                Dim _createNewMonitoring As Boolean = False
                                Dim _monitoringSolved As Boolean = False
                                For y As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).DRElementNumber = Me.DRItemQueue Then
                                        _createNewMonitoring = True
                                        If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringSolved = True Then
                                            _monitoringSolved = True
                                        Else
                                            _monitoringSolved = False
                                        End If
                                        Exit For
                                    End If
                                Next

                                If _monitoringSolved = False Then
                                    provMessage.SetError(cmb, "Time zone - changed")
                                Else
                                    provMessage.SetError(cmb, "")
                                End If

                                If _createNewMonitoring = False Then
                                    Dim _newMI As New clsDRMonitoring(2201, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(_newMI)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else
                                For y As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).DRElementNumber = Me.DRItemQueue Then
                                        If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).IsNew = True Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        End If
                                        provMessage.SetError(cmb, "")
                                        Exit For
                                    End If
                                Next
                            End If
                            ' Leaves the search after the first matching predecessor, so only one
                            ' comparison and at most one 2201 change happen per validation.
                            Exit For
                        End If
                    Next
                End If
            Else
                ' Same predecessor comparison as above, applied when the header Count is 1; item 1
                ' skips it and only has its 2201 entry cleared.
                If Me.DRItemQueue > 1 Then
                    For x As Integer = 0 To TryCast(Me.ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.Count - 1
                        If TryCast(Me.ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(x).Value.Count + 1 = Me.DRItemQueue Then
                            If TryCast(Me.ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(x).Value.TimeZone <> CInt(cmb.Text) Then
                                Dim _createNewMonitoring As Boolean = False
                                Dim _monitoringSolved As Boolean = False
                                For y As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).DRElementNumber = Me.DRItemQueue Then
                                        _createNewMonitoring = True
                                        If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringSolved = True Then
                                            _monitoringSolved = True
                                        Else
                                            _monitoringSolved = False
                                        End If
                                        Exit For
                                    End If
                                Next

                                If _monitoringSolved = False Then
                                    provMessage.SetError(cmb, "Time zone - changed")
                                Else
                                    provMessage.SetError(cmb, "")
                                End If

                                If _createNewMonitoring = False Then
                                    Dim _newMI As New clsDRMonitoring(2201, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(_newMI)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else
                                For y As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                    If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).DRElementNumber = Me.DRItemQueue Then
                                        If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).IsNew = True Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                        End If
                                        provMessage.SetError(cmb, "")
                                        Exit For
                                    End If
                                Next
                            End If
                            Exit For
                        End If
                    Next
                Else
                    ' Item 1 has nothing to compare with here, so any 2201 entry raised for it
                    ' earlier is withdrawn and the message cleared.
                    For y As Integer = 0 To TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                        If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).MonitoringNumber = 2201 And TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).DRElementNumber = Me.DRItemQueue Then
                            If TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).IsNew = True Then
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            Else
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(y).UpdateDelete(False, "")
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2201, DRItemQueue)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                            End If
                            provMessage.SetError(cmb, "")
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
    End Sub
#End Region

#Region "MA Sea state"
    ''' <summary>
    ''' Runs on leaving the sea-state combo; nothing beyond the empty check happens until the item's
    ''' MA part is marked completed.
    ''' </summary>
    Private Sub cmbMASeaState_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbMASeaState.Validating
        Dim cmb As ComboBox = sender

        ' The empty check must run before the provErrEntry read below, which decides whether entry
        ' 1218 is raised or withdrawn.
        procValidateCmbNoEmpty(cmb, e.Cancel)

        ' Gating on _DRItemMAIsCompleted leaves incomplete items free of sea-state monitoring
        ' entries even when the combo is empty.
        If Me._DRItemMAIsCompleted Then
            If provErrEntry.GetError(cmb) <> "" Then
                Dim _newMI As New clsDRMonitoring(1218, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(_newMI)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1218, Me.DRItemQueue)
                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            End If

            ' The wind-dependent rule applies only to edited items of type "Sea" or "Manouvering";
            ' other types keep whatever 1219 state they already have.
            If Me._DRItemIsEdited Then
                If Me._DRIType = "Sea" Or Me._DRIType = "Manouvering" Then
                    ' A calm or missing sea state is rejected when wind force is 3 or more;
                    ' example: wind "4" with sea state "0" raises 1219, while wind "2" or an empty
                    ' wind box withdraws it.
                    If (cmb.Text = "0" Or cmb.Text = "") AndAlso Me.cmbMAWindForce.Text <> "" AndAlso CType(Me.cmbMAWindForce.Text, Integer) >= 3 Then
                        Dim _newMI As New clsDRMonitoring(1219, TryCast(Me.ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(_newMI)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        ' This message overwrites the one set by the empty check, so provErrEntry
                        ' shows the wind-related reason; the else branch clears it once the rule
                        ' is met.
                        provErrEntry.SetError(cmb, "Sea state - required")
                    Else
                        TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1219, Me.DRItemQueue)
                        TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        provErrEntry.SetError(cmb, "")
                    End If
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Shared by the count and day-number boxes; accepts digits and control keys such as Backspace,
    ''' so whole numbers can be typed and edited.
    ''' </summary>
    Private Sub txtDigitsOnlyKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMATugsNo.KeyPress, txtMAPilotsNo.KeyPress, txtMAChartererVoyageDayNo.KeyPress, txtMAOwnerVoyageDayNo.KeyPress

        ' Setting Handled drops the key before it reaches the text box; example: "a" or "." is
        ' discarded, "7" and Backspace pass.
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by draft, distance and cargo-related boxes that need decimal values; it filters
    ''' keystrokes only, so pasted text is not checked here.
    ''' </summary>
    Private Sub txtNumericalKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMADraftAFT.KeyPress, txtMADraftFWD.KeyPress, txtMADistanceNextPort.KeyPress, txtMADistance.KeyPress, txtCOTotalCargoOnBoard.KeyPress, txtCOGarbage.KeyPress, txtCOWaterDensity.KeyPress, txtCOFWOnBoard.KeyPress, txtCOFreeVolume.KeyPress, txtCOFreeDWT.KeyPress, txtCODWTCarried.KeyPress, txtCODraftFWD.KeyPress, txtCODraftAFT.KeyPress, txtCOFW.KeyPress

        ' Punctuation is let through in addition to digits so a decimal separator can be typed;
        ' Char.IsPunctuation also admits characters such as "-" and ",", so any parsing of these
        ' boxes has to cope with them.
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) And Not Char.IsPunctuation(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
