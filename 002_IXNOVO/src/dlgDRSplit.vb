' Splits one daily report into two at a date and time the user picks, and decides which of the two
' reports each kind of operation belongs to. On Shown the dialog loads the report as DRSplited and
' procRefreshData sets the date limits and labels seven radio groups with the report number plus
' "A" or "B". Every edit of txtSplitTime finds the report item whose interval contains the split
' moment, sets a Found flag for each operation kind that item holds, and either preselects or
' enables the matching group. Radio selections write "A" or "B" into the Split fields. OK runs
' funValidateControls, which needs a choice for every Found kind, and then passes the Split fields
' to DRSplited.Split.
Imports DevExpress.XtraEditors

Public Class dlgDRSplit

    Public ConnectionString As String 'for IXNOVO
    Public DRItemStamp As String 'for opening DR
    Public VesselPrefix As String 'for opening DR
    ''' <summary>
    ''' Each of these is set by txtSplitTime_TextChanged when the item containing the split moment
    ''' holds that operation kind. funValidateControls asks for a radio choice only where the flag
    ''' is True.
    ''' </summary>
    Dim flagOilConsumptionFound, flagCargoDischargingFound, flagCargoLoadingFound, flagFuelDeliveryFound, flagFuelSurveyFound, flagOilDeliveryFound, flagOilSurveyFound As Boolean 'for finding A or B
    'Flags for saving in DR split "A" or "B"
    Dim flagOilConsumptionSplit As String = ""
    ''' <summary>
    ''' Like the other Split fields, this starts empty and becomes "A" or "B" only through its radio
    ''' group's SelectedIndexChanged handler. Its current value is what cbtOK_Click passes to Split.
    ''' </summary>
    Dim flagCargoDischargingSplit As String = ""
    Dim flagCargoLoadingSplit As String = ""
    Dim flagFuelDeliverySplit As String = ""
    Dim flagFuelSurveySplit As String = ""
    Dim flagOilDeliverySplit As String = ""
    Dim flagOilSurveySplit As String = ""
    ''' <summary>
    ''' Created in dlgDRSplit_Shown, so every handler that reads it relies on Shown having already
    ''' run.
    ''' </summary>
    Public DRSplited As clsDR 'Old DR before split
    Public DRNew As clsDR 'New DR after split
    ''' <summary>
    ''' Given in the constructor and used twice: its timetable status goes to the clsDR constructor,
    ''' and the object itself is passed to Split.
    ''' </summary>
    Public Vessel As clsVessel

    ''' <summary>
    ''' The caller must set ConnectionString, DRItemStamp and VesselPrefix before showing the
    ''' dialog, because the Shown handler builds the report from them.
    ''' </summary>
    Public Sub New(relVessel As clsVessel)
        InitializeComponent()
        Vessel = relVessel
    End Sub

    ''' <summary>
    ''' Clears every Found flag so that nothing from an earlier report stays required, then fills
    ''' the controls according to the length of the report number.
    ''' </summary>
    Private Sub procRefreshData()
        flagOilConsumptionFound = False
        flagCargoDischargingFound = False
        flagCargoLoadingFound = False
        flagFuelDeliveryFound = False
        flagFuelSurveyFound = False
        flagOilDeliveryFound = False
        flagOilSurveyFound = False

        With DRSplited
            lblDailyReport.Text = DRSplited.Number
            ' A 20-character report number is treated as one that cannot be split again. The
            ' groups are labelled with the bare number, a message is shown and the dialog closes.
            If DRSplited.Number.Length = 20 Then
                ' The picker only accepts dates between the header's begin and end dates and
                ' starts on the begin date, which txtSplitTime_TextChanged and
                ' txtSplitTime_Validating then use as the day part of the split moment.
                dtpSplitDate.Properties.MinValue = DRSplited.DRHeader.DateDRBegin
                dtpSplitDate.Properties.MaxValue = DRSplited.DRHeader.DateDREnd
                dtpSplitDate.DateTime = DRSplited.DRHeader.DateDRBegin

                radgroupOilC.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupOilC.Properties.Items.Item(1).Description = DRSplited.Number

                radgroupCargoD.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupCargoD.Properties.Items.Item(1).Description = DRSplited.Number

                radgroupCargoL.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupCargoL.Properties.Items.Item(1).Description = DRSplited.Number

                radgroupFuelD.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupFuelD.Properties.Items.Item(1).Description = DRSplited.Number

                radgroupFuelS.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupFuelS.Properties.Items.Item(1).Description = DRSplited.Number

                radgroupOilD.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupOilD.Properties.Items.Item(1).Description = DRSplited.Number

                radgroupOilS.Properties.Items.Item(0).Description = DRSplited.Number
                radgroupOilS.Properties.Items.Item(1).Description = DRSplited.Number

                DevExpress.XtraEditors.XtraMessageBox.Show("Can not split more times!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Close()
            Else
                dtpSplitDate.Properties.MinValue = DRSplited.DRHeader.DateDRBegin
                dtpSplitDate.Properties.MaxValue = DRSplited.DRHeader.DateDREnd
                dtpSplitDate.DateTime = DRSplited.DRHeader.DateDRBegin

                ' Item 0 always stands for the "A" report and item 1 for the "B" report, which
                ' matches the index-to-letter mapping in the SelectedIndexChanged handlers. For a
                ' number N the two choices read "NA" and "NB".
                radgroupOilC.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupOilC.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                radgroupCargoD.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupCargoD.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                radgroupCargoL.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupCargoL.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                radgroupFuelD.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupFuelD.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                radgroupFuelS.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupFuelS.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                radgroupOilD.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupOilD.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                radgroupOilS.Properties.Items.Item(0).Description = DRSplited.Number + "A"
                radgroupOilS.Properties.Items.Item(1).Description = DRSplited.Number + "B"

                ' Every group starts disabled. Only a valid split time in txtSplitTime_TextChanged
                ' can enable a group, and only for a split strictly inside an item.
                gboxOilConsumption.Enabled = False
                gboxCargoDischarging.Enabled = False
                gboxCargoLoading.Enabled = False
                gboxFuelDelivery.Enabled = False
                gboxFuelSurvey.Enabled = False
                gboxOilDelivery.Enabled = False
                gboxOilSurvey.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the error text that earlier validation left on the error provider. Any non-empty text
    ''' shows a message, moves focus to the control and returns True, so the caller can stop.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        funIsInvalidField = False
    End Function

    ''' <summary>
    ''' Records its result only as error text on provErrEntry. cancel_event is passed ByVal, so
    ''' callers read the outcome back with GetError.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If (myTextBox.Text.Length = 0) Then
            cancel_event = True
        End If

        If (cancel_event) Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Treats the text "  :" (two spaces and a colon) as empty, as well as any call that already
    ''' arrives with cancel_event True.
    ''' </summary>
    Private Sub procValidateMaskedTxtHourNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If (myTextBox.Text = "  :") Then
            cancel_event = True
        End If

        If (cancel_event) Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Same empty-text rule as procValidateTxtNoEmptyDX, applied to a MemoEdit.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If (myTextBox.Text.Length = 0) Then
            cancel_event = True
        End If

        If (cancel_event) Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Accepts only a text that is exactly 5 characters long, is not "  :", and converts to a Date.
    ''' For example "14:30" passes, while "1430" fails on length and "25:00" fails the conversion.
    ''' </summary>
    Private Sub procValidateTxtHourDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        Dim ValidDate As Date
        If (myTextBox.Text <> "  :") Then
            If (myTextBox.Text.Length = 5) Then
                Try
                    ' Implicit String to Date conversion throws on text it cannot parse. The catch
                    ' turns that failure into the "Improper time entry." error.
                    ValidDate = myTextBox.Text
                Catch ex As Exception
                    cancel_event = True
                End Try
            Else
                cancel_event = True
            End If
        Else
            cancel_event = True
        End If

        If (cancel_event) Then
            provErrEntry.SetError(myTextBox, "Improper time entry.")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first problem, after a message and with focus or an error marker on the
    ''' offending control. Returns True only when the time is valid and every Found kind has a
    ''' selection.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' Moving focus into the time box and then to the help button makes the time box lose
        ' focus, which raises its Validating handler. That refreshes its error text before
        ' funIsInvalidField reads it.
        txtSplitTime.Focus()
        btnHelp.Focus()

        If funIsInvalidField(txtSplitTime) Then Return False

        ' Clears the group errors left by an earlier OK attempt, so only the problem found on this
        ' attempt is marked.
        provErrEntry.SetError(radgroupOilC, "")
        provErrEntry.SetError(radgroupCargoD, "")
        provErrEntry.SetError(radgroupCargoL, "")
        provErrEntry.SetError(radgroupFuelD, "")
        provErrEntry.SetError(radgroupFuelS, "")
        provErrEntry.SetError(radgroupOilD, "")
        provErrEntry.SetError(radgroupOilS, "")

        ' The kinds are checked in a fixed order, oil consumption first and oil survey last. Only
        ' the first missing selection is reported on each press of OK.
        If flagOilConsumptionFound = True Then
            If radgroupOilC.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for oil consumption not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupOilC, "Daily report for oil consumption not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupOilC, "")
            End If
        End If

        If flagCargoDischargingFound = True Then
            If radgroupCargoD.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for cargo discharged not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupCargoD, "Daily report for cargo discharged not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupCargoD, "")
            End If
        End If

        If flagCargoLoadingFound = True Then
            If radgroupCargoL.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for cargo loaded not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupCargoL, "Daily report for cargo loaded not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupCargoL, "")
            End If
        End If

        If flagFuelDeliveryFound = True Then
            If radgroupFuelD.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for fuel delivery not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupFuelD, "Daily report for fuel delivery not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupFuelD, "")
            End If
        End If

        If flagFuelSurveyFound = True Then
            If radgroupFuelS.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for fuel survey not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupFuelS, "Daily report for fuel survey not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupFuelS, "")
            End If
        End If

        If flagOilDeliveryFound = True Then
            If radgroupOilD.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for oil delivery not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupOilD, "Daily report for oil delivery not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupOilD, "")
            End If
        End If

        If flagOilSurveyFound = True Then
            If radgroupOilS.SelectedIndex = -1 Then
                XtraMessageBox.Show("Daily report for oil survey not selected!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                provErrEntry.SetError(radgroupOilS, "Daily report for oil survey not selected.")
                Return False
            Else
                provErrEntry.SetError(radgroupOilS, "")
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Swallows every key that is neither a digit nor a control key such as Backspace, so letters
    ''' and punctuation never reach the text.
    ''' </summary>
    Private Sub txtSplitTime_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSplitTime.KeyPress
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the split preview on every edit. It clears all fourteen range labels first so
    ''' that kinds no longer affected show nothing.
    ''' </summary>
    Private Sub txtSplitTime_TextChanged(sender As Object, e As EventArgs) Handles txtSplitTime.TextChanged

        lblOldDRDateTimeRange1.Text = ""
        lblNewDRDateTimeRange1.Text = ""
        lblOldDRDateTimeRange2.Text = ""
        lblNewDRDateTimeRange2.Text = ""
        lblOldDRDateTimeRange3.Text = ""
        lblNewDRDateTimeRange3.Text = ""
        lblOldDRDateTimeRange4.Text = ""
        lblNewDRDateTimeRange4.Text = ""
        lblOldDRDateTimeRange5.Text = ""
        lblNewDRDateTimeRange5.Text = ""
        lblOldDRDateTimeRange6.Text = ""
        lblNewDRDateTimeRange6.Text = ""
        lblOldDRDateTimeRange7.Text = ""
        lblNewDRDateTimeRange7.Text = ""

        ' If the text fails IsHourFormat, the else branch disables all groups and clears all Found
        ' flags, so OK asks for no selections.
        If IsHourFormat(txtSplitTime.Text) Then
            Dim Index As Integer
            Dim SplitTime As DateTime = dtpSplitDate.DateTime
            ' The split moment is the picker's DateTime plus the hours in characters 0 to 1 and
            ' the minutes in characters 3 to 4. For "14:30" that is the picker value plus 14 hours
            ' and 30 minutes.
            SplitTime = SplitTime.AddHours(txtSplitTime.Text.Substring(0, 2))
            Dim SplitTimeFull As DateTime = SplitTime.AddMinutes(txtSplitTime.Text.Substring(3, 2))
            ' For each report item, its begin and end moments are built the same way from
            ' DateBegin/HourBegin and DateEnd/HourEnd, and compared with the split moment.
            For Index = 0 To DRSplited.DRItems.DRItemsCollection.Count - 1

                SplitTime = DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.DateBegin
                SplitTime = SplitTime.AddHours(DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.HourBegin.Substring(0, 2))
                Dim BeginTimeFull As DateTime = SplitTime.AddMinutes(DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.HourBegin.Substring(3, 2))
                SplitTime = DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.DateEnd
                SplitTime = SplitTime.AddHours(DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.HourEnd.Substring(0, 2))
                Dim EndTimeFull As DateTime = SplitTime.AddMinutes(DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.HourEnd.Substring(3, 2))

                ' Both bounds are inclusive. When the split falls exactly where one item ends and
                ' the next begins, both items match, and the later one's reset below overwrites
                ' what the earlier one set.
                If SplitTimeFull >= BeginTimeFull And SplitTimeFull <= EndTimeFull Then

                    ' Resets groups and flags before looking at this item, so only the operations
                    ' of the item that contains the split count.
                    gboxOilConsumption.Enabled = False
                    gboxCargoDischarging.Enabled = False
                    gboxCargoLoading.Enabled = False
                    gboxFuelDelivery.Enabled = False
                    gboxFuelSurvey.Enabled = False
                    gboxOilDelivery.Enabled = False
                    gboxOilSurvey.Enabled = False

                    flagOilConsumptionFound = False
                    flagCargoDischargingFound = False
                    flagCargoLoadingFound = False
                    flagFuelDeliveryFound = False
                    flagFuelSurveyFound = False
                    flagOilDeliveryFound = False
                    flagOilSurveyFound = False

                    Dim OilOperation As KeyValuePair(Of String, clsDROilOperation)
                    ' Only the first oil operation whose Quantity tests True matters. Exit For
                    ' stops the scan once it has set the group and labels.
                    For j As Integer = 0 To DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.OilsOperations.OilsOperations.Count - 1
                        OilOperation = DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.OilsOperations.OilsOperations.ElementAt(j)
                        If OilOperation.Value.Quantity Then
                            SplitTime = SplitTimeFull

                            ' A split at the item's begin puts the whole item after the split, so
                            ' "B" (index 1) is forced. A split at its end forces "A" (index 0).
                            ' Either way the group stays locked. For an item from 08:00 to 12:00,
                            ' a split at 08:00 gives B, 12:00 gives A, and 10:00 enables the group
                            ' for the user to choose.
                            If SplitTime = BeginTimeFull Then
                                ' Setting SelectedIndex here raises
                                ' radgroupOilC_SelectedIndexChanged, which writes the letter into
                                ' flagOilConsumptionSplit without any user click.
                                radgroupOilC.SelectedIndex = 1
                                flagOilConsumptionFound = True
                                gboxOilConsumption.Enabled = False
                            ElseIf SplitTime = EndTimeFull Then
                                radgroupOilC.SelectedIndex = 0
                                flagOilConsumptionFound = True
                                gboxOilConsumption.Enabled = False
                            Else
                                gboxOilConsumption.Enabled = True
                                flagOilConsumptionFound = True
                            End If

                            ' The first report runs from the header begin to the split, and the
                            ' second from the split to the header end. Each label joins a date and
                            ' an hour string with spaces.
                            lblOldDRDateTimeRange1.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                            lblNewDRDateTimeRange1.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                            Exit For
                        End If
                    Next

                    Dim CargoOperation As KeyValuePair(Of String, clsDRCargoOperation)
                    ' Cargo discharging follows the same rule as oil: the first operation with a
                    ' Quantity that tests True decides the group, forced to B at the item's begin
                    ' and A at its end, and left open inside.
                    For j As Integer = 0 To DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.CargoDischargingOperation.CargosOperations.Count - 1
                        CargoOperation = DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.CargoDischargingOperation.CargosOperations.ElementAt(j)
                        If CargoOperation.Value.Quantity Then
                            SplitTime = SplitTimeFull

                            If SplitTime = BeginTimeFull Then
                                radgroupCargoD.SelectedIndex = 1
                                flagCargoDischargingFound = True
                                gboxCargoDischarging.Enabled = False
                            ElseIf SplitTime = EndTimeFull Then
                                radgroupCargoD.SelectedIndex = 0
                                flagCargoDischargingFound = True
                                gboxCargoDischarging.Enabled = False
                            Else
                                gboxCargoDischarging.Enabled = True
                                flagCargoDischargingFound = True
                            End If

                            lblOldDRDateTimeRange2.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                            lblNewDRDateTimeRange2.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                            Exit For
                        End If
                    Next

                    ' Cargo loading uses the same first-non-zero-quantity rule, driving
                    ' radgroupCargoL and the third pair of labels.
                    For j As Integer = 0 To DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.CargoLoadingOperation.CargosOperations.Count - 1
                        CargoOperation = DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.CargoLoadingOperation.CargosOperations.ElementAt(j)
                        If CargoOperation.Value.Quantity Then
                            SplitTime = SplitTimeFull

                            If SplitTime = BeginTimeFull Then
                                radgroupCargoL.SelectedIndex = 1
                                flagCargoLoadingFound = True
                                gboxCargoLoading.Enabled = False
                            ElseIf SplitTime = EndTimeFull Then
                                radgroupCargoL.SelectedIndex = 0
                                flagCargoLoadingFound = True
                                gboxCargoLoading.Enabled = False
                            Else
                                gboxCargoLoading.Enabled = True
                                flagCargoLoadingFound = True
                            End If

                            lblOldDRDateTimeRange3.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                            lblNewDRDateTimeRange3.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                            Exit For
                        End If
                    Next

                    ' For fuel deliveries any entry at all counts; there is no quantity test. The
                    ' begin, end and inside cases behave as they do for oil.
                    If DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.FuelsDeliveries.FuelsDeliveries.Count <> 0 Then
                        SplitTime = SplitTimeFull
                        If SplitTime = BeginTimeFull Then
                            radgroupFuelD.SelectedIndex = 1
                            flagFuelDeliveryFound = True
                            gboxFuelDelivery.Enabled = False
                        ElseIf SplitTime = EndTimeFull Then
                            radgroupFuelD.SelectedIndex = 0
                            flagFuelDeliveryFound = True
                            gboxFuelDelivery.Enabled = False
                        Else
                            gboxFuelDelivery.Enabled = True
                            flagFuelDeliveryFound = True
                        End If

                        lblOldDRDateTimeRange4.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                        lblNewDRDateTimeRange4.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                    End If

                    ' Fuel surveys also count on any entry, and drive radgroupFuelS and the fifth
                    ' pair of labels.
                    If DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.FuelsSurveys.FuelsSurveys.Count <> 0 Then
                        SplitTime = SplitTimeFull
                        If SplitTime = BeginTimeFull Then
                            radgroupFuelS.SelectedIndex = 1
                            flagFuelSurveyFound = True
                            gboxFuelSurvey.Enabled = False
                        ElseIf SplitTime = EndTimeFull Then
                            radgroupFuelS.SelectedIndex = 0
                            flagFuelSurveyFound = True
                            gboxFuelSurvey.Enabled = False
                        Else
                            gboxFuelSurvey.Enabled = True
                            flagFuelSurveyFound = True
                        End If

                        lblOldDRDateTimeRange5.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                        lblNewDRDateTimeRange5.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                    End If

                    ' Oil deliveries count on any entry, and drive radgroupOilD and the sixth pair
                    ' of labels.
                    If DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.OilsDeliveries.OilsDeliveries.Count <> 0 Then
                        SplitTime = SplitTimeFull
                        If SplitTime = BeginTimeFull Then
                            radgroupOilD.SelectedIndex = 1
                            flagOilDeliveryFound = True
                            gboxOilDelivery.Enabled = False
                        ElseIf SplitTime = EndTimeFull Then
                            radgroupOilD.SelectedIndex = 0
                            flagOilDeliveryFound = True
                            gboxOilDelivery.Enabled = False
                        Else
                            gboxOilDelivery.Enabled = True
                            flagOilDeliveryFound = True
                        End If

                        lblOldDRDateTimeRange6.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                        lblNewDRDateTimeRange6.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                    End If

                    ' Oil surveys count on any entry, and drive radgroupOilS and the seventh pair
                    ' of labels.
                    If DRSplited.DRItems.DRItemsCollection.ElementAt(Index).Value.OilsSurveys.OilsSurveys.Count <> 0 Then
                        SplitTime = SplitTimeFull
                        If SplitTime = BeginTimeFull Then
                            radgroupOilS.SelectedIndex = 1
                            flagOilSurveyFound = True
                            gboxOilSurvey.Enabled = False
                        ElseIf SplitTime = EndTimeFull Then
                            radgroupOilS.SelectedIndex = 0
                            flagOilSurveyFound = True
                            gboxOilSurvey.Enabled = False
                        Else
                            gboxOilSurvey.Enabled = True
                            flagOilSurveyFound = True
                        End If

                        lblOldDRDateTimeRange7.Text = DRSplited.DRHeader.DateDRBegin & " " & DRSplited.DRHeader.HourFrom & " - " & dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text
                        lblNewDRDateTimeRange7.Text = dtpSplitDate.DateTime.ToShortDateString & " " & txtSplitTime.Text & " - " & DRSplited.DRHeader.DateDREnd & " " & DRSplited.DRHeader.HourTo
                    End If
                End If
            Next
        Else
            ' With no usable time, nothing can be chosen and funValidateControls will demand no
            ' selection.
            gboxOilConsumption.Enabled = False
            gboxCargoDischarging.Enabled = False
            gboxCargoLoading.Enabled = False
            gboxFuelDelivery.Enabled = False
            gboxFuelSurvey.Enabled = False
            gboxOilDelivery.Enabled = False
            gboxOilSurvey.Enabled = False

            flagOilConsumptionFound = False
            flagCargoDischargingFound = False
            flagCargoLoadingFound = False
            flagFuelDeliveryFound = False
            flagFuelSurveyFound = False
            flagOilDeliveryFound = False
            flagOilSurveyFound = False
        End If

    End Sub

    ''' <summary>
    ''' Runs three checks in order: the time format, then the empty mask, then the header range. It
    ''' stops at the first one that leaves error text on provErrEntry. That text is what
    ''' funIsInvalidField reads when OK is pressed.
    ''' </summary>
    Private Sub txtSplitTime_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSplitTime.Validating

        Dim validatedTextBox As DevExpress.XtraEditors.TextEdit
        validatedTextBox = DirectCast(sender, DevExpress.XtraEditors.TextEdit)

        procValidateTxtHourDX(validatedTextBox, e.Cancel)
        ' An error string of non-zero length converts to True, so any recorded error ends the
        ' handler before the range check.
        If provErrEntry.GetError(validatedTextBox).Length Then
            Exit Sub
        End If

        procValidateMaskedTxtHourNoEmptyDX(validatedTextBox, e.Cancel)
        If provErrEntry.GetError(validatedTextBox).Length Then
            Exit Sub
        End If

        ' The header range is the begin date plus HourFrom and the end date plus HourTo. If
        ' HourFrom is "06:00" and HourTo is "18:00", a split at 18:00 on the end date is still
        ' accepted because both bounds are inclusive.
        Dim BeginTime As DateTime = DRSplited.DRHeader.DateDRBegin
        BeginTime = BeginTime.AddHours(DRSplited.DRHeader.HourFrom.Substring(0, 2))
        Dim FullBeginTime As DateTime = BeginTime.AddMinutes(DRSplited.DRHeader.HourFrom.Substring(3, 2))

        Dim EndTime As DateTime = DRSplited.DRHeader.DateDREnd
        EndTime = EndTime.AddHours(DRSplited.DRHeader.HourTo.Substring(0, 2))
        Dim FullEndTime As DateTime = EndTime.AddMinutes(DRSplited.DRHeader.HourTo.Substring(3, 2))

        ' The split moment is built from the picker date and the typed hour exactly as in
        ' txtSplitTime_TextChanged, so both handlers compare the same moment.
        Dim SplitTime As DateTime = dtpSplitDate.DateTime
        SplitTime = SplitTime.AddHours(validatedTextBox.Text.Substring(0, 2))
        Dim FullSplitTime As DateTime = SplitTime.AddMinutes(validatedTextBox.Text.Substring(3, 2))

        If FullSplitTime >= FullBeginTime And FullSplitTime <= FullEndTime Then
            provErrEntry.SetError(validatedTextBox, "")
        Else
            provErrEntry.SetError(validatedTextBox, "Time outside daily report time range.")
        End If

    End Sub

    ''' <summary>
    ''' Repaints the main form's default instance whenever this dialog loses activation.
    ''' </summary>
    Private Sub dlgDRSplit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' At 96 DPI only the border style and a bold report label are set. At any other DPI, every
    ''' listed font is scaled by 100/DpiX, so a 10-point font at 120 DPI becomes about 8.33 points.
    ''' </summary>
    Private Sub dlgDRSplit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim g As Graphics = Me.CreateGraphics()
        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, lblDailyReport.Font.Size, FontStyle.Bold)
            Exit Sub
        Else
            ' The form's own font is rescaled first, then each named control. A control added to
            ' the form keeps its designer size unless it is added to this list.
            Font = New Font(Font.FontFamily, Font.Size * 100 / g.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            txtSplitTime.Font = New Font(txtSplitTime.Font.FontFamily, txtSplitTime.Font.Size * 100 / g.DpiX)
            dtpSplitDate.Font = New Font(dtpSplitDate.Font.FontFamily, dtpSplitDate.Font.Size * 100 / g.DpiX)
            lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, lblDailyReport.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange1.Font = New Font(lblOldDRDateTimeRange1.Font.FontFamily, lblOldDRDateTimeRange1.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange1.Font = New Font(lblNewDRDateTimeRange1.Font.FontFamily, lblNewDRDateTimeRange1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange2.Font = New Font(lblOldDRDateTimeRange2.Font.FontFamily, lblOldDRDateTimeRange2.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange2.Font = New Font(lblNewDRDateTimeRange2.Font.FontFamily, lblNewDRDateTimeRange2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange3.Font = New Font(lblOldDRDateTimeRange3.Font.FontFamily, lblOldDRDateTimeRange3.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange3.Font = New Font(lblNewDRDateTimeRange3.Font.FontFamily, lblNewDRDateTimeRange3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange4.Font = New Font(lblOldDRDateTimeRange4.Font.FontFamily, lblOldDRDateTimeRange4.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange4.Font = New Font(lblNewDRDateTimeRange4.Font.FontFamily, lblNewDRDateTimeRange4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange5.Font = New Font(lblOldDRDateTimeRange5.Font.FontFamily, lblOldDRDateTimeRange5.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange5.Font = New Font(lblNewDRDateTimeRange5.Font.FontFamily, lblNewDRDateTimeRange5.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange6.Font = New Font(lblOldDRDateTimeRange6.Font.FontFamily, lblOldDRDateTimeRange6.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange6.Font = New Font(lblNewDRDateTimeRange6.Font.FontFamily, lblNewDRDateTimeRange6.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            lblOldDRDateTimeRange7.Font = New Font(lblOldDRDateTimeRange7.Font.FontFamily, lblOldDRDateTimeRange7.Font.Size * 100 / g.DpiX)
            lblNewDRDateTimeRange7.Font = New Font(lblNewDRDateTimeRange7.Font.FontFamily, lblNewDRDateTimeRange7.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        g.Dispose()

    End Sub

    ''' <summary>
    ''' The report is loaded with the stored stamp, prefix, the vessel's timetable status and
    ''' connection string, plus two fixed Boolean arguments. procRefreshData then fills the controls
    ''' and may close the dialog.
    ''' </summary>
    Private Sub dlgDRSplit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DRSplited = New clsDR(DRItemStamp, VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, ConnectionString, False, True)

        Call procRefreshData()
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing happens until validation passes; after that the dialog always closes. Split receives
    ''' only the date part of the picker, the raw "HH:mm" text and the seven letters. A result of -1
    ''' shows an error, 1 shows a reminder to check the split report, and any other value closes
    ''' silently.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        If funValidateControls() = True Then
            ' The Split arguments run oil consumption, cargo discharging, cargo loading, oil
            ' delivery, oil survey, fuel delivery, fuel survey, which differs from the field
            ' declaration order. Keep this order when editing.
            Dim result As Integer = DRSplited.Split(dtpSplitDate.DateTime.Date, txtSplitTime.Text, flagOilConsumptionSplit, flagCargoDischargingSplit, flagCargoLoadingSplit, flagOilDeliverySplit, flagOilSurveySplit, flagFuelDeliverySplit, flagFuelSurveySplit, Vessel)
            If result <> -1 Then
                If result = 1 Then
                    XtraMessageBox.Show("Daily report splited." & vbLf & "For splited daily report check:" & vbLf & "- Status" & vbLf & "- Voyages numbers" & vbLf & "- Distances" & vbLf & "- Latitudes and Longitudes", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                XtraMessageBox.Show("Daily report not splited!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the help page for this dialog according to three application settings: the viewer, the
    ''' files location and the language. Only English and Polish pick a page; any other language
    ''' leaves no page chosen.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim HelpObject As frmHelp
        Dim CurrentLanguage As String

        HelpObject = Nothing
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then 'can also be only one instance
                    HelpObject = New frmHelp
                    HelpObject.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpObject.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Online help falls back to the local server when the connection test
                            ' fails, so the built-in viewer can still show a page offline.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                HelpObject.HelpFilesLocation = "Local server"
                            Else
                                HelpObject.HelpFilesLocation = "On-line"
                            End If
                            CurrentLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case CurrentLanguage
                                Case "English"
                                    HelpObject.HelpFile = "3300_DailyReportSplit.html"
                                Case "Polish"
                                    HelpObject.HelpFile = "3300_DailyReportSplitPOL.html"
                            End Select
                        Case "Local server"
                            HelpObject.HelpFilesLocation = "Local server"
                            CurrentLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case CurrentLanguage
                                Case "English"
                                    HelpObject.HelpFile = "3300_DailyReportSplit.html"
                                Case "Polish"
                                    HelpObject.HelpFile = "3300_DailyReportSplitPOL.html"
                            End Select
                    End Select
                    HelpObject.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' The web-browser option hands the page address to Process.Start, which opens it with
            ' the system's default handler. This path has no window-count check.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line" 'always with default web browser
                        CurrentLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case CurrentLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3300_DailyReportSplit.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3300_DailyReportSplitPOL.html")
                        End Select
                    Case "Local server" 'always with default web browser
                        CurrentLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case CurrentLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3300_DailyReportSplit.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3300_DailyReportSplitPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 maps to "A" and 1 to "B". Any other index, including -1, leaves the previous letter
    ''' in place. This handler fires for user clicks and for the preselection done in
    ''' txtSplitTime_TextChanged.
    ''' </summary>
    Private Sub radgroupOilC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupOilC.SelectedIndexChanged
        Select Case radgroupOilC.SelectedIndex
            Case 0
                flagOilConsumptionSplit = "A"
            Case 1
                flagOilConsumptionSplit = "B"
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping for cargo discharging.
    ''' </summary>
    Private Sub radgroupCargoD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupCargoD.SelectedIndexChanged
        Select Case radgroupCargoD.SelectedIndex
            Case 0
                flagCargoDischargingSplit = "A"
            Case 1
                flagCargoDischargingSplit = "B"
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping for cargo loading.
    ''' </summary>
    Private Sub radgroupCargoL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupCargoL.SelectedIndexChanged
        Select Case radgroupCargoL.SelectedIndex
            Case 0
                flagCargoLoadingSplit = "A"
            Case 1
                flagCargoLoadingSplit = "B"
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping for fuel delivery.
    ''' </summary>
    Private Sub radgroupFuelD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupFuelD.SelectedIndexChanged
        Select Case radgroupFuelD.SelectedIndex
            Case 0
                flagFuelDeliverySplit = "A"
            Case 1
                flagFuelDeliverySplit = "B"
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping for fuel survey.
    ''' </summary>
    Private Sub radgroupFuelS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupFuelS.SelectedIndexChanged
        Select Case radgroupFuelS.SelectedIndex
            Case 0
                flagFuelSurveySplit = "A"
            Case 1
                flagFuelSurveySplit = "B"
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping for oil delivery.
    ''' </summary>
    Private Sub radgroupOilD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupOilD.SelectedIndexChanged
        Select Case radgroupOilD.SelectedIndex
            Case 0
                flagOilDeliverySplit = "A"
            Case 1
                flagOilDeliverySplit = "B"
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping for oil survey.
    ''' </summary>
    Private Sub radgroupOilS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radgroupOilS.SelectedIndexChanged
        Select Case radgroupOilS.SelectedIndex
            Case 0
                flagOilSurveySplit = "A"
            Case 1
                flagOilSurveySplit = "B"
        End Select
    End Sub

End Class
