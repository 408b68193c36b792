' Shows a job's layout data in the edit dialog and locks the fields that a layout owns.
' GetLayoutData is the entry point. It looks the layout up by its number, stores the layout's item
' stamp on JobEdited and has the job pull the layout's values. It then calls procGetLayoutData,
' which copies those values from JobEdited into the controls. While all this runs, flagLoadingData
' stays True and is only cleared at the end, just before procSetUpButtons.
Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ' ##### LAYOUT NUMBER #####
    Private Sub procGetLayoutData(ByVal JobLayoutItemStamp As String)
        ' An empty stamp means the job has no layout. In that case the layout fields are reset to
        ' blanks and defaults, but the due window still comes from the job.
        If JobLayoutItemStamp <> "" Then
            Dim regSet As clsMAJob = JobEdited
            cmbLayoutNumber.Text = regSet.LayoutNumber
            cmbLayoutTitle.Text = regSet.LayoutTitle
            cmbAdvancedReportTitle.Text = regSet.AdvancedReportTitle
            cmbDepartment.Text = regSet.Department
            ' The first character of the layout number picks the job type, so "I042" shows
            ' Inspection. Any letter not listed shows "-".
            Select Case regSet.LayoutNumber.Substring(0, 1)
                Case "A" : cmbJobType.Text = "Automation"
                Case "C" : cmbJobType.Text = "Checking"
                Case "I" : cmbJobType.Text = "Inspection"
                Case "M" : cmbJobType.Text = "Megatest"
                Case "O" : cmbJobType.Text = "Overhaul"
                Case "R" : cmbJobType.Text = "Renewal"
                Case "T" : cmbJobType.Text = "Training"
                Case "S" : cmbJobType.Text = "Survey"
                Case Else : cmbJobType.Text = "-"
            End Select
            cmbIncharged.Text = regSet.Incharged
            txtDescription.Text = regSet.Description

            ' Turns the one-letter period code into the combo text and the unit label. Hour
            ' periods get "-" as their label.
            Select Case regSet.PeriodType
                Case "H" : cmbPeriod.Text = "Hours"
                    lblPeriodType.Text = "-"
                Case "D" : cmbPeriod.Text = "Days"
                    lblPeriodType.Text = "days"
                Case "W" : cmbPeriod.Text = "Weeks"
                    lblPeriodType.Text = "weeks"
                Case "M" : cmbPeriod.Text = "Months"
                    lblPeriodType.Text = "months"
                Case "Y" : cmbPeriod.Text = "Years"
                    lblPeriodType.Text = "years"
                Case Else : cmbPeriod.Text = ""
                    lblPeriodType.Text = "-"
            End Select

            ' Only one set of period controls is filled: the hour spins for "H", the date spins
            ' for every other code. The other set keeps whatever it held before.
            Select Case regSet.PeriodType
                Case "H"
                    spinPeriodHours.Value = regSet.Period
                    spinDueHours.Value = regSet.DueRunHours
                    spinRunHoursAlert.Value = regSet.RunHoursAlert
                    ' A job that was never reported shows "-" in both last-report fields instead
                    ' of a value.
                    If regSet.IsReported = True Then
                        txtlblLastReport.Text = regSet.LastReportRunHours.ToString
                        dtpLastReportHours.DateTime = regSet.LastReportDate
                    Else
                        txtlblLastReport.Text = "-"
                        dtpLastReportHours.EditValue = "-"
                    End If
                Case Else
                    spinPeriodDate.Value = regSet.Period
                    dtpDueDate.DateTime = regSet.DueDate

                    If regSet.IsReported = True Then
                        dtpLastReportDateDate.DateTime = regSet.LastReportDate
                        txtlblWeekNumber.Text = regSet.LastReportWeekNumber.ToString
                    Else
                        dtpLastReportDateDate.EditValue = "-"
                        txtlblWeekNumber.Text = "-"
                    End If
            End Select

            ' regSet is JobEdited itself, so the due window handlers stay quiet while the window is shown: they would write
            ' the spin's old value into the job before the spin gets the layout's.
            Dim wasLoadingData As Boolean = flagLoadingData
            flagLoadingData = True
            chkIsDueWindow.Checked = regSet.IsDueWindow

            Select Case regSet.DueWindowType
                Case "H" : cmbDueWindowType.Text = "Hours"
                    lblDueWindowPeriod.Text = "-"
                Case "D" : cmbDueWindowType.Text = "Days"
                    lblDueWindowPeriod.Text = "days"
                Case "W" : cmbDueWindowType.Text = "Weeks"
                    lblDueWindowPeriod.Text = "weeks"
                Case "M" : cmbDueWindowType.Text = "Months"
                    lblDueWindowPeriod.Text = "months"
                Case "Y" : cmbDueWindowType.Text = "Years"
                    lblDueWindowPeriod.Text = "years"
                Case Else : cmbDueWindowType.Text = ""
                    lblDueWindowPeriod.Text = "-"
            End Select

            spinDueWindow.Value = regSet.DueWindowValue
            ' Restores the earlier flag value rather than forcing False. When called from
            ' GetLayoutData the flag was already True, so it stays True until that method
            ' finishes.
            flagLoadingData = wasLoadingData

            ' The maximum grows with the value, so an overdue job at 130 percent shows a full bar
            ' instead of being clipped at 100.
            If regSet.PercentGone > 100 Then
                progAlreadyGone.Properties.Maximum = regSet.PercentGone
            Else
                progAlreadyGone.Properties.Maximum = 100
            End If
            progAlreadyGone.Text = regSet.PercentGone.ToString
            ' Runs after the percentage text is set.
            procSetProgressColour()

            cmbAPNCode.EditValue = regSet.APNCode
            cmbAPNUnit.Text = regSet.APNUnit
            spinAPNRangeL.Value = regSet.APNRangeL
            spinAPNRangeH.Value = regSet.APNRangeH
            txtAPNLocation.Text = regSet.APNLocation
            txtAPNNumber.Text = regSet.APNNumber
            txtAPNFunction.Text = regSet.APNFunction
            ' Only clears the local reference. JobEdited itself is not affected.
            regSet = Nothing
        Else
            cmbLayoutNumber.Text = ""
            cmbLayoutTitle.Text = ""
            cmbAdvancedReportTitle.Text = ""
            cmbDepartment.Text = ""
            cmbJobType.Text = "-"
            cmbIncharged.Text = ""
            txtDescription.Text = ""
            cmbPeriod.Text = ""
            lblPeriodType.Text = "-"
            spinPeriodHours.Value = 0
            spinDueHours.Value = 0
            ' With no layout, the run-hours alert goes back to its default of 95.
            spinRunHoursAlert.Value = 95

            ' The due window is not reset here. It keeps the job's own settings, which are read
            ' straight from JobEdited.
            With JobEdited
                chkIsDueWindow.Checked = .IsDueWindow

                Select Case .DueWindowType
                    Case "H" : cmbDueWindowType.Text = "Hours"
                        lblDueWindowPeriod.Text = "-"
                    Case "D" : cmbDueWindowType.Text = "Days"
                        lblDueWindowPeriod.Text = "days"
                    Case "W" : cmbDueWindowType.Text = "Weeks"
                        lblDueWindowPeriod.Text = "weeks"
                    Case "M" : cmbDueWindowType.Text = "Months"
                        lblDueWindowPeriod.Text = "months"
                    Case "Y" : cmbDueWindowType.Text = "Years"
                        lblDueWindowPeriod.Text = "years"
                    Case Else : cmbDueWindowType.Text = ""
                        lblDueWindowPeriod.Text = "-"
                End Select

                spinDueWindow.Value = .DueWindowValue
            End With
        End If
    End Sub
    ''' <summary>
    ''' Public entry point. It loads the layout named by LayoutNumber into JobEdited, shows it, and
    ''' sets which fields may be edited.
    ''' </summary>
    Public Sub GetLayoutData(ByVal LayoutNumber As String)
        ' reload layouts
        flagLoadingData = True

        ' Both layout combos are refilled while the flag is True, so their change handlers stay
        ' quiet.
        procReloadCmbLayoutsNumbers()
        procReloadCmbLayoutsTitles()

        ' Looks the layout up by its code name and copies its item stamp onto the job. That stamp
        ' decides which branch procGetLayoutData takes, and whether the fields below are locked.
        Dim LayoutClass As New clsMAJobLayout(JobEdited.ConnectionString)
        LayoutClass.LoadByCodeName(LayoutNumber)
        JobEdited.LayoutItemStamp = LayoutClass.ItemStamp

        ' The job must pull the layout's values before procGetLayoutData reads them back out of
        ' JobEdited.
        JobEdited.GetLayoutDataByItemStamp(LayoutClass.ItemStamp)

        procGetLayoutData(JobEdited.LayoutItemStamp)

        ' A job tied to a layout gets its period, due window, description and owner from that
        ' layout, so those fields become read-only.
        If JobEdited.LayoutItemStamp <> "" Then
            cmbAdvancedReportTitle.Properties.ReadOnly = True
            txtDescription.Properties.ReadOnly = True
            cmbIncharged.Properties.ReadOnly = True
            cmbPeriod.Properties.ReadOnly = True


            ' Reads the combo text that procGetLayoutData just set. "Hours" locks the hour spins,
            ' and any other period locks the date spin.
            Select Case cmbPeriod.Text
                Case "Hours"
                    spinPeriodHours.Properties.ReadOnly = True
                    spinRunHoursAlert.Properties.ReadOnly = True
                Case Else
                    spinPeriodDate.Properties.ReadOnly = True
            End Select

            chkIsDueWindow.Properties.ReadOnly = True
            cmbDueWindowType.Properties.ReadOnly = True
            spinDueWindow.Properties.ReadOnly = True
        Else
            cmbAdvancedReportTitle.Properties.ReadOnly = False
            txtDescription.Properties.ReadOnly = False
            cmbIncharged.Properties.ReadOnly = False
            cmbPeriod.Properties.ReadOnly = False


            ' After a reset cmbPeriod is empty, so this branch unlocks only spinPeriodDate.
            Select Case cmbPeriod.Text
                Case "Hours"
                    spinPeriodHours.Properties.ReadOnly = False
                    spinRunHoursAlert.Properties.ReadOnly = False
                Case Else
                    spinPeriodDate.Properties.ReadOnly = False
            End Select

            chkIsDueWindow.Properties.ReadOnly = False
            cmbDueWindowType.Properties.ReadOnly = False
            spinDueWindow.Properties.ReadOnly = False
        End If

        ' The flag is cleared before the buttons are set up, once all controls hold their final
        ' values.
        flagLoadingData = False
        procSetUpButtons()
    End Sub

End Class
