' Validates the job edit dialog's inputs and keeps the job's due values in step with them.
' Per-control Validating handlers pass each control to small procedures that set or clear a
' message for that control on provErrEntry. funValidateControls walks the fields in a fixed order,
' moving focus through each one so its handler runs, and stops at the first invalid field.
' Value-changed handlers push period and alert edits into JobEdited, let it recompute, and refresh
' the due date, due hours and progress bar from it; each does nothing while flagLoadingData is
' set. Button handlers open modal dialogs on the same JobEdited and Vessel, and the group box
' custom buttons run the translator on the title or description.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors

Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"
    ''' <summary>
    ''' Flags the combo box when its text equals Content exactly, for example "-" for a placeholder
    ''' entry. A cancel_event that is already True also forces the error. Otherwise the error text
    ''' is cleared, so a corrected value removes an earlier message.
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(ByVal myCmb As ComboBoxEdit, ByVal Content As String, ByVal cancel_event As Boolean)
        If myCmb.Text = Content Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myCmb, "Improper selection !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Treats a value below MinValue or above MaxValue as out of range. With MinValue 1 and
    ''' MaxValue 365, the values 0 and 366 fail while 1 and 365 pass. The outcome is shown through
    ''' provErrEntry, as for the other checks.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As SpinEdit, ByVal cancel_event As Boolean)
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(mySpin, "Value out of range!")
        Else
            provErrEntry.SetError(mySpin, "")
        End If
    End Sub
    ''' <summary>
    ''' Only a Nothing EditValue counts as empty; any set date, whatever its value, clears the
    ''' error.
    ''' </summary>
    Private Sub procValidateDtpNoEmptyDX(ByVal myDtpDate As DateEdit, ByVal cancel_event As Boolean)
        If myDtpDate.EditValue Is Nothing Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myDtpDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myDtpDate, "")
        End If
    End Sub
    ''' <summary>
    ''' Returns False at the first field that funIsInvalidField reports, so later fields are not
    ''' checked. Returns True only when every field that applies to this job passes.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        'Validate the data entered into the form controls is in a valid state based on the table constraints
        'returns True if validate successful, exit if not

        Me.txtJobTitle.Focus() : btnHelp.Focus()
        ' Each field is focused and then focus moves to btnHelp. Leaving the control raises its
        ' Validating event in WinForms, so the handlers in this file refresh provErrEntry before
        ' funIsInvalidField looks at the field. The same pair precedes every check below.
        If funIsInvalidField(txtJobTitle) Then Return False
        Me.cmbDepartment.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbDepartment) Then Return False
        Me.cmbJobType.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbJobType) Then Return False
        Me.cmbIncharged.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbIncharged) Then Return False
        Me.txtDescription.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtDescription) Then Return False
        Me.cmbPeriod.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbPeriod) Then Return False
        Me.cmbMultireportMasterJob.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbMultireportMasterJob) Then Return False

        ' APN code and range fields apply only to job numbers starting with A or M, for example
        ' "A104" or "M7". "B12" or an empty number skips them, and the length test keeps Substring
        ' from failing on an empty string.
        If txtlblJobNumber.Text.Length > 0 AndAlso (txtlblJobNumber.Text.Substring(0, 1) = "A" Or txtlblJobNumber.Text.Substring(0, 1) = "M") Then
            Me.cmbAPNCode.Focus() : btnHelp.Focus()
            If funIsInvalidField(cmbAPNCode) Then Return False
            ' The unit is needed only when an APN code is present and does not start with X; a
            ' code of "X1" or an empty code skips it here.
            If cmbAPNCode.Text.Length > 0 AndAlso cmbAPNCode.Text.Substring(0, 1) <> "X" Then
                Me.cmbAPNUnit.Focus() : btnHelp.Focus()
                If funIsInvalidField(cmbAPNUnit) Then Return False
            End If
            Me.spinAPNRangeH.Focus() : btnHelp.Focus()
            If funIsInvalidField(spinAPNRangeH) Then Return False
            Me.spinAPNRangeL.Focus() : btnHelp.Focus()
            If funIsInvalidField(spinAPNRangeL) Then Return False
        End If

        'Check if it is generation date or hour/next due date set. These two will always have data together
        Select Case cmbPeriod.Text
            ' An empty period skips both the hours fields and the date fields.
            Case Is = ""
            Case Is = "Hours"
                Me.spinPeriodHours.Focus() : btnHelp.Focus()
                If funIsInvalidField(spinPeriodHours) Then Return False
                Me.spinDueHours.Focus() : btnHelp.Focus()
                If funIsInvalidField(spinDueHours) Then Return False
                Me.spinRunHoursAlert.Focus() : btnHelp.Focus()
                If funIsInvalidField(spinRunHoursAlert) Then Return False
            ' Any non-empty period other than Hours is treated as date based, so the day period
            ' spin and the due date must be valid.
            Case Else
                Me.spinPeriodDate.Focus() : btnHelp.Focus()
                If funIsInvalidField(spinPeriodDate) Then Return False
                Me.dtpDueDate.Focus() : btnHelp.Focus()
                If funIsInvalidField(dtpDueDate) Then Return False
        End Select

        'Check if it is due window
        If chkIsDueWindow.Checked Then
            ' The period spin matching the period type is passed together with the window type and
            ' window size. An empty period falls back to the date spin, like the date-based case.
            ' Only the cmbDueWindowType check below can make this block return False.
            Select Case cmbPeriod.Text
                Case Is = ""
                    funValidateIsDueWindow(cmbPeriod.Text, spinPeriodDate.Value, cmbDueWindowType.Text, spinDueWindow.Value)
                Case Is = "Hours"
                    funValidateIsDueWindow(cmbPeriod.Text, spinPeriodHours.Value, cmbDueWindowType.Text, spinDueWindow.Value)
                Case Else
                    funValidateIsDueWindow(cmbPeriod.Text, spinPeriodDate.Value, cmbDueWindowType.Text, spinDueWindow.Value)
            End Select
            Me.cmbDueWindowType.Focus() : btnHelp.Focus()
            If funIsInvalidField(cmbDueWindowType) Then Return False
        End If

        Return True
    End Function

#End Region

#Region "Lost Focus"

    ''' <summary>
    ''' Validating handlers run when a control loses focus, including the forced focus moves in
    ''' funValidateControls, and each hands its control to the matching check.
    ''' </summary>
    Private Sub txtJobTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtJobTitle.Validating
        procValidateTxtNoEmptyDX(txtJobTitle, e.Cancel)
    End Sub
    ''' <summary>
    ''' Both combos share this handler. The sender is cast, so these events must come only from
    ''' ComboBoxEdit controls.
    ''' </summary>
    Private Sub cmbEmpty_Validating(sender As Object, e As CancelEventArgs) Handles cmbIncharged.Validating, cmbPeriod.Validating
        Dim ctl As ComboBoxEdit = CType(sender, ComboBoxEdit)
        procValidateCmbNoEmptyDX(ctl, e.Cancel)
    End Sub
    ''' <summary>
    ''' Department and job type fail while they still show the "-" entry.
    ''' </summary>
    Private Sub cmbContent_Validating(sender As Object, e As CancelEventArgs) Handles cmbDepartment.Validating, cmbJobType.Validating
        Dim ctl As ComboBoxEdit = CType(sender, ComboBoxEdit)
        procValidateCmbNoContentDX(ctl, "-", e.Cancel)
    End Sub
    Private Sub cmbAPNCode_Validating(sender As Object, e As CancelEventArgs) Handles cmbAPNCode.Validating
        procValidateLoopNoEmptyDX(cmbAPNCode, e.Cancel)
    End Sub
    Private Sub cmbAPNUnit_Validating(sender As Object, e As CancelEventArgs) Handles cmbAPNUnit.Validating
        ' Unlike funValidateControls, an empty APN code still requires a unit here. Only a code
        ' starting with X, such as "X5", skips the check.
        If cmbAPNCode.Text.Length > 0 Then
            If cmbAPNCode.Text.Substring(0, 1) <> "X" Then
                procValidateCmbNoEmptyDX(cmbAPNUnit, e.Cancel)
            End If
        Else
            procValidateCmbNoEmptyDX(cmbAPNUnit, e.Cancel)
        End If
    End Sub
    Private Sub cmbMultireportMasterJob_Validating(sender As Object, e As CancelEventArgs) Handles cmbMultireportMasterJob.Validating
        ' A non-empty entry is looked up by number in the vessel's job data through clsMAJob.
        If cmbMultireportMasterJob.Text <> "" Then
            Dim vessMultiMasterJobExist As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
            vessMultiMasterJobExist.LoadByNumber(cmbMultireportMasterJob.Text, True)
            ' Passing the combo's own text as Content guarantees a match, so a number that finds
            ' no job, such as "9999", always gets the error.
            If vessMultiMasterJobExist.Count = 0 Then
                'master job in combo box must be existing job
                Me.procValidateCmbNoContentDX(cmbMultireportMasterJob, cmbMultireportMasterJob.Text, e.Cancel)
            Else
                ' A found job is flagged only if its text is "0".
                Me.procValidateCmbNoContentDX(cmbMultireportMasterJob, "0", e.Cancel)
            End If
        Else
            ' An empty text never equals "0", so an empty combo always has its error cleared.
            Me.procValidateCmbNoContentDX(cmbMultireportMasterJob, "0", e.Cancel)
        End If
    End Sub
    Private Sub txtDescription_Validating(sender As Object, e As CancelEventArgs) Handles txtDescription.Validating
        procValidateMemoNoEmptyDX(txtDescription, e.Cancel)
    End Sub
    Private Sub dtpDueDate_Validating(sender As Object, e As CancelEventArgs) Handles dtpDueDate.Validating
        procValidateDtpNoEmptyDX(dtpDueDate, e.Cancel)
    End Sub
    Private Sub spinPeriodDate_Validating(sender As Object, e As CancelEventArgs) Handles spinPeriodDate.Validating
        procValidateSpinInRangeDX(spinPeriodDate, e.Cancel)
    End Sub
    Private Sub spinPeriodHours_Validating(sender As Object, e As CancelEventArgs) Handles spinPeriodHours.Validating
        procValidateSpinInRangeDX(spinPeriodHours, e.Cancel)
    End Sub
    Private Sub spinRunHoursAlert_Validating(sender As Object, e As CancelEventArgs) Handles spinRunHoursAlert.Validating
        procValidateSpinInRangeDX(spinRunHoursAlert, e.Cancel)
    End Sub
    Private Sub spinAPNRangeH_Validating(sender As Object, e As CancelEventArgs) Handles spinAPNRangeH.Validating
        procValidateSpinInRangeDX(spinAPNRangeH, e.Cancel)
    End Sub
    Private Sub spinAPNRangeL_Validating(sender As Object, e As CancelEventArgs) Handles spinAPNRangeL.Validating
        procValidateSpinInRangeDX(spinAPNRangeL, e.Cancel)
    End Sub
#End Region

#Region "Value Changed"
    ''' <summary>
    ''' flagLoadingData keeps these handlers from rewriting JobEdited and the controls while the
    ''' form is being filled.
    ''' </summary>
    Private Sub spinPeriodDate_EditValueChanged(sender As Object, e As EventArgs) Handles spinPeriodDate.EditValueChanged
        If flagLoadingData Then
            Exit Sub
        End If

        ' The new period goes into JobEdited first and SetDueDatesHours(False) recomputes from it.
        ' Only then are DueDate and PercentGone read back, so this order matters.
        With Me.JobEdited
            .Period = spinPeriodDate.Value
            .SetDueDatesHours(False)
            dtpDueDate.DateTime = .DueDate
            ' When the job is overdue, the bar's maximum grows past 100. A PercentGone of 130 sets
            ' the maximum to 130, so the bar shows full instead of going past its range; otherwise
            ' the maximum stays at 100.
            If .PercentGone > 100 Then
                progAlreadyGone.Properties.Maximum = .PercentGone
            Else
                progAlreadyGone.Properties.Maximum = 100
            End If
            progAlreadyGone.Text = .PercentGone.ToString
            procSetProgressColour()
        End With
    End Sub
    Private Sub spinPeriodHours_EditValueChanged(sender As Object, e As EventArgs) Handles spinPeriodHours.EditValueChanged
        If flagLoadingData Then
            Exit Sub
        End If

        With Me.JobEdited
            ' Follows the same sequence as the day period, but the recomputed due run hours go
            ' into spinDueHours.
            .Period = spinPeriodHours.Value
            .SetDueDatesHours(False)
            spinDueHours.Value = .DueRunHours
            If .PercentGone > 100 Then
                progAlreadyGone.Properties.Maximum = .PercentGone
            Else
                progAlreadyGone.Properties.Maximum = 100
            End If
            progAlreadyGone.Text = .PercentGone.ToString
            procSetProgressColour()
        End With
    End Sub
    Private Sub spinRunHoursAlert_EditValueChanged(sender As Object, e As EventArgs) Handles spinRunHoursAlert.EditValueChanged
        If flagLoadingData Then
            Exit Sub
        End If

        With JobEdited
            ' Only the progress display is refreshed here; no due date or due hours control is
            ' written.
            .RunHoursAlert = spinRunHoursAlert.Value
            .SetDueDatesHours(False)
            If .PercentGone > 100 Then
                progAlreadyGone.Properties.Maximum = .PercentGone
            Else
                progAlreadyGone.Properties.Maximum = 100
            End If
            progAlreadyGone.Text = .PercentGone.ToString
            procSetProgressColour()
        End With
    End Sub
    ''' <summary>
    ''' Gives range feedback as the user types, before Validating runs, using the same inclusive
    ''' bounds. The handlers below repeat this check for each of the other spins.
    ''' </summary>
    Private Sub spinPeriodDate_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodDate.TextChanged
        If Me.flagLoadingData Then Exit Sub
        If spinPeriodDate.Value >= spinPeriodDate.Properties.MinValue And spinPeriodDate.Value <= spinPeriodDate.Properties.MaxValue Then
            provErrEntry.SetError(spinPeriodDate, "")
        Else
            provErrEntry.SetError(spinPeriodDate, "Value out of range!")
        End If
    End Sub
    Private Sub spinPeriodHours_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodHours.TextChanged
        If Me.flagLoadingData Then Exit Sub
        If spinPeriodHours.Value >= spinPeriodHours.Properties.MinValue And spinPeriodHours.Value <= spinPeriodHours.Properties.MaxValue Then
            provErrEntry.SetError(spinPeriodHours, "")
        Else
            provErrEntry.SetError(spinPeriodHours, "Value out of range!")
        End If
    End Sub
    Private Sub spinRunHoursAlert_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursAlert.TextChanged
        If Me.flagLoadingData Then Exit Sub
        If spinRunHoursAlert.Value >= spinRunHoursAlert.Properties.MinValue And spinRunHoursAlert.Value <= spinRunHoursAlert.Properties.MaxValue Then
            provErrEntry.SetError(spinRunHoursAlert, "")
        Else
            provErrEntry.SetError(spinRunHoursAlert, "Value out of range!")
        End If
    End Sub
    Private Sub spinAPNRangeH_TextChanged(sender As Object, e As EventArgs) Handles spinAPNRangeH.TextChanged
        If Me.flagLoadingData Then Exit Sub
        If spinAPNRangeH.Value >= spinAPNRangeH.Properties.MinValue And spinAPNRangeH.Value <= spinAPNRangeH.Properties.MaxValue Then
            provErrEntry.SetError(spinAPNRangeH, "")
        Else
            provErrEntry.SetError(spinAPNRangeH, "Value out of range!")
        End If
    End Sub
    Private Sub spinAPNRangeL_TextChanged(sender As Object, e As EventArgs) Handles spinAPNRangeL.TextChanged
        If Me.flagLoadingData Then Exit Sub
        If spinAPNRangeL.Value >= spinAPNRangeL.Properties.MinValue And spinAPNRangeL.Value <= spinAPNRangeL.Properties.MaxValue Then
            provErrEntry.SetError(spinAPNRangeL, "")
        Else
            provErrEntry.SetError(spinAPNRangeL, "Value out of range!")
        End If
    End Sub

#End Region

#Region "Button Click"

    Private Sub cbtChangeComponent_Click(sender As Object, e As EventArgs) Handles cbtChangeComponent.Click
        ' Using disposes each modal dialog once it closes. Each dialog receives the same JobEdited
        ' instance as this form.
        Using dlg As New dlgJobComponentChange(JobEdited, Vessel)
            dlg.ShowDialog(Me)
        End Using
    End Sub

    Private Sub cbtTrendAdvancedReports_Click(sender As Object, e As EventArgs) Handles cbtTrendAdvancedReports.Click
        ' The final argument selects which trend set the dialog works on.
        Using dlg As New dlgTrendsSelect(JobEdited, Vessel.DatabaseConnectionString, Vessel.ItemStamp, "AdvancedReportTrends")
            dlg.ShowDialog(Me)
        End Using
    End Sub
    Private Sub cbtTrendReportsValues_Click(sender As Object, e As EventArgs) Handles cbtTrendReportsValues.Click
        Using dlg As New dlgTrendsSelect(JobEdited, Vessel.DatabaseConnectionString, Vessel.ItemStamp, "ReportValuesTrends")
            dlg.ShowDialog(Me)
        End Using
    End Sub
    Private Sub cbtReportExclusions_Click(sender As Object, e As EventArgs) Handles cbtReportExclusions.Click
        Using dlg As New dlgJobReportingExclusions(JobEdited, Vessel)
            dlg.ShowDialog(Me)
        End Using
    End Sub
#End Region

#Region "Custom Button Click"
    Private Sub gboxJobGeneral_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles gboxJobGeneral.CustomButtonClick
        ' Buttons are told apart by VisibleIndex, so reordering or hiding buttons in the group box
        ' changes which action runs.
        Select Case e.Button.Properties.VisibleIndex
            Case Is = 0
                ' The title is passed in "Replace" mode.
                Using dlg As New dlgTranslator(txtJobTitle.Text, "Replace")
                    dlg.ShowDialog(Me)
                End Using
                ' The translation result is read from shared state on frmZALVINIA.ZALVINIA and then
                ' reset, so a later translation never picks up an old result.
                If frmZALVINIA.ZALVINIA.IsTranslated Then
                    txtJobTitle.Text = frmZALVINIA.ZALVINIA.TranslationResult
                    frmZALVINIA.ZALVINIA.IsTranslated = False
                    frmZALVINIA.ZALVINIA.TranslationResult = ""
                End If
            Case Is = 1
                ' Description translation is allowed only when the job has no LayoutItemStamp; a
                ' job based on a layout shows a message instead.
                If JobEdited.LayoutItemStamp = "" Then
                    Using dlg As New dlgTranslator(txtDescription.Text, "Append")
                        dlg.ShowDialog(Me)
                    End Using
                    If frmZALVINIA.ZALVINIA.IsTranslated Then
                        ' The result is read and reset the same way as for the title.
                        txtDescription.Text = frmZALVINIA.ZALVINIA.TranslationResult
                        frmZALVINIA.ZALVINIA.IsTranslated = False
                        frmZALVINIA.ZALVINIA.TranslationResult = ""
                    End If
                Else
                    XtraMessageBox.Show("Job based on layout. Translate job layout description", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
        End Select
    End Sub

#End Region

End Class
