' Keeps read-only labels in step with the MA and CO input controls of a daily report item, and
' checks those inputs before saving. Each change handler copies the editor's text into its twin
' label and then calls procSetUncompletedMA or procSetUncompletedCO. The validation helpers write
' their verdicts into the provErrEntry error provider or into a grid cell's ErrorText, and
' funIsInvalidField and funIsInvalidMessage later read those verdicts back. ValidateControls is
' the entry point. For a completed MA section it runs funValidateControlsMAMonitoring, which also
' adds or removes entries in the parent frmVessel's monitoring list as the date checks fail or
' pass.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.LookAndFeel

Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

#Region "Events"

    ''' <summary>
    ''' Runs on each edit-value change of the local ports lookup. Any exception is caught and
    ''' dropped, so a failed lookup leaves the labels as they were, and procSetUncompletedMA is
    ''' skipped when the failure comes before it.
    ''' </summary>
    Private Sub cmbMAPortsLocal_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMAPortsLocal.EditValueChanged
        Try
            ' GetDataSourceRowByDisplayValue is searched by the text shown in the editor. If the
            ' editor is empty, both labels are cleared. A port name that no row matches, such as a
            ' saved port copied in from the label, leaves both labels unchanged.
            Dim portRow As clsPortLocal = Nothing
            If cmbMAPortsLocal.EditValue IsNot Nothing Then
                portRow = TryCast(cmbMAPortsLocal.Properties.GetDataSourceRowByDisplayValue(CObj(cmbMAPortsLocal.EditValue).ToString), clsPortLocal)
            End If
            If portRow IsNot Nothing Then
                lblMAPorts.Text = portRow.PortNameLocal
                lblMAPortCode.Text = portRow.PortPrefixLocal
            ElseIf cmbMAPortsLocal.EditValue Is Nothing OrElse CObj(cmbMAPortsLocal.EditValue).ToString = "" Then
                lblMAPorts.Text = ""
                lblMAPortCode.Text = ""
            End If
            procSetUncompletedMA()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Wired to both TextChanged and SelectedIndexChanged, so the label follows typed text as well
    ''' as list picks. A single pick can raise both events and so call procSetUncompletedMA twice.
    ''' </summary>
    Private Sub cmbMAAnchorOperation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMAAnchorOperation.TextChanged, cmbMAAnchorOperation.SelectedIndexChanged
        lblMAAnchorOperation.Text = cmbMAAnchorOperation.Text
        procSetUncompletedMA()
    End Sub

    Private Sub txtMAAnchor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMAAnchor.TextChanged
        lblMAAnchor.Text = txtMAAnchor.Text
        procSetUncompletedMA()
    End Sub

    Private Sub txtMADraftAFT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMADraftAFT.TextChanged
        lblMADraftAFT.Text = txtMADraftAFT.Text
        procSetUncompletedMA()
    End Sub

    Private Sub txtMADraftFWD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMADraftFWD.TextChanged
        lblMADraftFWD.Text = txtMADraftFWD.Text
        procSetUncompletedMA()
    End Sub

    Private Sub cmbMANextPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMANextPort.TextChanged, cmbMANextPort.SelectedIndexChanged
        lblMANextPort.Text = cmbMANextPort.Text
        procSetUncompletedMA()
    End Sub

    ''' <summary>
    ''' ToShortDateString drops the time of day and formats by the current culture, so the label
    ''' shows only the date part of the picker value.
    ''' </summary>
    Private Sub dtpMAETANextPort_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpMAETANextPort.ValueChanged
        lblMAETANextPort.Text = dtpMAETANextPort.Value.ToShortDateString
        procSetUncompletedMA()
    End Sub

    Private Sub txtMADistanceNextPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMADistanceNextPort.TextChanged
        lblMADistanceNextPort.Text = txtMADistanceNextPort.Text
        procSetUncompletedMA()
    End Sub

    ''' <summary>
    ''' The CO dates, hours and quantities follow the same copy-then-mark pattern as the MA inputs,
    ''' but call procSetUncompletedCO instead of the MA routine.
    ''' </summary>
    Private Sub dtpCODisCome_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCODisCome.ValueChanged
        lblCODisCome.Text = dtpCODisCome.Value.ToShortDateString
        procSetUncompletedCO()
    End Sub

    Private Sub dtpCODisComp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCODisComp.ValueChanged
        lblCODisComp.Text = dtpCODisComp.Value.ToShortDateString
        procSetUncompletedCO()
    End Sub

    Private Sub dtpCOLoadCome_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCOLoadCome.ValueChanged
        lblCOLoadCome.Text = dtpCOLoadCome.Value.ToShortDateString
        procSetUncompletedCO()
    End Sub

    Private Sub dtpCOLoadComp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCOLoadComp.ValueChanged
        lblCOLoadComp.Text = dtpCOLoadComp.Value.ToShortDateString
        procSetUncompletedCO()
    End Sub

    ''' <summary>
    ''' The label takes whatever text the hour box holds, unfinished mask entries included; no time
    ''' check happens in this handler.
    ''' </summary>
    Private Sub txtCODisComeHour_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODisComeHour.TextChanged
        lblCODisComeHour.Text = txtCODisComeHour.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCODisCompHour_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODisCompHour.TextChanged
        lblCODisCompHour.Text = txtCODisCompHour.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOLoadComeHour_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOLoadComeHour.TextChanged
        lblCOLoadComeHour.Text = txtCOLoadComeHour.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOLoadCompHour_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOLoadCompHour.TextChanged
        lblCOLoadCompHour.Text = txtCOLoadCompHour.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOGarbage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOGarbage.TextChanged
        lblCOGarbage.Text = txtCOGarbage.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOFW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOFW.TextChanged
        lblCOFW.Text = txtCOFW.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOFWOnBoard_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOFWOnBoard.TextChanged
        lblCOFWOnBoard.Text = txtCOFWOnBoard.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOTotalCargoOnBoard_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOTotalCargoOnBoard.TextChanged
        lblCOTotalCargoOnBoard.Text = txtCOTotalCargoOnBoard.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCODWTCarried_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODWTCarried.TextChanged
        lblCODWTCarried.Text = txtCODWTCarried.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOWaterDensity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOWaterDensity.TextChanged
        lblCOWaterDensity.Text = txtCOWaterDensity.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOFreeDWT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOFreeDWT.TextChanged
        lblCOFreeDWT.Text = txtCOFreeDWT.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCOFreeVolume_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOFreeVolume.TextChanged
        lblCOFreeVolume.Text = txtCOFreeVolume.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCODraftAFT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODraftAFT.TextChanged
        lblCODraftAFT.Text = txtCODraftAFT.Text
        procSetUncompletedCO()
    End Sub

    Private Sub txtCODraftFWD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODraftFWD.TextChanged
        lblCODraftFWD.Text = txtCODraftFWD.Text
        procSetUncompletedCO()
    End Sub

    Private Sub dbgItemFuelConsumption_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dbgItemFuelConsumption.CellValueChanged
    End Sub

    Private Sub dbgItemOilConsumption_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dbgItemOilConsumption.CellValueChanged
    End Sub

    ''' <summary>
    ''' Any cell change in the discharged or loaded cargo grids counts as a CO edit, whatever the
    ''' column or the new value.
    ''' </summary>
    Private Sub dbgCargoesDischarged_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dbgCargoesDischarged.CellValueChanged
        procSetUncompletedCO()
    End Sub

    Private Sub dbgCargoesLoaded_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dbgCargoesLoaded.CellValueChanged
        procSetUncompletedCO()
    End Sub
#End Region

#Region "Validating Procedures"
    ''' <summary>
    ''' Reads back the message a validator stored for the control in provErrEntry. A non-empty
    ''' message is shown in an error box after the prefix "Improper data entry !", focus returns to
    ''' the control, and True is returned. When this is called for many controls in a row, each
    ''' failing one shows its own box.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same check against provMessage, but silent: a stored message only moves focus to the control
    ''' and returns True, with no box shown.
    ''' </summary>
    Function funIsInvalidMessage(ByVal ValidatedControl As Control) As Boolean
        If provMessage.GetError(ValidatedControl).Length <> 0 Then
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Validator pattern shared by the proc helpers below. cancel_event starts as the caller's
    ''' value and is forced True when the input fails. True stores the message in provErrEntry, and
    ''' False clears it with an empty string. Because the flag is ByVal, its final value stays
    ''' inside the method, so the error provider is the only output. Passing True marks the control
    ''' as failing even when its text is fine.
    ''' </summary>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As System.Windows.Forms.TextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myTextBox), "Empty field not alowed !")
        Else
            provErrEntry.SetError(CObj(myTextBox), "")
        End If
    End Sub
    Private Sub procValidateCmbNoEmpty(ByVal myCmb As System.Windows.Forms.ComboBox, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myCmb), "Empty field not alowed !")
        Else
            provErrEntry.SetError(CObj(myCmb), "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty check for a DevExpress LookUpEdit, judged by its displayed Text rather than by
    ''' its EditValue.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.LookUpEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myCmb), "Empty field not alowed !")
        Else
            provErrEntry.SetError(CObj(myCmb), "")
        End If
    End Sub
    ''' <summary>
    ''' IsNumeric on the whole text decides, so empty text also fails with "Numeric values only !".
    ''' </summary>
    Private Sub procValidateTxtNumber(ByVal myTextBox As System.Windows.Forms.TextBox, ByVal cancel_event As Boolean)
        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myTextBox), "Numeric values only !")
        Else
            provErrEntry.SetError(CObj(myTextBox), "")
        End If
    End Sub
    ''' <summary>
    ''' Bounds come as strings, and "n" turns a bound off; each bound is compared only after the
    ''' numeric test passes. Example: min "0", max "n", text "-2". The text is numeric, the min
    ''' check finds -2 &lt; 0, and the error becomes "Values outside range: 0 and n". Text "5"
    ''' clears the error.
    ''' </summary>
    Private Sub procValidateTxtNumericInRange(ByVal myTextBox As System.Windows.Forms.TextBox, ByVal cancel_event As Boolean, ByVal myMinValue As String, ByVal myMaxValue As String)
        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myTextBox), "Numeric values only !")
        ElseIf (myMinValue <> "n" AndAlso CType(myTextBox.Text, Single) < StrToSng(myMinValue)) OrElse (myMaxValue <> "n" AndAlso CType(myTextBox.Text, Single) > StrToSng(myMaxValue)) Then
            provErrEntry.SetError(CObj(myTextBox), "Values outside range: " & myMinValue & " and " & myMaxValue)
        Else
            provErrEntry.SetError(CObj(myTextBox), "")
        End If
    End Sub
    ''' <summary>
    ''' An unfilled time box reads "  :" (two spaces and a colon) and is accepted here as empty. Any
    ''' other text must be exactly five characters long and parse with CDate. "14:30" passes,
    ''' "25:00" fails the parse, and "9:30" fails the length test.
    ''' </summary>
    Private Sub procValidateTxtHour(ByVal myTextBox As System.Windows.Forms.MaskedTextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text <> "  :" Then
            If myTextBox.Text.Length = 5 Then
                Try
                    ' x is discarded; only whether CDate throws matters.
                    Dim x As Date = CDate(myTextBox.Text)
                Catch ex As Exception
                    cancel_event = True
                End Try

            Else
                cancel_event = True
            End If
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myTextBox), "Improper data entry.")
        Else
            provErrEntry.SetError(CObj(myTextBox), "")
        End If
    End Sub
    ''' <summary>
    ''' Same rules as procValidateTxtHour, except that the empty mask "  :" is itself an error, so a
    ''' time must be entered.
    ''' </summary>
    Private Sub procValidateTxtHourNoEmpty(ByVal myTextBox As System.Windows.Forms.MaskedTextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text <> "  :" Then
            If myTextBox.Text.Length = 5 Then
                Try
                    Dim x As Date = CDate(myTextBox.Text)
                Catch ex As Exception
                    cancel_event = True
                End Try

            Else
                cancel_event = True
            End If
        Else
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(CObj(myTextBox), "Improper data entry.")
        Else
            provErrEntry.SetError(CObj(myTextBox), "")
        End If
    End Sub

    ''' <summary>
    ''' Applies the rules of procValidateTxtHourNoEmpty to a plain string. It returns the verdict
    ''' without touching any error provider, so it suits values that do not sit in a masked box.
    ''' </summary>
    Private Function funValidateTxtHourNoEmpty(ByVal HourString As String) As Boolean
        Dim valid As Boolean = False

        If HourString <> "  :" Then
            If HourString.Length = 5 Then
                Try
                    Dim x As Date = CDate(HourString)
                    valid = True
                Catch ex As Exception
                    valid = False
                End Try

            Else
                valid = False
            End If
        Else
            valid = False
        End If

        Return valid
    End Function
    ''' <summary>
    ''' Grid-cell validator that tests each character of the formatted value with IsNumeric, so only
    ''' plain digit strings pass. "120" passes, "12.5" and "-3" fail on the "." and the "-", and an
    ''' empty cell fails too. Failures go into the cell's ErrorText and mark the whole grid by
    ''' setting its Tag to "Error"; neither grid validator here resets Tag.
    ''' </summary>
    Private Sub procValidateDbgCellDigitsOnly(ByVal myDataGrid As DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs, ByVal cancel_event As Boolean, ByVal myMinValue As String, ByVal myMaxValue As String, ByVal myNumDigitsAfterDecimal As Integer)
        If e.FormattedValue.ToString.Length = 0 Then
            cancel_event = True
        Else
            For ii As Integer = 1 To e.FormattedValue.ToString.Length
                If Not IsNumeric(e.FormattedValue.ToString.Substring(ii - 1, 1)) Then
                    cancel_event = True
                End If
            Next
        End If
        If cancel_event Then
            ' Read-only cells are never flagged: their ErrorText is cleared even when the value
            ' fails.
            If myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False Then
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "Digits only!"
                myDataGrid.Tag = "Error"
            Else
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""

            End If
        ElseIf (myMinValue <> "n" AndAlso CType(e.FormattedValue, Single) < CType(myMinValue, Single)) OrElse (myMaxValue <> "n" AndAlso CType(e.FormattedValue, Single) > CType(myMaxValue, Single)) Then
            ' Out-of-range case. An editable cell gets the range message. A read-only cell is
            ' cleared instead and rewritten with the value rounded by FormatNumber to
            ' myNumDigitsAfterDecimal places.
            If myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False Then
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "Values outside range: " & myMinValue & " and " & myMaxValue
                myDataGrid.Tag = "Error"
            Else
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(CType(e.FormattedValue, Single), myNumDigitsAfterDecimal)
            End If
        Else
            ' A value that passes both tests keeps its text as typed; only the error is cleared.
            myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
        End If

    End Sub
    ''' <summary>
    ''' Works like the digits-only validator but judges the whole value with IsNumeric, so decimals
    ''' and signs can pass. A valid, in-range value is written back through FormatNumber, using the
    ''' current culture's number format: 3.14159 with myNumDigitsAfterDecimal 2 becomes 3.14.
    ''' </summary>
    Private Sub procValidateDbgCellNumericOnly(ByVal myDataGrid As DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs, ByVal cancel_event As Boolean, ByVal myMinValue As String, ByVal myMaxValue As String, ByVal myNumDigitsAfterDecimal As Integer)
        If Not IsNumeric(e.FormattedValue) Then
            cancel_event = True
        End If
        If cancel_event Then
            If myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False Then
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "Numeric values only!"
                myDataGrid.Tag = "Error"
            Else
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""

            End If
        ElseIf (myMinValue <> "n" AndAlso CType(e.FormattedValue, Single) < CType(myMinValue, Single)) OrElse (myMaxValue <> "n" AndAlso CType(e.FormattedValue, Single) > CType(myMaxValue, Single)) Then
            If myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False Then
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "Values outside range: " & myMinValue & " and " & myMaxValue
                myDataGrid.Tag = "Error"
            Else
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
                myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(CType(e.FormattedValue, Single), myNumDigitsAfterDecimal)
            End If
        Else
            myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ""
            ' Unlike the digits-only validator, a passing entry is reformatted here too, so the
            ' cell ends up with myNumDigitsAfterDecimal decimal places.
            myDataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(CType(e.FormattedValue, Single), myNumDigitsAfterDecimal)
        End If
    End Sub
    ''' <summary>
    ''' Checks each section the user edited: MA, CE and CO. An uncompleted section gets its full
    ''' check and a completed one gets the Monitoring variant. Every edited section is checked even
    ''' after one fails, so all their error markers are refreshed in one pass. The result is False
    ''' if any checked section failed, and True when nothing was edited.
    ''' </summary>
    Public Function ValidateControls() As Boolean
        Dim IsValid As Boolean = True
        Dim validControl As Boolean = True

        If DRMAItemIsEdited Then

            If Not _DRItemMAIsCompleted Then
                validControl = funValidateControlsMA()
            Else
                validControl = funValidateControlsMAMonitoring()
            End If
            If Not validControl Then IsValid = False

        End If

        If DRCEItemIsEdited Then

            If Not _DRItemCEIsCompleted Then
                validControl = funValidateControlsCE()
            Else
                validControl = funValidateControlsCEMonitoring()
            End If
            If Not validControl Then IsValid = False

        End If


        If DRCOItemIsEdited Then
            If Not _DRItemCOIsCompleted Then
                validControl = funValidateControlsCO()
            Else
                validControl = funValidateControlsCOMonitoring()
            End If
            If Not validControl Then IsValid = False
        End If

        Return IsValid
    End Function

    ''' <summary>
    ''' Monitoring check for a completed MA section. It re-reads the stored verdicts of the MA
    ''' controls and compares the item's begin and end dates with the report header. It raises or
    ''' clears monitoring entries on the parent form as it goes. ParentForm must be a frmVessel, or
    ''' each CType here throws.
    ''' </summary>
    Private Function funValidateControlsMAMonitoring() As Boolean
        Dim IsValid As Boolean = True

        ' Each list maps a non-deleted item's Count to its key, one for the current items and one
        ' for the last items. SortedList.Add throws ArgumentException if two such items share a
        ' Count.
        Dim SortCountPropMA As New SortedList(Of Integer, String)
        Dim SortCountPropLast As New SortedList(Of Integer, String)

        SortCountPropMA.Clear()
        For nn As Integer = 0 To CType(ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.Count - 1
            If Not CType(ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(nn).Value.IsDeleted Then
                SortCountPropMA.Add(CType(ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(nn).Value.Count, CType(ParentForm, frmVessel).DailyReport.DRItems.DRItemsCollection.ElementAt(nn).Key)
            End If

        Next

        SortCountPropLast.Clear()
        For nn As Integer = 0 To CType(ParentForm, frmVessel).DailyReport.DRItemsLast.DRItemsCollection.Count - 1
            If Not CType(ParentForm, frmVessel).DailyReport.DRItemsLast.DRItemsCollection.ElementAt(nn).Value.IsDeleted Then
                SortCountPropLast.Add(CType(ParentForm, frmVessel).DailyReport.DRItemsLast.DRItemsCollection.ElementAt(nn).Value.Count, CType(ParentForm, frmVessel).DailyReport.DRItemsLast.DRItemsCollection.ElementAt(nn).Key)
            End If
        Next

        ' Focusing the control and then cbtHelp moves focus out of it. In Windows Forms, that
        ' leave raises the control's Validating event when validation is enabled, so its handler
        ' can refresh the stored error before it is read. The same pair of Focus calls comes
        ' before each control below.
        txtMAOwnerVoyageDayNo.Focus()
        cbtHelp.Focus()
        ' A field can fail both checks, and each failure clears IsValid on its own. No failure
        ' stops the remaining checks, so every MA control below is examined.
        If funIsInvalidField(txtMAOwnerVoyageDayNo) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMAOwnerVoyageDayNo) Then
            IsValid = False
        End If

        txtMAChartererVoyageDayNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAChartererVoyageDayNo) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMAChartererVoyageDayNo) Then
            IsValid = False
        End If

        ' When the item's begin date differs from the header's DateDRBegin, monitoring code 1202
        ' for this report number and item queue is added if new; when they match, it is removed.
        ' Each branch then calls GetMonitoringData, with True as the second argument after an add
        ' and False after a removal, so the monitoring list follows the dates on every run.
        If dtpMADateBegin.Value <> CType(ParentForm, frmVessel).DailyReport.DRHeader.DateDRBegin Then
            provErrEntry.SetError(dtpMADateBegin, "Date begin different than daily report date begin")
            Dim monItem As New clsDRMonitoring(1202, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monItem)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)

            IsValid = False
        Else
            provErrEntry.SetError(dtpMADateBegin, "")
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1202, Me.DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        ' Same add-or-remove pattern for the end date against DateDREnd, under code 1203.
        If dtpMADateEnd.Value <> CType(ParentForm, frmVessel).DailyReport.DRHeader.DateDREnd Then
            provErrEntry.SetError(dtpMADateEnd, "Date end different than daily report date end")
            Dim monItem As New clsDRMonitoring(1203, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monItem)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)

            IsValid = False
        Else
            provErrEntry.SetError(dtpMADateEnd, "")
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1203, Me.DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        ' Begin and end must be exactly equal, time of day included, because CompareTo returns 0
        ' only then. This check writes to the same dtpMADateEnd error slot as the check above, so
        ' the later SetError decides what the end picker shows: a matching pair clears a message
        ' the end-date check just set.
        If CType(dtpMADateBegin.Value, Date).CompareTo(dtpMADateEnd.Value) <> 0 Then
            provErrEntry.SetError(dtpMADateEnd, "Date begin different than date end")
            Dim monItem As New clsDRMonitoring(1204, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, Me.DRItemQueue, "Kapitan", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(monItem)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)

            IsValid = False
        Else
            provErrEntry.SetError(dtpMADateEnd, "")
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1204, Me.DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If

        cmbMATimeZone.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMATimeZone) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMATimeZone) Then
            IsValid = False
        End If


        ' Besides the stored error, an unfilled "  :" time is rejected with its own message box.
        ' This happens only when the MA item is edited and DRItemMAIsCompleted is False.
        txtMAFromUTC.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAFromUTC) Then
            IsValid = False
        ElseIf DRMAItemIsEdited AndAlso Not DRItemMAIsCompleted AndAlso txtMAFromUTC.Text = "  :" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper From(LT) time", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            IsValid = False
        End If

        txtMAToUTC.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAToUTC) Then
            IsValid = False
        ElseIf DRMAItemIsEdited AndAlso Not DRItemMAIsCompleted AndAlso txtMAToUTC.Text = "  :" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper To(LT) time", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            IsValid = False
        End If


        cmbMAWeatherGeneral.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAWeatherGeneral) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMAWeatherGeneral) Then
            IsValid = False
        End If


        cmbMAWindDirection.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAWindDirection) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMAWindDirection) Then
            IsValid = False
        End If


        cmbMAWindForce.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAWindForce) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMAWindForce) Then
            IsValid = False
        End If

        cmbMAHullDirection.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAHullDirection) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMAHullDirection) Then
            IsValid = False
        End If

        cmbMASeaState.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMASeaState) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMASeaState) Then
            IsValid = False
        End If
        ' EOSP and COSP, like NOR, pilots, tugs, local port, anchor and next-port distance further
        ' down, are checked against provErrEntry only. A message in provMessage does not fail
        ' them.
        txtMAEOSP.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAEOSP) Then
            IsValid = False
        End If
        txtMACOSP.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMACOSP) Then
            IsValid = False
        End If
        txtMABerthed.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMABerthed) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMABerthed) Then
            IsValid = False
        End If
        txtMAUnberthed.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAUnberthed) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMAUnberthed) Then
            IsValid = False
        End If


        txtMADistance.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADistance) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMADistance) Then
            IsValid = False
        End If
        txtMANOR.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMANOR) Then
            IsValid = False
        End If


        txtMAPilotsNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAPilotsNo) Then
            IsValid = False
        End If
        txtMATugsNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMATugsNo) Then
            IsValid = False
        End If


        cmbMAPortsLocal.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAPortsLocal) Then
            IsValid = False
        End If


        cmbMANextPort.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMANextPort) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMANextPort) Then
            IsValid = False
        End If


        cmbMAAnchorOperation.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAAnchorOperation) Then
            IsValid = False
        End If
        If funIsInvalidMessage(cmbMAAnchorOperation) Then
            IsValid = False
        End If


        txtMAAnchor.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAAnchor) Then
            IsValid = False
        End If


        txtMADraftAFT.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADraftAFT) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMADraftAFT) Then
            IsValid = False
        End If


        txtMADraftFWD.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADraftFWD) Then
            IsValid = False
        End If
        If funIsInvalidMessage(txtMADraftFWD) Then
            IsValid = False
        End If


        txtMADistanceNextPort.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADistanceNextPort) Then
            IsValid = False
        End If


        ' Returns False if any single check failed. The monitoring entries and error markers set
        ' above stay in place whichever value is returned.
        Return IsValid
    End Function

#End Region

End Class
