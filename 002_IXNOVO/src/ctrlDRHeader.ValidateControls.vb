' Validates the daily-report header's input controls and keeps the parent frmVessel's monitoring
' list in step with the results. The field Validating handlers run the shared required-value
' routines and read provErrEntry to add or remove that field's monitoring item. The owner-voyage
' and status handlers also compare the entry with DailyReport.DRHeaderLast and raise warnings on
' provMessage or provInformation. ValidateControls checks the whole header: it moves focus into
' each field and on to cbtHelp, reads the resulting error state field by field, and returns False
' if any check failed. Monitoring changes are followed by a GetMonitoringData refresh on the
' parent form, and every path casts ParentForm to frmVessel.
Partial Public Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl

#Region "Validating lat/lon"

    ''' <summary>
    ''' Checks a fixed-position latitude text one rule at a time and stops at the first failure, so
    ''' provErrEntry shows at most one latitude message. The text must be at least 11 characters
    ''' long or Substring throws. The hemisphere is read at position 0, degrees at 2-3 and minutes
    ''' at 6-7.
    ''' </summary>
    Private Sub procValidateTxtLatitude(ByVal myTextBox As MaskedTextBox, ByVal cancel_event As Boolean)
        Dim strMessage As String = ""
        ' Clears any earlier error first, so a value that now passes every rule leaves the box
        ' with no message.
        provErrEntry.SetError(myTextBox, strMessage)
        ' Positions 1 and 5 may be blank, but every other position from 0 to 10 must hold a
        ' character. This way the substrings read by the later rules are never blank; for example,
        ' a blank at position 7 is reported here before the minutes rule sees it.
        For iCounter As Integer = 0 To 10
            If myTextBox.Text.Substring(iCounter, 1).ToString = " " And iCounter <> 1 And iCounter <> 5 Then
                cancel_event = True
                strMessage = "Empty position not alowed !"
                If cancel_event Then
                    provErrEntry.SetError(myTextBox, strMessage)
                Else
                    provErrEntry.SetError(myTextBox, "")
                End If
                Exit Sub
            End If
        Next iCounter
        ' Position 0 must be exactly N or S; any other character ends the check with the
        ' hemisphere message.
        If myTextBox.Text.Substring(0, 1).ToString <> "N" And myTextBox.Text.Substring(0, 1).ToString <> "S" Then
            cancel_event = True
            strMessage = "N or S required !"
            If cancel_event Then
                provErrEntry.SetError(myTextBox, strMessage)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
            Exit Sub
        End If
        ' Degrees are the two characters at 2-3 and may not exceed 89. For example, "90" gives 90
        ' > 89, which is rejected before the minutes are examined.
        If CInt(myTextBox.Text.Substring(2, 2)) > 89 Then
            cancel_event = True
            strMessage = "Latitude above 89 deg !"
            If cancel_event Then
                provErrEntry.SetError(myTextBox, strMessage)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
            Exit Sub
        End If
        ' Minutes at 6-7 may run from 00 to 59, so "60" fails. This is the last rule, so no Exit
        ' Sub follows it.
        If CInt(myTextBox.Text.Substring(6, 2)) > 59 Then
            cancel_event = True
            strMessage = "Latitude above 59 minutes !"
            If cancel_event Then
                provErrEntry.SetError(myTextBox, strMessage)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same scheme as the latitude check, widened for three-digit degrees. The text must
    ''' be at least 12 characters long, with the hemisphere at 0, degrees at 2-4 and minutes at 7-8,
    ''' and the first failing rule ends the check.
    ''' </summary>
    Private Sub procValidateTxtLongitude(ByVal myTextBox As MaskedTextBox, ByVal cancel_event As Boolean)
        Dim strMessage As String = ""
        provErrEntry.SetError(myTextBox, strMessage)
        ' Among positions 0 to 11, blanks are allowed only at positions 1 and 6.
        For iCounter As Integer = 0 To 11
            If myTextBox.Text.Substring(iCounter, 1).ToString = " " And iCounter <> 1 And iCounter <> 6 Then
                cancel_event = True
                strMessage = "Empty position not alowed !"
                If cancel_event Then
                    provErrEntry.SetError(myTextBox, strMessage)
                Else
                    provErrEntry.SetError(myTextBox, "")
                End If
                Exit Sub
            End If
        Next iCounter
        ' Position 0 must be exactly E or W.
        If myTextBox.Text.Substring(0, 1).ToString <> "E" And myTextBox.Text.Substring(0, 1).ToString <> "W" Then
            cancel_event = True
            strMessage = "E or W required !"
            If cancel_event Then
                provErrEntry.SetError(myTextBox, strMessage)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
            Exit Sub
        End If
        ' Degrees up to 180 pass this test; 181 or more is rejected here with no further checks.
        If CInt(myTextBox.Text.Substring(2, 3)) > 180 Then
            cancel_event = True
            strMessage = "Longitude above 180 deg !"
            If cancel_event Then
                provErrEntry.SetError(myTextBox, strMessage)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
            Exit Sub
        End If
        ' At exactly 180 degrees, the four characters from position 7 must convert to zero with
        ' CSng. So 180 with any nonzero remainder gets the same above-180 message, while 179 skips
        ' this block entirely.
        If CInt(myTextBox.Text.Substring(2, 3)) = 180 Then
            If CSng(myTextBox.Text.Substring(7, 4)) <> 0 Then
                cancel_event = True
                strMessage = "Longitude above 180 deg !"
                If cancel_event Then
                    provErrEntry.SetError(myTextBox, strMessage)
                Else
                    provErrEntry.SetError(myTextBox, "")
                End If
                Exit Sub
            End If
        End If
        ' Minutes at 7-8 are limited to 59 whatever the degree value.
        If CInt(myTextBox.Text.Substring(7, 2)) > 59 Then
            cancel_event = True
            strMessage = "Longitude above 59 minutes !"
            If cancel_event Then
                provErrEntry.SetError(myTextBox, strMessage)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs every header check in turn and returns True only if none failed. A failure does not
    ''' stop the pass, so every failing field gets its error and monitoring item in one call. Most
    ''' fields follow one pattern: force the field's Validating handler to run, ask
    ''' funIsInvalidField, and on failure add that field's monitoring number for this report at
    ''' element 0, then refresh the parent's monitoring data.
    ''' </summary>
    Public Function ValidateControls() As Boolean
        ' Starts at True; the later checks only ever set it to False, never back to True.
        ValidateControls = True
        Dim clsNewMonitoringItem As clsDRMonitoring
        ' Focusing the field and then cbtHelp moves focus away from the field. WinForms then
        ' raises the field's Validating event (when cbtHelp causes validation), so the error
        ' providers are current before funIsInvalidField reads them. The same focus pair comes
        ' before each field below except the date pickers.
        cmbOnHireOffHire.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbOnHireOffHire) Then
            ' Monitoring number 1101 is the same item that the on/off-hire Validating handler adds
            ' and removes, so both paths act on one entry.
            clsNewMonitoringItem = New clsDRMonitoring(1101,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            ' Throughout this file, additions are followed by GetMonitoringData(False, True) and
            ' removals by GetMonitoringData(False, False).
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        ' The message check can fail the result on its own without creating a monitoring item.
        ' Only the three hire/voyage combos and the three name combos get this second check.
        If funIsInvalidMessage(cmbOnHireOffHire) Then ValidateControls = False
        cmbOwnerVoyageNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbOwnerVoyageNo) Then
            clsNewMonitoringItem = New clsDRMonitoring(1102,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        If funIsInvalidMessage(cmbOwnerVoyageNo) Then ValidateControls = False
        cmbChartererVoyageNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbChartererVoyageNo) Then
            clsNewMonitoringItem = New clsDRMonitoring(1103,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        If funIsInvalidMessage(cmbChartererVoyageNo) Then ValidateControls = False
        ' The begin and end pickers must hold the same Value. Unlike the other fields, a pass here
        ' clears the end picker's error and removes item 1104 directly.
        If dtpDRDateBegin.Value <> dtpDRDateEnd.Value Then
            provErrEntry.SetError(dtpDRDateEnd, "Date begin different than date end")
            clsNewMonitoringItem = New clsDRMonitoring(1104,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        Else
            provErrEntry.SetError(dtpDRDateEnd, "")
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1104, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        ' The monitoring numbers do not follow this check order: the name combos use 1107-1109,
        ' and the time boxes after them use 1105-1106.
        cmbMAName.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAName) Then
            clsNewMonitoringItem = New clsDRMonitoring(1107,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        If funIsInvalidMessage(cmbMAName) Then ValidateControls = False
        cmbCEName.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbCEName) Then
            clsNewMonitoringItem = New clsDRMonitoring(1108,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        If funIsInvalidMessage(cmbCEName) Then ValidateControls = False
        cmbCOName.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbCOName) Then
            clsNewMonitoringItem = New clsDRMonitoring(1109,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        If funIsInvalidMessage(cmbCOName) Then ValidateControls = False
        txtFromUTC.Focus()
        cbtHelp.Focus()
        ' For each time box, a failed funIsInvalidField takes precedence; the empty-mask test in
        ' the ElseIf runs only when that check passed.
        If funIsInvalidField(txtFromUTC) Then
            clsNewMonitoringItem = New clsDRMonitoring(1105,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        ElseIf Me.DRIsEdited = True AndAlso Me.DRIsCompleted = False AndAlso txtFromUTC.Text = "  :" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Daily report header. Improper From(LT) time", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            clsNewMonitoringItem = New clsDRMonitoring(1105,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        txtToUTC.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtToUTC) Then
            clsNewMonitoringItem = New clsDRMonitoring(1106,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        ElseIf Me.DRIsEdited = True AndAlso Me.DRIsCompleted = False AndAlso txtToUTC.Text = "  :" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Daily report header. Improper To(LT) time", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            clsNewMonitoringItem = New clsDRMonitoring(1106,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        ' The four position boxes use items 1110-1113 and are judged by funIsInvalidField alone,
        ' with no funIsInvalidMessage check.
        txtInitialLat.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtInitialLat) Then
            clsNewMonitoringItem = New clsDRMonitoring(1110,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        txtInitialLon.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtInitialLon) Then
            clsNewMonitoringItem = New clsDRMonitoring(1111,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        txtFinalLat.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtFinalLat) Then
            clsNewMonitoringItem = New clsDRMonitoring(1112,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        txtFinalLon.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtFinalLon) Then
            clsNewMonitoringItem = New clsDRMonitoring(1113,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        txtDailyDistance.Focus()
        cbtHelp.Focus()
        ' The distance box is overwritten with the parent's aggregate distance before it is
        ' checked. Any typed value is replaced, and the check runs against the recomputed figure.
        txtDailyDistance.Text = CType(Me.ParentForm, frmVessel).GetAgregateDistances.ToString
        If funIsInvalidField(txtDailyDistance) Then
            ' The error text decides which of two mutually exclusive items is kept. A non-numeric
            ' value keeps 1114 and drops 1153; a mismatch with the element distances keeps 1153
            ' and drops 1114. Any other error text changes neither item but still fails the
            ' result. The Case strings must match the messages set elsewhere character for
            ' character.
            Select Case provErrEntry.GetError(txtDailyDistance)
                Case "Numeric values only !"
                    clsNewMonitoringItem = New clsDRMonitoring(1114,
                                                               _DRNumber,
                                                               0,
                                                               "Kapitan",
                                                               _DRDatabaseConnectionString)
                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1153, 0)
                Case "Disance does not correspond with sum of distances in elements."
                    clsNewMonitoringItem = New clsDRMonitoring(1153,
                                                               _DRNumber,
                                                               0,
                                                               "Kapitan",
                                                               _DRDatabaseConnectionString)
                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1114, 0)
            End Select
            ' One refresh after the Select covers whichever branch ran.
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
            ValidateControls = False
        End If
        ' Runs after all the checks, whatever their result, and only for vessels whose status is
        ' not a timetable vessel.
        If Not CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.IsTimetableVessel Then CType(Me.ParentForm, frmVessel).SetDWTCarried()
    End Function

    ''' <summary>
    ''' Runs when the on/off-hire combo loses focus, including when ValidateControls forces it. It
    ''' first syncs the required-value item 1101 with provErrEntry. Then, for an edited report, it
    ''' compares the status with DRHeaderLast.Status and manages warning item 2101 and its
    ''' provMessage note.
    ''' </summary>
    Private Sub cmbOnHireOffHire_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
        cmbOnHireOffHire.Validating
        Dim myControl As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        ' The test below reads provErrEntry after procValidateCmbDXNoEmpty has run, so the
        ' monitoring item follows that routine's result.
        procValidateCmbDXNoEmpty(myControl, e.Cancel)
        Dim clsNewMonitoringItem As clsDRMonitoring
        If provErrEntry.GetError(myControl) <> "" Then
            clsNewMonitoringItem = New clsDRMonitoring(1101,
                                                       _DRNumber,
                                                       0,
                                                       "Kapitan",
                                                       _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            ' A pass removes 1101, so fixing the field clears its monitoring entry without waiting
            ' for ValidateControls.
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1101, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        ' The status comparison runs whether or not the required-value check passed. The
        ' owner-voyage handler, by contrast, compares only when its combo shows no error.
        If _DRIsEdited = True Then
            ' The comparison with DRHeaderLast is skipped when DRHeader holds a single entry; the
            ' 1101 handling above has already run by then.
            If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count = 1 Then
                Exit Sub
            End If
            ' Any difference between the combo text and the last header's status counts as a
            ' change.
            If myControl.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.Status Then
                Dim blnSolvedMonExsists As Boolean = False
                Dim blnSolvedMon As Boolean = False
                ' Finds the first 2101 item at element 0, sets the exists flag, copies that item's
                ' solved flag, and stops there.
                For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 2101 And _
                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                        blnSolvedMonExsists = True
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringSolved = True Then
                            blnSolvedMon = True
                            Exit For
                        Else
                            blnSolvedMon = False
                            Exit For
                        End If
                    End If
                Next
                ' The warning shows unless a solved 2101 exists. With no 2101 item, both flags
                ' stay False, so the warning appears and a new 2101 is added. An unsolved item
                ' shows the warning without adding another, and a solved item clears the warning
                ' and adds nothing.
                If blnSolvedMon = False Then
                    provMessage.SetError(myControl, "Status different than typical previous")
                Else
                    provMessage.SetError(myControl, "")
                End If
                If blnSolvedMonExsists = False Then
                    clsNewMonitoringItem = New clsDRMonitoring(2101,
                                                               _DRNumber,
                                                               0,
                                                               "Kapitan",
                                                               _DRDatabaseConnectionString)
                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                End If
            Else
                ' The status matches the previous header, so the first 2101 item at element 0 is
                ' withdrawn.
                For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 2101 And _
                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                        ' An item flagged IsNew is only removed from the list; otherwise
                        ' UpdateDelete(False, "") is called on it before the removal.
                        If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).IsNew Then
                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2101, 0)
                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        Else
                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).UpdateDelete(False, "")
                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2101, 0)
                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                        End If
                        ' The note is cleared only when a matching 2101 item was found; with no
                        ' such item, the provMessage note stays as it was.
                        provMessage.SetError(myControl, "")
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when the owner-voyage combo loses focus. A value with an error only records item 1102.
    ''' A value without one clears 1102 and, for an edited report with more than one header, checks
    ''' the change against DRHeaderLast.OwnerVoyageNumber. Timetable vessels use text comparison
    ''' (item 3101, provInformation) when either value is non-numeric, and otherwise expect the
    ''' previous number plus one (item 2107, provMessage). Other vessels expect the value unchanged
    ''' (item 2105, provMessage).
    ''' </summary>
    Private Sub cmbOwnerVoyageNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
        cmbOwnerVoyageNo.Validating
        Dim myControl As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)
        ' The test below reads provErrEntry after procValidateCmbNoEmpty has run, so item 1102
        ' follows that routine's result.
        procValidateCmbNoEmpty(myControl, e.Cancel)
        Dim clsNewMonitoringItem As clsDRMonitoring
        If provErrEntry.GetError(myControl) <> "" Then
            clsNewMonitoringItem = New clsDRMonitoring(1102,
                                                           _DRNumber,
                                                           0,
                                                           "Kapitan",
                                                           _DRDatabaseConnectionString)
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
        Else
            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1102, 0)
            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
            ' Reached only when provErrEntry shows no error for the combo, so unlike the status
            ' handler, a rejected value is never compared.
            If _DRIsEdited = True Then
                If CType(Me.ParentForm, frmVessel).DailyReport.DRHeader.Count = 1 Then
                    Exit Sub
                End If
                If CType(Me.ParentForm, frmVessel).Vessel.VesselStatus.IsTimetableVessel Then
                    ' If either side is not numeric, the plus-one rule cannot apply, so the values
                    ' are compared as text and the handler exits. Or does not short-circuit, so
                    ' both IsNumeric calls are evaluated.
                    If Not IsNumeric(myControl.Text) Or Not IsNumeric(CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.OwnerVoyageNumber) Then
                        ' For example, a previous "A12" and a current "A13" differ, so 3101 is
                        ' looked up, and the information note appears if that item is missing or
                        ' unsolved.
                        If myControl.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.OwnerVoyageNumber Then
                            Dim blnSolvedMonExsists As Boolean = False
                            Dim blnSolvedMon As Boolean = False
                            For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 3101 And _
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                    blnSolvedMonExsists = True
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringSolved = True Then
                                        blnSolvedMon = True
                                        Exit For
                                    Else
                                        blnSolvedMon = False
                                        Exit For
                                    End If
                                End If
                            Next
                            If blnSolvedMon = False Then
                                provInformation.SetError(myControl, "Owner voyage number changed in unexpected way")
                            Else
                                provInformation.SetError(myControl, "")
                            End If
                            ' A new 3101 is added only when the scan found none, so validating
                            ' again does not add a second item.
                            If blnSolvedMonExsists = False Then
                                clsNewMonitoringItem = New clsDRMonitoring(3101,
                                                                           _DRNumber,
                                                                           0,
                                                                           "Kapitan",
                                                                           _DRDatabaseConnectionString)
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
                                CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            ' Unchanged text withdraws the first 3101 item at element 0, calling
                            ' UpdateDelete first for an item not flagged IsNew, and clears the
                            ' information note.
                            For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 3101 And _
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                    If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).IsNew Then
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3101, 0)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).UpdateDelete(False, "")
                                        CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3101, 0)
                                        CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    provInformation.SetError(myControl, "")
                                    Exit For
                                End If
                            Next
                        End If
                        ' Leaves before the CInt comparison below, which needs both values to be
                        ' numeric.
                        Exit Sub
                    End If
                    ' Numeric rule: if the previous number is 41, only 42 passes, while 41 or 43
                    ' raise item 2107.
                    If CInt(myControl.Text) <> CInt(CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.OwnerVoyageNumber) + 1 Then
                        Dim blnSolvedMonExsists As Boolean = False
                        Dim blnSolvedMon As Boolean = False
                        For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 2107 And _
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                blnSolvedMonExsists = True
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringSolved = True Then
                                    blnSolvedMon = True
                                    Exit For
                                Else
                                    blnSolvedMon = False
                                    Exit For
                                End If
                            End If
                        Next
                        ' Uses the same solved-flag logic as the status handler. The note shows
                        ' unless a solved 2107 exists, and a new 2107 is added only if the scan
                        ' found none.
                        If blnSolvedMon = False Then
                            provMessage.SetError(myControl, "Owner voyage number - changed improper way")
                        Else
                            provMessage.SetError(myControl, "")
                        End If
                        If blnSolvedMonExsists = False Then
                            clsNewMonitoringItem = New clsDRMonitoring(2107,
                                                                       _DRNumber,
                                                                       0,
                                                                       "Kapitan",
                                                                       _DRDatabaseConnectionString)
                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        End If
                    Else
                        ' A correct increment withdraws item 2107, and the next loop then
                        ' withdraws any 3101 left from an earlier text comparison, so both notes
                        ' end up cleared.
                        For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 2107 And _
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).IsNew Then
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2107, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).UpdateDelete(False, "")
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2107, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                provMessage.SetError(myControl, "")
                                Exit For
                            End If
                        Next
                        'Special monitoring event for timetable vessel
                        'When owner voyage 1+original value
                        For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            ' Clears any leftover 3101 now that the value meets the numeric rule,
                            ' and clears the provInformation note with it.
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 3101 And _
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).IsNew Then
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3101, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).UpdateDelete(False, "")
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(3101, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                provInformation.SetError(myControl, "")
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' For other vessels, any change of the text, such as a previous "12" and a
                    ' current "13", is flagged with 2105; there is no plus-one allowance here.
                    If myControl.Text <> CType(Me.ParentForm, frmVessel).DailyReport.DRHeaderLast.OwnerVoyageNumber Then
                        Dim blnSolvedMonExsists As Boolean = False
                        Dim blnSolvedMon As Boolean = False
                        For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 2105 And _
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                blnSolvedMonExsists = True
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringSolved = True Then
                                    blnSolvedMon = True
                                    Exit For
                                Else
                                    blnSolvedMon = False
                                    Exit For
                                End If
                            End If
                        Next
                        ' The note shows unless a solved 2105 exists, and a 2105 is added only
                        ' when the scan found none.
                        If blnSolvedMon = False Then
                            provMessage.SetError(myControl, "Owner voyage number - changed")
                        Else
                            provMessage.SetError(myControl, "")
                        End If
                        If blnSolvedMonExsists = False Then
                            clsNewMonitoringItem = New clsDRMonitoring(2105,
                                                                       _DRNumber,
                                                                       0,
                                                                       "Kapitan",
                                                                       _DRDatabaseConnectionString)
                            CType(Me.ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(clsNewMonitoringItem)
                            CType(Me.ParentForm, frmVessel).GetMonitoringData(False, True)
                        End If
                    Else
                        ' An unchanged value withdraws the first 2105 item at element 0, calling
                        ' UpdateDelete first for an item not flagged IsNew, and clears the
                        ' provMessage note.
                        For iCounter As Integer = 0 To CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                            If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).MonitoringNumber = 2105 And _
                                CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).DRElementNumber = 0 Then
                                If CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).IsNew Then
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2105, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                Else
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.Item(iCounter).UpdateDelete(False, "")
                                    CType(Me.ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2105, 0)
                                    CType(Me.ParentForm, frmVessel).GetMonitoringData(False, False)
                                End If
                                provMessage.SetError(myControl, "")
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

End Class
