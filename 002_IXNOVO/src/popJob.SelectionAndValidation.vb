' Keeps the job edit form's controls in step with the shared JobEdited object and marks bad
' entries through the provErrEntry error provider. Selection handlers push combo values into
' JobEdited (job number, layout, advanced report, period type), lock or unlock the dependent
' fields and then call procSetUpButtons. The period spin handlers recompute due values and the
' percent-gone figure, and procSetProgressColour tints the progress bar to match. Most change
' handlers do nothing while flagLoadingData is True. Validating and TextChanged handlers store
' error text per control, and funIsInvalidField later reads that text back to decide whether a
' control blocks the entry.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Partial Public Class popJob
    Inherits System.Windows.Forms.Form

#Region "Form related functions !"

    ''' <summary>
    ''' Chooses a colour code from JobEdited.PercentGone and then paints both ends of the bar with
    ''' it. For hour-based jobs the orange band starts at RunHoursAlert: with RunHoursAlert 80, a
    ''' value of 50 is green, 85 is orange, 100 is still orange and 101 is red. For every other
    ''' period type, orange is only the exact value 100. A negative value matches no branch and
    ''' leaves the bar grey.
    ''' </summary>
    Private Sub procSetProgressColour()
        Dim progToShow As String = ""
        With JobEdited

            ' "H" is the first letter of "Hours", which cmbPeriod_SelectedIndexChanged stores as
            ' PeriodType.
            If .PeriodType = "H" Then
                If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then
                    progToShow = "G"
                End If

                If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
                    progToShow = "O"
                End If

                If .PercentGone > 100 Then
                    progToShow = "R"
                End If

            Else
                If .PercentGone >= 0 And .PercentGone < 100 Then
                    progToShow = "G"
                End If

                If .PercentGone = 100 Then
                    progToShow = "O"
                End If

                If .PercentGone > 100 Then
                    progToShow = "R"
                End If

            End If

        End With
        Select Case progToShow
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
    ''' Rebuilds the job number from the current department and job type texts. The third argument
    ''' is False in New mode and True in Edit mode. In any other mode the number is not rebuilt, but
    ''' the label is still refreshed from JobEdited.
    ''' </summary>
    Private Sub cmbDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDepartment.SelectedIndexChanged
        If flagLoadingData = False Then
            If flagOpenMode = "New" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, False)
            End If

            If flagOpenMode = "Edit" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, True)
            End If

            txtlblJobNumber.Text = JobEdited.JobNumber

            ' "-" stands for no selection, the same value cmbContent_Validating rejects.
            If cmbDepartment.Text = "-" Then
                provErrEntry.SetError(cmbDepartment, "Improper incharged !")
            Else
                provErrEntry.SetError(cmbDepartment, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the department handler: it rebuilds the job number the same way. It also clears any
    ''' stale errors on the APN code and location fields and refreshes the buttons, because the job
    ''' type can change which fields are needed.
    ''' </summary>
    Private Sub cmbJobType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJobType.SelectedIndexChanged
        If flagLoadingData = False Then
            If flagOpenMode = "New" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, False)
            End If

            If flagOpenMode = "Edit" Then
                JobEdited.SetJobNumber(cmbDepartment.Text, cmbJobType.Text, True)
            End If

            txtlblJobNumber.Text = JobEdited.JobNumber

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
    ''' Loads layout data into JobEdited by layout number and fills the form through
    ''' procGetLayoutData. When JobEdited then holds a non-empty layout stamp, the fields copied
    ''' from the layout become read-only. Otherwise those fields stay editable.
    ''' </summary>
    Private Sub cmbLayoutNumber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLayoutNumber.SelectedIndexChanged
        If flagLoadingData = False Then
            JobEdited.GetLayoutDataByNumber(cmbLayoutNumber.Text)

            procGetLayoutData(JobEdited.LayoutItemStamp)

            If JobEdited.LayoutItemStamp <> "" Then
                cmbAdvancedReportTitle.Properties.ReadOnly = True
                txtDescription.Properties.ReadOnly = True
                cmbIncharged.Properties.ReadOnly = True
                cmbPeriod.Properties.ReadOnly = True

                ' Only the spin editors of the current period type are locked: Hours locks the
                ' hour period and the alert threshold, and any other type locks the date period.
                ' The editors of the other type keep their previous state.
                Select Case cmbPeriod.Text
                    Case "Hours"
                        spinPeriodHours.Properties.ReadOnly = True
                        spinRunHoursAlert.Properties.ReadOnly = True

                    Case Else
                        spinPeriodDate.Properties.ReadOnly = True

                End Select

            Else
                JobEdited.GetLayoutDataByNumber(cmbLayoutNumber.Text)

                procGetLayoutData(JobEdited.LayoutItemStamp)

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
    ''' Same flow as the layout-number handler, but it looks the layout up by title. It loads the
    ''' layout data only once before deciding whether to lock the fields.
    ''' </summary>
    Private Sub cmbLayoutTitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLayoutTitle.SelectedIndexChanged
        If flagLoadingData = False Then
            JobEdited.GetLayoutDataByTitle(cmbLayoutTitle.Text)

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
    ''' Stores the chosen advanced report in JobEdited by its title and refreshes the buttons. It
    ''' does not change any field's read-only state.
    ''' </summary>
    Private Sub cmbAdvancedReportTitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdvancedReportTitle.SelectedIndexChanged
        If flagLoadingData = False Then
            JobEdited.GetAdvancedReportDataByTitle(cmbAdvancedReportTitle.Text)

            procSetUpButtons()

        End If
    End Sub

    ''' <summary>
    ''' Stores only the first letter of the period name as PeriodType, so "Hours" gives "H", which
    ''' the hour checks elsewhere in this form rely on. The Substring call is reached only for
    ''' non-empty text, so it cannot fail on an empty combo. The unit label follows the period, and
    ''' Hours shows "-" because the hour value has its own spin editor.
    ''' </summary>
    Private Sub cmbPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeriod.SelectedIndexChanged
        If flagLoadingData = False Then
            If cmbPeriod.Text = "" Then
                provErrEntry.SetError(cmbPeriod, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbPeriod, "")
                JobEdited.PeriodType = cmbPeriod.Text.Substring(0, 1)
            End If

            Select Case cmbPeriod.Text
                Case "Hours"
                    lblPeriodTypeDate.Text = "-"

                Case "Days"
                    lblPeriodTypeDate.Text = "days"

                Case "Weeks"
                    lblPeriodTypeDate.Text = "weeks"

                Case "Months"
                    lblPeriodTypeDate.Text = "months"

                Case "Years"
                    lblPeriodTypeDate.Text = "years"

                Case Else
                    lblPeriodTypeDate.Text = "-"

            End Select

            procSetUpButtons()

        End If
    End Sub

    ''' <summary>
    ''' Only sets or clears the empty-field error and leaves JobEdited unchanged.
    ''' </summary>
    Private Sub cmbIncharged_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIncharged.SelectedIndexChanged
        If flagLoadingData = False Then
            If cmbIncharged.Text = "" Then
                provErrEntry.SetError(cmbIncharged, "Empty field not alowed !")
            Else
                provErrEntry.SetError(cmbIncharged, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler has no flagLoadingData guard, so it also runs when the spinPeriodDate handler
    ''' writes a new due date into dtpDueDate. A cleared editor (EditValue Nothing) is flagged.
    ''' </summary>
    Private Sub dtpDueDate_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpDueDate.DateTimeChanged
        If dtpDueDate.EditValue Is Nothing Then
            provErrEntry.SetError(dtpDueDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(dtpDueDate, "")
        End If
    End Sub

    ''' <summary>
    ''' ManageFrame decides whether another view window may open under the key "JLAYDLG" plus the
    ''' vessel stamp. On success, a layout is loaded by the number shown in cmbLayoutNumber and
    ''' opened read-only ("View") as a modeless window owned by this form. Exit Sub skips the
    ''' refusal message.
    ''' </summary>
    Private Sub cbtViewJobLayout_Click(sender As Object, e As EventArgs) Handles cbtViewJobLayout.Click
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" & Vessel.ItemStamp, 2, "View") = True Then
            Dim JobLayoutEdited As clsMAJobLayout
            JobLayoutEdited = New clsMAJobLayout(Vessel.DatabaseConnectionString)
            JobLayoutEdited.LoadByCodeName(cmbLayoutNumber.Text)
            Dim dlgJobLayoutNewEdit As dlgJobLayoutNewEdit = New dlgJobLayoutNewEdit(JobLayoutEdited, Vessel, "View", "JobNewEdit")
            dlgJobLayoutNewEdit.Show(Me)
            Exit Sub
        End If
        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Same gate as the layout viewer, keyed by "ADVRDLG". It loads the advanced report by the
    ''' stamp already held in JobEdited, not by the combo text, so it shows whatever the last title
    ''' selection resolved to.
    ''' </summary>
    Private Sub cbtViewAdvancedReport_Click(sender As Object, e As EventArgs) Handles cbtViewAdvancedReport.Click
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "ADVRDLG" & Vessel.ItemStamp, 2, "View") = True Then
            Dim AdvancedReportEdited As clsMAAdvancedReport
            AdvancedReportEdited = New clsMAAdvancedReport(Vessel.DatabaseConnectionString)
            AdvancedReportEdited.LoadByItemStamp(JobEdited.AdvancedReportItemStamp)
            Dim dlgAdvancedReportNewEdit As dlgAdvancedReportNewEdit = New dlgAdvancedReportNewEdit(AdvancedReportEdited, Vessel, "View", "JobNewEdit")
            dlgAdvancedReportNewEdit.Show(Me)
            Exit Sub
        End If
        XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

#End Region

#Region "Validation related functions !"

    ''' <summary>
    ''' Reads the error text that the handlers below stored for the control. Empty text returns
    ''' False. Otherwise it shows the text, moves focus to the control and returns True.
    ''' </summary>
    Function funIsInvalidField(ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length = 0 Then
            Return False
        Else
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
    End Function

    ''' <summary>
    ''' cancel_event arrives ByVal and is used only as a local flag. The outcome is recorded only as
    ''' error text on the provider, which funIsInvalidField reads later. Empty text, or a flag
    ''' already passed in as True, sets the error; anything else clears it.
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
    ''' Same rule as procValidateTxtNoEmptyDX, for multi-line memo editors.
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
    ''' Same empty-text rule, for combo boxes.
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
    ''' Same empty-text rule, for lookup editors. Only the displayed text is checked, not the edit
    ''' value.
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

    ''' <summary>
    ''' Flags the combo when its text equals Content exactly, using "Improper selection !". Any
    ''' other text clears the error.
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal Content As String, ByVal cancel_event As Boolean)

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
    ''' Sets the range error when the value lies below MinValue or above MaxValue. Both bounds are
    ''' inclusive, so a value equal to either bound passes.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As DevExpress.XtraEditors.SpinEdit, ByVal cancel_event As Boolean)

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
    ''' A date editor counts as empty only when EditValue is Nothing.
    ''' </summary>
    Private Sub procValidateDtpNoEmptyDX(ByVal myDtpDate As DevExpress.XtraEditors.DateEdit, ByVal cancel_event As Boolean)

        If myDtpDate.EditValue Is Nothing Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myDtpDate, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myDtpDate, "")
        End If

    End Sub


    Private Sub txtJobTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtJobTitle.Validating

        Dim thisTextBox As DevExpress.XtraEditors.TextEdit
        thisTextBox = CType(sender, DevExpress.XtraEditors.TextEdit)

        Call procValidateTxtNoEmptyDX(thisTextBox, e.Cancel)

    End Sub

    ''' <summary>
    ''' One handler serves both cmbPeriod and cmbIncharged, and the sender cast tells them apart.
    ''' Any other control wired here must also be a ComboBoxEdit, or the cast fails.
    ''' </summary>
    Private Sub cmbEmpty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbPeriod.Validating, cmbIncharged.Validating

        Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
        thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

        Call procValidateCmbNoEmptyDX(thisCmb, e.Cancel)

    End Sub

    ''' <summary>
    ''' Department and job type share the "-" placeholder, so both are validated against that same
    ''' text.
    ''' </summary>
    Private Sub cmbContent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbDepartment.Validating, cmbJobType.Validating

        Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
        thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

        Call procValidateCmbNoContentDX(thisCmb, "-", e.Cancel)

    End Sub

    Private Sub cmbAPNCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbAPNCode.Validating

        Dim thisCmb As DevExpress.XtraEditors.LookUpEdit
        thisCmb = CType(sender, DevExpress.XtraEditors.LookUpEdit)

        Call procValidateLoopNoEmptyDX(thisCmb, e.Cancel)

    End Sub

    ''' <summary>
    ''' The unit may stay empty only when the APN code starts with "X". In that case no check runs
    ''' and any earlier error on the unit is left as it was. An empty APN code still requires a
    ''' unit.
    ''' </summary>
    Private Sub cmbAPNUnit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbAPNUnit.Validating

        If cmbAPNCode.Text.Length > 0 Then
            If cmbAPNCode.Text.Substring(0, 1) <> "X" Then
                Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
                thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

                Call procValidateCmbNoEmptyDX(thisCmb, e.Cancel)
            End If
        Else
            Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
            thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

            Call procValidateCmbNoEmptyDX(thisCmb, e.Cancel)
        End If

    End Sub

    ''' <summary>
    ''' Checks a non-empty master job number by loading matching jobs from the database. If none is
    ''' found, passing the combo's own text as Content always flags it. If one is found, it is
    ''' flagged only when the text is "0". Empty text never equals "0", so an empty combo always has
    ''' its error cleared.
    ''' </summary>
    Private Sub cmbMultireportMasterJob_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMultireportMasterJob.Validating

        If cmbMultireportMasterJob.Text <> "" Then
            Dim myJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)

            myJob.LoadByNumber(cmbMultireportMasterJob.Text, True)

            If myJob.Count = 0 Then
                Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
                thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

                Call procValidateCmbNoContentDX(thisCmb, thisCmb.Text, e.Cancel)
            Else
                Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
                thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

                Call procValidateCmbNoContentDX(thisCmb, "0", e.Cancel)

            End If
        Else
            Dim thisCmb As DevExpress.XtraEditors.ComboBoxEdit
            thisCmb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

            Call procValidateCmbNoContentDX(thisCmb, "0", e.Cancel)
        End If

    End Sub

    Private Sub txtDescription_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDescription.Validating

        Dim thisTextBox As DevExpress.XtraEditors.MemoEdit
        thisTextBox = CType(sender, DevExpress.XtraEditors.MemoEdit)

        Call procValidateMemoNoEmptyDX(thisTextBox, e.Cancel)

    End Sub

    Private Sub dtpDueDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpDueDate.Validating

        Dim thisTextBox As DevExpress.XtraEditors.DateEdit
        thisTextBox = CType(sender, DevExpress.XtraEditors.DateEdit)

        Call procValidateDtpNoEmptyDX(thisTextBox, e.Cancel)

    End Sub

    Private Sub spinPeriodDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinPeriodDate.Validating

        Dim thisSpin As DevExpress.XtraEditors.SpinEdit
        thisSpin = CType(sender, DevExpress.XtraEditors.SpinEdit)

        Call procValidateSpinInRangeDX(thisSpin, e.Cancel)

    End Sub

    Private Sub spinPeriodHours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinPeriodHours.Validating

        Dim thisSpin As DevExpress.XtraEditors.SpinEdit
        thisSpin = CType(sender, DevExpress.XtraEditors.SpinEdit)

        Call procValidateSpinInRangeDX(thisSpin, e.Cancel)

    End Sub

    Private Sub spinRunHoursAlert_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinRunHoursAlert.Validating

        Dim thisSpin As DevExpress.XtraEditors.SpinEdit
        thisSpin = CType(sender, DevExpress.XtraEditors.SpinEdit)

        Call procValidateSpinInRangeDX(thisSpin, e.Cancel)

    End Sub


    Private Sub spinAPNRangeH_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinAPNRangeH.Validating

        Dim thisSpin As DevExpress.XtraEditors.SpinEdit
        thisSpin = CType(sender, DevExpress.XtraEditors.SpinEdit)

        Call procValidateSpinInRangeDX(thisSpin, e.Cancel)

    End Sub

    Private Sub spinAPNRangeL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinAPNRangeL.Validating

        Dim thisSpin As DevExpress.XtraEditors.SpinEdit
        thisSpin = CType(sender, DevExpress.XtraEditors.SpinEdit)

        Call procValidateSpinInRangeDX(thisSpin, e.Cancel)

    End Sub

#End Region

#Region "Changes related functions !"

    ''' <summary>
    ''' Writes the whole-number date period into JobEdited and recomputes through
    ''' SetDueDatesHours(False). It then copies the new DueDate and PercentGone back to the form and
    ''' recolours the bar. Assigning dtpDueDate.DateTime also triggers dtpDueDate_DateTimeChanged.
    ''' </summary>
    Private Sub spinPeriodDate_EditValueChanged(sender As Object, e As EventArgs) Handles spinPeriodDate.EditValueChanged
        If flagLoadingData = False Then
            With JobEdited
                .Period = Convert.ToInt32(spinPeriodDate.Value)

                .SetDueDatesHours(False)
                dtpDueDate.DateTime = .DueDate

                progAlreadyGone.Text = .PercentGone.ToString

                procSetProgressColour()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Hour-based counterpart: the new due run hours go to spinDueHours instead of the due date.
    ''' </summary>
    Private Sub spinPeriodHours_EditValueChanged(sender As Object, e As EventArgs) Handles spinPeriodHours.EditValueChanged
        If flagLoadingData = False Then
            With JobEdited
                .Period = Convert.ToInt32(spinPeriodHours.Value)

                .SetDueDatesHours(False)
                spinDueHours.Value = .DueRunHours

                progAlreadyGone.Text = .PercentGone.ToString

                procSetProgressColour()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Changing the alert threshold moves the point where the bar turns orange for hour jobs. The
    ''' bar is recomputed and recoloured, but no due value is copied back to the form.
    ''' </summary>
    Private Sub spinRunHoursAlert_EditValueChanged(sender As Object, e As EventArgs) Handles spinRunHoursAlert.EditValueChanged
        If flagLoadingData = False Then
            With JobEdited
                .RunHoursAlert = Convert.ToInt32(spinRunHoursAlert.Value)

                .SetDueDatesHours(False)

                progAlreadyGone.Text = .PercentGone.ToString

                procSetProgressColour()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Rechecks the range on every text change so the error icon updates while the user types. The
    ''' Validating handler checks again only when focus leaves. The same rule applies to the four
    ''' handlers below.
    ''' </summary>
    Private Sub spinPeriodDate_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodDate.TextChanged
        If flagLoadingData = False Then
            If spinPeriodDate.Value >= spinPeriodDate.Properties.MinValue And spinPeriodDate.Value <= spinPeriodDate.Properties.MaxValue Then
                provErrEntry.SetError(spinPeriodDate, "")
            Else
                provErrEntry.SetError(spinPeriodDate, "Value out of range!")
            End If
        End If
    End Sub

    Private Sub spinPeriodHours_TextChanged(sender As Object, e As EventArgs) Handles spinPeriodHours.TextChanged
        If flagLoadingData = False Then
            If spinPeriodHours.Value >= spinPeriodHours.Properties.MinValue And spinPeriodHours.Value <= spinPeriodHours.Properties.MaxValue Then
                provErrEntry.SetError(spinPeriodHours, "")
            Else
                provErrEntry.SetError(spinPeriodHours, "Value out of range!")
            End If
        End If
    End Sub

    Private Sub spinRunHoursAlert_TextChanged(sender As Object, e As EventArgs) Handles spinRunHoursAlert.TextChanged
        If flagLoadingData = False Then
            If spinRunHoursAlert.Value >= spinRunHoursAlert.Properties.MinValue And spinRunHoursAlert.Value <= spinRunHoursAlert.Properties.MaxValue Then
                provErrEntry.SetError(spinRunHoursAlert, "")
            Else
                provErrEntry.SetError(spinRunHoursAlert, "Value out of range!")
            End If
        End If
    End Sub

    Private Sub spinAPNRangeH_TextChanged(sender As Object, e As EventArgs) Handles spinAPNRangeH.TextChanged
        If flagLoadingData = False Then
            If spinAPNRangeH.Value >= spinAPNRangeH.Properties.MinValue And spinAPNRangeH.Value <= spinAPNRangeH.Properties.MaxValue Then
                provErrEntry.SetError(spinAPNRangeH, "")
            Else
                provErrEntry.SetError(spinAPNRangeH, "Value out of range!")
            End If
        End If
    End Sub

    Private Sub spinAPNRangeL_TextChanged(sender As Object, e As EventArgs) Handles spinAPNRangeL.TextChanged
        If flagLoadingData = False Then
            If spinAPNRangeL.Value >= spinAPNRangeL.Properties.MinValue And spinAPNRangeL.Value <= spinAPNRangeL.Properties.MaxValue Then
                provErrEntry.SetError(spinAPNRangeL, "")
            Else
                provErrEntry.SetError(spinAPNRangeL, "Value out of range!")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the component change dialog modally, passing it the same JobEdited object, so any
    ''' change it makes applies to this form's job. A form shown with ShowDialog is not disposed
    ''' when closed, hence the explicit Dispose.
    ''' </summary>
    Private Sub cbtChangeComponent_Click(sender As Object, e As EventArgs) Handles cbtChangeComponent.Click
        Dim jobComponentChange As New dlgJobComponentChange(JobEdited, Vessel)
        jobComponentChange.ShowDialog(Me)
        jobComponentChange.Dispose()
    End Sub
#End Region

End Class
