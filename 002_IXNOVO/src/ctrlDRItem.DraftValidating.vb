' Validating handlers for the free volume and forward/aft draft text boxes of one daily report
' item, in two groups: the CO boxes, whose rules apply only to "Port" reports, and the MA boxes,
' whose rules apply to any other report type. Each handler first runs a numeric check on its box.
' Once the matching completed flag is set, it keeps the parent frmVessel's MonitoringDailyReport
' list in step: it adds a monitoring item for this item's DRItemQueue when provErrEntry shows an
' error, and removes it when there is none. For edited items it then tests the value against a
' rule, adding or withdrawing a further monitoring item and a provMessage warning. Every handler
' casts ParentForm to frmVessel, so the control has to be hosted on that form.
Imports System.ComponentModel

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

    ''Daily Report Type [Port, Sea]

    ''Item edited flag [True - edited, False - no changes]

    ''MA Item completed

    ''CO Item completed

    ''Daily Report DB Connection string 

#Region "Methods"
    ''' <summary>
    ''' Runs the numeric check, then, once the CO part is completed, raises or clears monitoring
    ''' 1423 from the entry error. For edited Port items of a vessel whose status has
    ''' IsStandardFreeVolume, it also warns on a zero value through monitoring 2404. Example: text
    ''' "0" with no 2404 entry yet sets the provMessage warning and adds a new 2404 item; text "15"
    ''' withdraws any 2404 item and clears the warning.
    ''' </summary>
    Private Sub txtCOFreeVolume_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtCOFreeVolume.Validating
        ' This handler is attached only to txtCOFreeVolume, so sender is always that TextBox.
        Dim mySender As TextBox = sender
        ' Nothing below touches e.Cancel, so whether focus is held in the box depends only on this
        ' check.
        procValidateTxtNumber(mySender, e.Cancel)
        With Me
            ' Until the CO part is marked completed, only the numeric check runs and the
            ' monitoring list is left alone.
            If ._DRItemCOIsCompleted Then
                ' While the entry is invalid, each validation goes through AddIfNewMonitoringItem
                ' for 1423, and the zero rule is not evaluated.
                If provErrEntry.GetError(mySender) <> "" Then
                    ' The monitoring item is keyed by the report header number and DRItemQueue.
                    ' Every CO handler passes "Starszy Oficer" and the connection string held by
                    ' this control.
                    Dim myMonitoringItem = New clsDRMonitoring(1423, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                Else
                    ' A valid entry withdraws 1423 for this DRItemQueue before the zero rule runs,
                    ' so an earlier entry error does not outlive the correction.
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1423, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    'Free DWT [t] - required or 0 type :"FREE_VOL" , ."_DRItemIsEdited" field
                    If (TryCast(Me.ParentForm, frmVessel)).Vessel.VesselStatus.IsStandardFreeVolume AndAlso ._DRItemIsEdited AndAlso ._DRIType = "Port" Then
                        ' IsNumeric guards the CSng conversion. A non-numeric text skips the rule
                        ' and leaves any 2404 item and warning as they were.
                        If IsNumeric(mySender.Text) Then
                            If CSng(mySender.Text) = 0 Then
                                ' bolisWarning records whether a 2404 item already exists for this
                                ' DRItemQueue, and bolisSolved whether that item is marked solved.
                                ' Both stay False when none exists.
                                Dim bolisWarning As Boolean = False
                                Dim bolisSolved As Boolean = False
                                ' The scan stops at the first 2404 item for this DRItemQueue, so
                                ' only that item's MonitoringSolved counts if several match.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2404 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        bolisWarning = True
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringSolved = True Then
                                            bolisSolved = True
                                            Exit For
                                        Else
                                            bolisSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' A 2404 item marked solved suppresses the warning text. An
                                ' unsolved or absent item shows the warning.
                                If Not bolisSolved Then
                                    provMessage.SetError(mySender, "Free DWT [t] – required or 0")
                                Else
                                    provMessage.SetError(mySender, "")
                                End If
                                ' A new 2404 item is created only when the scan found none, so an
                                ' existing item, solved or not, is kept unchanged.
                                If Not bolisWarning Then
                                    Dim myMonitoringItem = New clsDRMonitoring(2404, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else ' DWT is NOT 0
                                ' A non-zero value withdraws the 2404 item for this DRItemQueue.
                                ' An item with IsNew set is only taken off the list; any other
                                ' item first gets UpdateDelete(False, ""). Exit For is required
                                ' because removal shrinks the list while the loop's upper bound
                                ' stays fixed.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2404 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).IsNew Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2404, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(n).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2404, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' The warning is cleared whether or not a 2404 item was found.
                                provMessage.SetError(mySender, "")
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Range-checks the CO aft draft and raises or clears monitoring 1425 from the entry error. On
    ''' edited Port items it also compares the value with txtCODraftFWD, raising 2401 when aft is
    ''' below forward, and treats a zero aft draft as missing, raising 1426 plus an entry error.
    ''' txtCODraftFWD_Validating mirrors the comparison, so both boxes share one 2401 item per
    ''' DRItemQueue.
    ''' </summary>
    Private Sub txtCODraftAFT_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCODraftAFT.Validating
        Dim mySender As TextBox = sender
        ' The bounds are passed as the strings "0" and "12". The monitoring decision below is
        ' taken from whatever error provErrEntry holds for the box after this check.
        procValidateTxtNumericInRange(mySender, e.Cancel, "0", "12")
        With Me
            If ._DRItemCOIsCompleted Then
                If provErrEntry.GetError(mySender) <> "" Then
                    Dim myMonitoringItem = New clsDRMonitoring(1425, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    ' An entry error here also clears this box's provMessage warning, so only the
                    ' entry error is shown.
                    provMessage.SetError(mySender, "")
                Else
                    ' Both 1425 and 1426 are removed first. 1426 is added back further down only
                    ' for an edited Port item with a zero value, so a change of type or edit state
                    ' cannot leave a stale 1426.
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1425, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1426, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    ' Only edited Port items get the comparison and the zero check. For other
                    ' report types the MA draft boxes carry the comparison in their own handlers.
                    If ._DRItemIsEdited AndAlso ._DRIType = "Port" Then 'Port DR
                        ' If either box is empty or non-numeric, the comparison is skipped and any
                        ' 2401 state is left as it was.
                        If IsNumeric(mySender.Text) And IsNumeric(txtCODraftFWD.Text) Then
                            ' Example: aft 5.2 and forward 5.6 gives 5.2 < 5.6, so the pair is
                            ' flagged. Equal drafts such as 5.4 and 5.4 fall to the else branch
                            ' and clear the flag.
                            If CSng(mySender.Text) < CSng(txtCODraftFWD.Text) Then
                                Dim bolisWarning As Boolean = False
                                Dim bolisSolved As Boolean = False
                                ' Same first-match scan as for 2404, here for the shared 2401
                                ' number.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        bolisWarning = True
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringSolved = True Then
                                            bolisSolved = True
                                            Exit For
                                        Else
                                            bolisSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' The rule concerns the pair, so the warning goes on both draft
                                ' boxes. A 2401 item marked solved clears both instead.
                                If Not bolisSolved Then
                                    provMessage.SetError(mySender, "Draft FWD greater than draft AFT")
                                    provMessage.SetError(txtCODraftFWD, "Draft FWD greater than draft AFT")
                                Else
                                    provMessage.SetError(mySender, "")
                                    provMessage.SetError(txtCODraftFWD, "")
                                End If
                                ' The forward draft handler checks the same number and
                                ' DRItemQueue. Whichever box is validated first creates the item,
                                ' and the other finds it.
                                If Not bolisWarning Then
                                    Dim myMonitoringItem = New clsDRMonitoring(2401, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else ' Draft FWD is NOT GREATER than Draft AFT
                                ' The drafts are now in order, so the shared 2401 item is
                                ' withdrawn. New items only leave the list; others get
                                ' UpdateDelete(False, "") first. Exit For is needed because the
                                ' list shrinks while the upper bound stays fixed.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).IsNew Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(n).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' Both warnings are cleared, including one the forward draft
                                ' handler may have set on this box's partner.
                                provMessage.SetError(mySender, "")
                                provMessage.SetError(txtCODraftFWD, "")
                            End If
                        End If
                        'Draft AFT [m] – required 1426 
                        If IsNumeric(mySender.Text) Then
                            ' A zero aft draft is treated as not entered, so 1426 is added and an
                            ' entry error is set. Example: aft 0 with forward 4.0 first takes the
                            ' comparison branch (0 < 4.0 raises 2401) and then also raises 1426.
                            If CSng(mySender.Text) = 0 Then '# required
                                Dim myMonitoringItem = New clsDRMonitoring(1426, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                ' This exact text, dash included, is what a later non-zero value
                                ' looks for before clearing it.
                                provErrEntry.SetError(mySender, "AFT draft [m] – required")
                            Else 'value <> 0
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1426, .DRItemQueue)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                ' The error is cleared only when it is this handler's own required
                                ' message, so any other text on provErrEntry stays.
                                If provErrEntry.GetError(mySender) = "AFT draft [m] – required" Then provErrEntry.SetError(mySender, "")
                            End If
                        End If
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Mirror of the aft handler for the CO forward box. Entry errors map to monitoring 1427, and a
    ''' zero forward draft on edited Port items maps to 1428. The comparison is reversed (forward
    ''' above aft) but feeds the same 2401 item and warning text.
    ''' </summary>
    Private Sub txtCODraftFWD_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtCODraftFWD.Validating
        Dim mySender As TextBox = sender
        ' Uses the same "0" to "12" bounds as the aft box, so both sides of the comparison pass
        ' the same check.
        procValidateTxtNumericInRange(mySender, e.Cancel, "0", "12")
        With Me
            If ._DRItemCOIsCompleted Then
                ' A failed entry raises 1427, and the comparison and zero checks are skipped until
                ' the value passes.
                If provErrEntry.GetError(mySender) <> "" Then
                    Dim myMonitoringItem = New clsDRMonitoring(1427, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                Else
                    ' 1428 is dropped together with 1427 and is re-added below only for an edited
                    ' Port item whose forward draft is zero.
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1427, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1428, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    If ._DRItemIsEdited AndAlso ._DRIType = "Port" Then
                        If IsNumeric(mySender.Text) And IsNumeric(txtCODraftAFT.Text) Then
                            ' forward > aft is the same condition as aft < forward in the aft
                            ' handler, so both boxes agree on when 2401 applies. Example: forward
                            ' 6.1 and aft 5.8 flags the pair; forward 5.8 and aft 5.8 clears it.
                            If CSng(mySender.Text) > CSng(txtCODraftAFT.Text) Then
                                Dim bolisWarning As Boolean = False
                                Dim bolisSolved As Boolean = False
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        bolisWarning = True
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringSolved = True Then
                                            bolisSolved = True
                                            Exit For
                                        Else
                                            bolisSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                If Not bolisSolved Then
                                    provMessage.SetError(mySender, "Draft FWD greater than draft AFT")
                                    provMessage.SetError(txtCODraftAFT, "Draft FWD greater than draft AFT")
                                Else
                                    provMessage.SetError(mySender, "")
                                    provMessage.SetError(txtCODraftAFT, "")
                                End If
                                If Not bolisWarning Then
                                    Dim myMonitoringItem = New clsDRMonitoring(2401, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else
                                ' The shared 2401 item is withdrawn with the same
                                ' new-versus-existing split as in the aft handler.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).IsNew Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(n).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' Clears the warning on both boxes, including one the aft handler
                                ' may have set on txtCODraftAFT.
                                provMessage.SetError(mySender, "")
                                provMessage.SetError(txtCODraftAFT, "")
                            End If
                        End If

                        'Draft FWD [m] – required (port) 1428
                        If IsNumeric(mySender.Text) Then
                            ' A zero forward draft is treated as missing. Example: forward 0 and
                            ' aft 3.0 first withdraw 2401 (0 > 3.0 is false) and then raise 1428
                            ' with an entry error.
                            If CSng(mySender.Text) = 0 Then
                                Dim myMonitoringItem = New clsDRMonitoring(1428, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Starszy Oficer", ._DRDatabaseConnectionString)
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                provErrEntry.SetError(mySender, "FWD draft [m] – required")
                            Else
                                TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1428, .DRItemQueue)
                                TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                ' Only the exact required message set above is cleared here.
                                If provErrEntry.GetError(mySender) = "FWD draft [m] – required" Then provErrEntry.SetError(mySender, "")
                            End If
                        End If
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Aft draft handler for the MA boxes, driven by the MA completed flag rather than the CO one.
    ''' Entry errors map to monitoring 1230. For edited items of any type other than "Port", it
    ''' compares the value with txtMADraftFWD using the same 2401 number and warning text as the CO
    ''' boxes, and passes "Kapitan" instead of "Starszy Oficer".
    ''' </summary>
    Private Sub txtMADraftAFT_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtMADraftAFT.Validating
        Dim mySender As TextBox = sender

        procValidateTxtNumericInRange(mySender, e.Cancel, "0", "12")
        With Me
            If ._DRItemMAIsCompleted Then
                If provErrEntry.GetError(mySender) <> "" Then
                    Dim myMonitoringItem = New clsDRMonitoring(1230, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Kapitan", ._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                    provMessage.SetError(mySender, "")
                Else
                    ' 1230 and 1231 are both removed on every valid entry. No zero check follows
                    ' in this handler, so nothing re-adds 1231 below.
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1230, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1231, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    ' Every report type other than "Port" is compared here, while the CO handlers
                    ' act only on "Port". For a given item type, only one of the two box pairs
                    ' feeds 2401.
                    If ._DRItemIsEdited AndAlso ._DRIType <> "Port" Then 'Sea DR
                        If IsNumeric(mySender.Text) And IsNumeric(txtMADraftFWD.Text) Then
                            ' Example: aft 7.0 and forward 7.3 flags the pair. Aft 7.3 and forward
                            ' 7.0 withdraws 2401 and clears both warnings.
                            If CSng(mySender.Text) < CSng(txtMADraftFWD.Text) Then
                                Dim bolisWarning As Boolean = False
                                Dim bolisSolved As Boolean = False
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        bolisWarning = True
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringSolved = True Then
                                            bolisSolved = True
                                            Exit For
                                        Else
                                            bolisSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' Warning placement and solved handling match the CO handlers,
                                ' using txtMADraftFWD as the partner box.
                                If Not bolisSolved Then
                                    provMessage.SetError(mySender, "Draft FWD greater than draft AFT")
                                    provMessage.SetError(txtMADraftFWD, "Draft FWD greater than draft AFT")
                                Else
                                    provMessage.SetError(mySender, "")
                                    provMessage.SetError(txtMADraftFWD, "")
                                End If
                                If Not bolisWarning Then
                                    Dim myMonitoringItem = New clsDRMonitoring(2401, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Kapitan", ._DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else ' Draft FWD is NOT GREATER than Draft AFT
                                ' The item number and DRItemQueue are shared, so this withdrawal
                                ' also removes a 2401 raised by the CO draft boxes for the same
                                ' item.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).IsNew Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(n).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        End If
                                    End If
                                Next
                                provMessage.SetError(mySender, "")
                                provMessage.SetError(txtMADraftFWD, "")
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Forward draft handler for the MA boxes, mirroring the MA aft handler. Entry errors map to
    ''' monitoring 1232, and the reversed comparison (forward above aft) drives the shared 2401
    ''' item. Like the MA aft handler, it has no zero check.
    ''' </summary>
    Private Sub txtMADraftFWD_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtMADraftFWD.Validating
        Dim mySender As TextBox = sender

        procValidateTxtNumericInRange(mySender, e.Cancel, "0", "12")
        With Me
            If ._DRItemMAIsCompleted Then
                ' A failed entry raises 1232 and skips the comparison. The provMessage warning on
                ' the box is left as it was.
                If provErrEntry.GetError(mySender) <> "" Then
                    Dim myMonitoringItem = New clsDRMonitoring(1232, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Kapitan", ._DRDatabaseConnectionString)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                Else
                    ' 1233 is removed together with 1232 on every valid entry.
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1232, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1233, .DRItemQueue)
                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                    If ._DRItemIsEdited AndAlso ._DRIType <> "Port" Then
                        If IsNumeric(mySender.Text) And IsNumeric(txtMADraftAFT.Text) Then
                            ' Example: forward 8.0 against aft 7.5 flags the pair and puts the
                            ' warning on both MA boxes.
                            If CSng(mySender.Text) > CSng(txtMADraftAFT.Text) Then
                                Dim bolisWarning As Boolean = False
                                Dim bolisSolved As Boolean = False
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        bolisWarning = True
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringSolved = True Then
                                            bolisSolved = True
                                            Exit For
                                        Else
                                            bolisSolved = False
                                            Exit For
                                        End If
                                    End If
                                Next
                                If Not bolisSolved Then
                                    provMessage.SetError(mySender, "Draft FWD greater than draft AFT")
                                    provMessage.SetError(txtMADraftAFT, "Draft FWD greater than draft AFT")
                                Else
                                    provMessage.SetError(mySender, "")
                                    provMessage.SetError(txtMADraftAFT, "")
                                End If
                                ' The 2401 item is created only when the scan found none,
                                ' whichever MA or CO box raised it first.
                                If Not bolisWarning Then
                                    Dim myMonitoringItem = New clsDRMonitoring(2401, (TryCast(Me.ParentForm, frmVessel)).DailyReport.DRHeader.Number, .DRItemQueue, "Kapitan", ._DRDatabaseConnectionString)
                                    TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(myMonitoringItem)
                                    TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                                End If
                            Else
                                ' Same withdrawal of 2401 as the other draft handlers, with Exit
                                ' For required once the list has shrunk.
                                For n = 0 To (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport.Count - 1
                                    If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).MonitoringNumber = 2401 And (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).DRElementNumber = .DRItemQueue Then
                                        If (TryCast(Me.ParentForm, frmVessel)).MonitoringDailyReport(n).IsNew Then
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        Else
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport(n).UpdateDelete(False, "")
                                            TryCast(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2401, .DRItemQueue)
                                            TryCast(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' Warnings are cleared on both MA boxes once the drafts are in
                                ' order.
                                provMessage.SetError(mySender, "")
                                provMessage.SetError(txtMADraftAFT, "")
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

#End Region
End Class
