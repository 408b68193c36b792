' Event handlers and helpers of the job edit dialog keep the JobEdited object in step with the
' dialog's combo, spin, check and date controls, and mark bad entries on the provErrEntry error
' provider. All the selection handlers except the due date one do nothing while flagLoadingData is
' set, so filling controls from code leaves the job untouched. Department and job type choices
' rebuild the job number, and layout choices load layout data and lock or unlock the fields a
' layout supplies. Due window controls push type and value into JobEdited, call
' SetDueDatesHours(False), then refresh buttons and the progress bar colour. Errors left on the
' provider are later read by funIsInvalidField, which reports them and moves focus to the control.
Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns 1 when the due window is strictly shorter than the period. Otherwise it returns -1
    ''' when only the period is in hours, -2 when only the window is in hours, -3 when either type
    ''' is empty, or -4 when the window is too long. Both values are converted to a common count:
    ''' hours stay hours, days stay days, weeks are times 7, months times 30 and years times 365.
    ''' For example, a period of 2 Months gives 60 and a window of 3 Weeks gives 21, so the result
    ''' is 1; a window of 9 Weeks gives 63, so the result is -4.
    ''' </summary>
    Private Function funValidateIsDueWindow(ByVal PeriodType As String, ByVal PeriodValue As Integer, ByVal DueWindowPeriod As String, ByVal DueWindowValue As Integer) As Integer
        'If it returns 1 pass
        Dim PeriodNo As Integer = 0
        Dim DueWindowNo As Integer = 0
        Dim OpRes As Integer = 0

        ' check equal type in hours
        If PeriodType = "Hours" And DueWindowPeriod <> "Hours" Then
            OpRes = -1
        End If
        If PeriodType <> "Hours" And DueWindowPeriod = "Hours" Then
            OpRes = -2
        End If
        ' This check comes after the two hour checks, so an empty type overrides -1 or -2 and the
        ' result becomes -3.
        If PeriodType = "" Or DueWindowPeriod = "" Then
            OpRes = -3
        End If
        ' Both types are converted only when they are non-empty and either both hours or both
        ' calendar units. A type outside the listed names leaves its count at 0.
        If OpRes = 0 Then
            Select Case PeriodType
                Case ""
                    PeriodNo = 0
                Case "Hours"
                    PeriodNo = PeriodValue
                Case "Days"
                    PeriodNo = PeriodValue
                Case "Weeks"
                    PeriodNo = (PeriodValue * 7)
                Case "Months"
                    PeriodNo = PeriodValue * 30
                Case "Years"
                    PeriodNo = PeriodValue * 365
            End Select

            Select Case DueWindowPeriod
                Case ""
                    DueWindowNo = 0
                Case "Hours"
                    DueWindowNo = DueWindowValue
                Case "Days"
                    DueWindowNo = DueWindowValue
                Case "Weeks"
                    DueWindowNo = DueWindowValue * 7
                Case "Months"
                    DueWindowNo = DueWindowValue * 30
                Case "Years"
                    DueWindowNo = DueWindowValue * 365
            End Select
            ' Equal lengths also fail. For example, 4 Weeks and 28 Days both give 28, so the
            ' result is -4. A period type outside the list gives 0, so any window fails against
            ' it.
            If DueWindowNo >= PeriodNo Then
                OpRes = -4 ' DueWindow too big
            Else
                OpRes = 1
            End If
        End If
        Return OpRes
    End Function

    ''' <summary>
    ''' Sets the colour of progAlreadyGone from JobEdited: green when not yet due, orange when
    ''' inside the alert or due window, red when overdue, and gray when the job is inactive or no
    ''' case matched. It reads DueDate and the window fields, so it has to run after
    ''' SetDueDatesHours has recalculated them.
    ''' </summary>
    Private Sub procSetProgressColour()
        Dim flag As String = ""
        ' WindowStart starts out equal to DueDate. A DueWindowType outside D, W, M or Y therefore
        ' leaves a window of zero length, and the bar turns orange only on the due date itself.
        Dim WindowStart As Date = Today
        With JobEdited
            WindowStart = .DueDate
            If .IsActive Then
                If .PeriodType = "H" Then
                    ' Hour-based jobs compare PercentGone with RunHoursAlert. For example, with an
                    ' alert of 80, a value of 50 is green, 85 is orange and 110 is red. A negative
                    ' PercentGone sets no flag, so the bar is gray.
                    If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then
                        flag = "G"
                    End If
                    If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
                        flag = "O"
                    End If
                    If .PercentGone > 100 Then
                        flag = "R"
                    End If
                Else
                    ' Date jobs without a due window go orange only on the due date itself and red
                    ' from the following day.
                    If Not .IsDueWindow Then
                        If .DueDate > Today Then
                            flag = "G"
                        End If
                        If .DueDate = Today Then
                            flag = "O"
                        End If
                        If .DueDate < Today Then
                            flag = "R"
                        End If
                    Else
                        ' The window opens DueWindowValue units before DueDate, using 30-day
                        ' months and 365-day years. For example, a due date on the 20th with a
                        ' 2-week window opens on the 6th, so on the 10th the bar is orange.
                        Select Case .DueWindowType
                            Case "D"
                                WindowStart = .DueDate.AddDays(-.DueWindowValue)
                            Case "W"
                                WindowStart = .DueDate.AddDays(-.DueWindowValue * 7)
                            Case "M"
                                WindowStart = .DueDate.AddDays(-.DueWindowValue * 30)
                            Case "Y"
                                WindowStart = .DueDate.AddDays(-.DueWindowValue * 365)
                        End Select
                        If Today < WindowStart Then
                            flag = "G"
                        End If
                        If (Today >= WindowStart) And (Today <= .DueDate) Then
                            flag = "O"
                        End If
                        If Today > .DueDate Then
                            flag = "R"
                        End If
                    End If
                End If
            Else
                ' N has no case of its own below, so inactive jobs fall through to gray.
                flag = "N"
            End If
        End With
        ' The start and end colours are set to the same value, so the bar is drawn in one solid
        ' colour.
        Select Case flag
            Case "G"
                progAlreadyGone.Properties.StartColor = Color.Green
                progAlreadyGone.Properties.EndColor = Color.Green
            Case "O"
                progAlreadyGone.Properties.StartColor = Color.Orange
                progAlreadyGone.Properties.EndColor = Color.Orange
            Case "R"
                progAlreadyGone.Properties.StartColor = Color.Red
                progAlreadyGone.Properties.EndColor = Color.Red
            Case Else
                progAlreadyGone.Properties.StartColor = Color.Gray
                progAlreadyGone.Properties.EndColor = Color.Gray
        End Select
    End Sub


    ''' <summary>
    ''' Passes the current department and job type texts so the number is rebuilt from both. The
    ''' third argument is False in New mode and True in Edit mode. In any other mode the number is
    ''' not rebuilt, but the label is still refreshed.
    ''' </summary>
    Private Sub cmbDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDepartment.SelectedIndexChanged
        If Not flagLoadingData Then
            If flagOpenMode = "New" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, False)
            End If
            If flagOpenMode = "Edit" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, True)
            End If
            txtlblJobNumber.Text = JobEdited.JobNumber
            ' rise error
            If cmbDepartment.Text = "-" Then
                provErrEntry.SetError(cmbDepartment, "Improper incharged !")
            Else
                provErrEntry.SetError(cmbDepartment, "")
            End If

        End If
    End Sub


    ''' <summary>
    ''' Does the same job number rebuild as the department handler. It also clears the errors on the
    ''' APN code and APN location fields and refreshes the buttons.
    ''' </summary>
    Private Sub cmbJobType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJobType.SelectedIndexChanged
        If Not flagLoadingData Then
            If flagOpenMode = "New" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, False)
            End If
            If flagOpenMode = "Edit" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, True)
            End If
            txtlblJobNumber.Text = JobEdited.JobNumber
            ' rise error
            If cmbJobType.Text = "-" Then
                provErrEntry.SetError(cmbJobType, "Improper department !")
            Else
                provErrEntry.SetError(cmbJobType, "")
            End If
            provErrEntry.SetError(cmbAPNCode, "")
            provErrEntry.SetError(txtAPNLocation, "")
            procSetUpButtons()
        End If
    End Sub


    ''' <summary>
    ''' Looks up the layout by number, loads the last report data, then fills the layout fields
    ''' through procGetLayoutData. A non-empty LayoutItemStamp means an existing layout was found,
    ''' so the fields it supplies are locked. An empty stamp unlocks them for a new layout.
    ''' </summary>
    Private Sub cmbLayoutNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLayoutNumber.SelectedIndexChanged
        If Not flagLoadingData Then
            JobEdited.GetLayoutDataByNumber(cmbLayoutNumber.Text)
            JobEdited.GetLastReportData()
            procGetLayoutData(JobEdited.LayoutItemStamp)
            If JobEdited.LayoutItemStamp <> "" Then
                cmbAdvancedReportTitle.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True
                cmbIncharged.Properties.ReadOnly = True
                cmbPeriod.Properties.ReadOnly = True
                ' Only the spin editors for the current period kind are toggled: hours and alert
                ' for Hours, the date spin otherwise. The other spins keep their previous
                ' read-only state.
                Select Case cmbPeriod.Text
                    Case "Hours"
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = True
                End Select
            Else
                JobEdited.GetLayoutDataByNumber(cmbLayoutNumber.Text)
                JobEdited.GetLastReportData()
                procGetLayoutData(JobEdited.LayoutItemStamp)
                'preset for new layout
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                txtDescription.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                cmbPeriod.Properties.ReadOnly = False
                Select Case cmbPeriod.Text
                    Case "Hours"
                        spinPeriodHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                End Select
            End If
            procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Works like the layout number handler but looks up the layout by title. In the not-found
    ''' branch only the last report data is reloaded before the fields are unlocked.
    ''' </summary>
    Private Sub cmbLayoutTitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLayoutTitle.SelectedIndexChanged
        If Not flagLoadingData Then
            JobEdited.GetLayoutDataByTitle(cmbLayoutTitle.Text)
            JobEdited.GetLastReportData()
            procGetLayoutData(JobEdited.LayoutItemStamp)
            If JobEdited.LayoutItemStamp <> "" Then
                cmbAdvancedReportTitle.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True
                cmbIncharged.Properties.ReadOnly = True
                cmbPeriod.Properties.ReadOnly = True
                Select Case cmbPeriod.Text
                    Case "Hours"
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = True
                End Select
            Else
                'preset for new layout
                cmbAdvancedReportTitle.Properties.ReadOnly = False
                JobEdited.GetLastReportData()
                txtDescription.Properties.ReadOnly = False
                cmbIncharged.Properties.ReadOnly = False
                cmbPeriod.Properties.ReadOnly = False
                Select Case cmbPeriod.Text
                    Case "Hours"
                        spinPeriodHours.Properties.ReadOnly = False
                        spinRunHoursAlert.Properties.ReadOnly = False
                    Case Else
                        spinPeriodDate.Properties.ReadOnly = False
                End Select
            End If
            procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Loads the advanced report chosen by title into JobEdited; View Advanced Report later opens
    ''' it by AdvancedReportItemStamp.
    ''' </summary>
    Private Sub cmbAdvancedReportTitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdvancedReportTitle.SelectedIndexChanged
        If Not flagLoadingData Then
            JobEdited.GetAdvancedReportDataByTitle(cmbAdvancedReportTitle.Text)
            procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' An empty period is marked as an error and leaves PeriodType unchanged. Otherwise PeriodType
    ''' stores the first letter, for example "Hours" becomes "H", which is the code
    ''' procSetProgressColour tests.
    ''' </summary>
    Private Sub cmbPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeriod.SelectedIndexChanged
        If Not flagLoadingData Then
            If cmbPeriod.Text = "" Then
                provErrEntry.SetError(cmbPeriod, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbPeriod, "")
                JobEdited.PeriodType = cmbPeriod.Text.Substring(0, 1)
            End If
            ' The unit label shows "-" for hours and for unknown text.
            Select Case cmbPeriod.Text
                Case "Hours"
                    lblPeriodType.Text = "-"
                Case "Days"
                    lblPeriodType.Text = "days"
                Case "Weeks"
                    lblPeriodType.Text = "weeks"
                Case "Months"
                    lblPeriodType.Text = "months"
                Case "Years"
                    lblPeriodType.Text = "years"
                Case Else
                    lblPeriodType.Text = "-"
            End Select
            procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Only acts while the due window box is checked. Unchecked, the window is switched off in
    ''' JobEdited with type "" and value 1, and its error is cleared.
    ''' </summary>
    Private Sub cmbDueWindowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDueWindowType.SelectedIndexChanged

        If Not flagLoadingData Then
            If chkIsDueWindow.Checked Then
                If cmbDueWindowType.Text = "" Then
                    provErrEntry.SetError(cmbDueWindowType, "Empty field not alowed !")
                Else
                    provErrEntry.SetError(cmbDueWindowType, "")
                End If
                Select Case cmbDueWindowType.Text
                    Case "Hours"
                        lblDueWindowPeriod.Text = "-"
                    Case "Days"
                        lblDueWindowPeriod.Text = "days"
                    Case "Weeks"
                        lblDueWindowPeriod.Text = "weeks"
                    Case "Months"
                        lblDueWindowPeriod.Text = "months"
                    Case "Years"
                        lblDueWindowPeriod.Text = "years"
                    Case Else
                        lblDueWindowPeriod.Text = "-"
                End Select
                With JobEdited
                    .IsDueWindow = True
                    ' Maps the shown name to the single-letter code that procSetProgressColour
                    ' expects.
                    Select Case cmbDueWindowType.Text
                        Case "Days"
                            .DueWindowType = "D"
                        Case "Weeks"
                            .DueWindowType = "W"
                        Case "Months"
                            .DueWindowType = "M"
                        Case "Years"
                            .DueWindowType = "Y"
                        Case Else
                            ' Hours or any unknown name leaves DueWindowType as it was and blanks
                            ' the label that was just set above.
                            lblDueWindowPeriod.Text = ""
                    End Select
                    .DueWindowValue = spinDueWindow.Value
                    ' Recalculates due dates before the buttons and colour are refreshed, because
                    ' procSetProgressColour reads the new DueDate.
                    .SetDueDatesHours(False)
                End With
                procSetUpButtons()
                procSetProgressColour()
            Else
                With JobEdited
                    .IsDueWindow = False
                    .DueWindowType = ""
                    .DueWindowValue = 1
                    .SetDueDatesHours(False)
                End With
                provErrEntry.SetError(cmbDueWindowType, "")
                procSetUpButtons()
                procSetProgressColour()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box builds the window from the current type combo and spin value. Clearing it
    ''' resets the window to type "" and value 1 and clears the type error, so unticking and ticking
    ''' again restores the window from the controls.
    ''' </summary>
    Private Sub chkIsDueWindow_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsDueWindow.CheckedChanged

        If Not flagLoadingData Then

            If chkIsDueWindow.Checked Then
                With JobEdited
                    .IsDueWindow = True
                    Select Case cmbDueWindowType.Text
                        Case "Days"
                            JobEdited.DueWindowType = "D"
                        Case "Weeks"
                            JobEdited.DueWindowType = "W"
                        Case "Months"
                            JobEdited.DueWindowType = "M"
                        Case "Years"
                            JobEdited.DueWindowType = "Y"
                        Case Else
                            lblDueWindowPeriod.Text = ""
                    End Select
                    .DueWindowValue = spinDueWindow.Value
                    .SetDueDatesHours(False)
                End With
                procSetUpButtons()
                procSetProgressColour()
            Else
                With JobEdited
                    .IsDueWindow = False
                    .DueWindowType = ""
                    .DueWindowValue = 1
                    .SetDueDatesHours(False)
                End With
                provErrEntry.SetError(cmbDueWindowType, "")
                procSetUpButtons()
                procSetProgressColour()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the same sequence as the check box handler, except that the unchecked branch does not
    ''' refresh the buttons.
    ''' </summary>
    Private Sub spinDueWindow_EditValueChanged(sender As Object, e As EventArgs) Handles spinDueWindow.EditValueChanged
        If Not flagLoadingData Then
            If chkIsDueWindow.Checked Then
                With JobEdited
                    .IsDueWindow = True
                    Select Case cmbDueWindowType.Text
                        Case "Days"
                            JobEdited.DueWindowType = "D"
                        Case "Weeks"
                            JobEdited.DueWindowType = "W"
                        Case "Months"
                            JobEdited.DueWindowType = "M"
                        Case "Years"
                            JobEdited.DueWindowType = "Y"
                        Case Else
                            lblDueWindowPeriod.Text = ""
                    End Select
                    .DueWindowValue = spinDueWindow.Value
                    .SetDueDatesHours(False)
                End With
                procSetUpButtons()
                procSetProgressColour()
            Else
                With JobEdited
                    .IsDueWindow = False
                    .DueWindowType = ""
                    .DueWindowValue = 1
                    .SetDueDatesHours(False)
                End With
                provErrEntry.SetError(cmbDueWindowType, "")
                procSetProgressColour()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the spin value against its own MinValue and MaxValue and sets or clears the range
    ''' error to match.
    ''' </summary>
    Private Sub spinDueWindow_TextChanged(sender As Object, e As EventArgs) Handles spinDueWindow.TextChanged
        If Not flagLoadingData Then
            If spinDueWindow.Value >= spinDueWindow.Properties.MinValue And spinDueWindow.Value <= spinDueWindow.Properties.MaxValue Then
                provErrEntry.SetError(spinDueWindow, "")
            Else
                provErrEntry.SetError(spinDueWindow, "Value out of range!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only marks an empty choice; nothing is written to JobEdited here.
    ''' </summary>
    Private Sub cmbIncharged_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIncharged.SelectedIndexChanged
        If Not flagLoadingData Then
            If cmbIncharged.Text = "" Then
                provErrEntry.SetError(cmbIncharged, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbIncharged, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, this one runs even while flagLoadingData is set. An EditValue of
    ''' Nothing marks the date as empty.
    ''' </summary>
    Private Sub dtpDueDate_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpDueDate.DateTimeChanged
        If dtpDueDate.EditValue Is Nothing Then
            provErrEntry.SetError(dtpDueDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(dtpDueDate, "")
        End If
    End Sub

    ''' <summary>
    ''' ManageFrame is asked to open a frame keyed by JLAYDLG plus the vessel stamp. Only if it
    ''' agrees is the layout loaded by the code name in cmbLayoutNumber and shown read-only in a
    ''' dialog owned by this form; otherwise a message is shown.
    ''' </summary>
    Private Sub cbtViewJobLayout_Click(sender As Object, e As EventArgs) Handles cbtViewJobLayout.Click
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" + Vessel.ItemStamp, 2, "View") Then
            Dim tmpJobLayout As New clsMAJobLayout(Vessel.DatabaseConnectionString)
            tmpJobLayout.LoadByCodeName(cmbLayoutNumber.Text)
            Dim NewForm As New dlgJobLayoutNewEdit(tmpJobLayout, Vessel, "View", "JobNewEdit")
            NewForm.Show(Me)
        Else
            Dim msgResp As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the layout viewer but with its own ADVRDLG key. The report is
    ''' loaded from JobEdited.AdvancedReportItemStamp, not from the combo text.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewAdvancedReport.Click
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" + Vessel.ItemStamp, 2, "View") Then
            Dim tmpJobLayout As New clsMAAdvancedReport(Vessel.DatabaseConnectionString)
            tmpJobLayout.LoadByItemStamp(JobEdited.AdvancedReportItemStamp)
            Dim NewForm As New dlgAdvancedReportNewEdit(tmpJobLayout, Vessel, "View", "JobNewEdit")
            NewForm.Show(Me)
        Else
            Dim msgResp As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class

#Region " CONTROL VALIDATION "
Partial Public Class dlgJobNewEdit

    ''' <summary>
    ''' Returns True when the provider holds an error text for the control. In that case it first
    ''' shows the text after a fixed prefix and moves focus to the control. A caller checking fields
    ''' in turn can stop at the first True. A non-zero text length counts as True in the If test.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length Then

            ' There was an error!
            Dim msgResp As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString(), "", MessageBoxButtons.OK, MessageBoxIcon.Hand)

            ' Give the text box the input focus). 
            ValidatedControl.Focus()

            ' Stay on the current control, 
            '   so that the user can try to 
            '   fix his mistake.
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function

    ''' <summary>
    ''' Empty text always sets the error. Because cancel_event is passed ByVal, changing it here
    ''' never reaches the caller, but a caller can pass True to force the error on a filled box. The
    ''' only result is the error text on the provider.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Applies the same empty rule and ByVal flag as the text edit version, for a memo edit.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule to a combo box edit, judged by its shown text.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule to a lookup edit. The displayed text decides, not the selected value.
    ''' </summary>
    Private Sub procValidateLoopNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.LookUpEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

End Class
#End Region
