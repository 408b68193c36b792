' Fills the job layout dialog's edit controls from the layout being edited, and checks that a due
' window is shorter than its maintenance period. procGetJobLayoutData reads JobLayoutEdited and
' turns its one-letter type, period and window codes into the display text and spinner labels the
' combos show. funValidateIsDueWindow takes those display texts, such as "Hours" or "Weeks", not
' the letter codes, and returns a status code where any negative value stops the save.
Imports System.Resources
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class dlgJobLayoutNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' JobLayoutEdited must already be set before this runs, since its members are read straight
    ''' away with no check.
    ''' </summary>
    Private Sub procGetJobLayoutData()
        Dim selectedObj As clsMAJobLayout = JobLayoutEdited

        txtlblJobLayoutNumber.Text = selectedObj.LayoutCodeName
        txtJobLayoutTitle.Text = selectedObj.LayoutTitle
        cmbDepartment.Text = selectedObj.Department
        ' The first letter of the layout code picks the type text, so a code starting with "O"
        ' shows "Overhaul" and any unlisted letter shows "-".
        Select Case selectedObj.LayoutCodeName.Substring(0, 1)
            Case "A"
                cmbJobLayoutType.Text = "Automation"
            Case "C"
                cmbJobLayoutType.Text = "Checking"
            Case "I"
                cmbJobLayoutType.Text = "Inspection"
            Case "M"
                cmbJobLayoutType.Text = "Megatest"
            Case "O"
                cmbJobLayoutType.Text = "Overhaul"
            Case "R"
                cmbJobLayoutType.Text = "Renewal"
            Case "T"
                cmbJobLayoutType.Text = "Training"
            Case "S"
                cmbJobLayoutType.Text = "Survey"
            Case Else
                cmbJobLayoutType.Text = "-"
        End Select

        cmbAdvancedReportTitle.EditValue = selectedObj.AdvancedReportItemStamp
        cmbIncharged.Text = selectedObj.Incharged
        cmbAPNCode.EditValue = selectedObj.APNCode
        txtDescription.Text = selectedObj.Description

        ' For "H" the date spinner's label reads "(-)", because an hours period is loaded into the
        ' separate hours spinner below.
        Select Case selectedObj.PeriodType

            Case "H"
                cmbPeriod.Text = "Hours"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (-)"
            Case "D"
                cmbPeriod.Text = "Days"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (days)"
            Case "W"
                cmbPeriod.Text = "Weeks"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (weeks)"
            Case "M"
                cmbPeriod.Text = "Months"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (months)"
            Case "Y"
                cmbPeriod.Text = "Years"
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (years)"
            Case Else
                cmbPeriod.Text = ""
                spinPeriodDate.Properties.AdvancedModeOptions.Label = "Period value (-)"
        End Select

        ' Only one of the two period spinners is loaded. Hours-based layouts also load the
        ' run-hours alert, and every other type, including an unknown one, goes to spinPeriodDate.
        Select Case selectedObj.PeriodType

            Case "H"
                spinPeriodHours.Value = CDec(selectedObj.Period)
                spinRunHoursAlert.Value = CDec(selectedObj.RunHoursAlert)
            Case Else
                spinPeriodDate.Value = CDec(selectedObj.Period)

        End Select

        chkIsDueWindow.Checked = selectedObj.IsDueWindow

        ' The window keeps its own unit letter, independent of the period, and here "H" does label
        ' the spinner in hours.
        Select Case selectedObj.DueWindowType

            Case "H"
                cmbDueWindowType.Text = "Hours"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (hours)"
            Case "D"
                cmbDueWindowType.Text = "Days"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (days)"
            Case "W"
                cmbDueWindowType.Text = "Weeks"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (weeks)"
            Case "M"
                cmbDueWindowType.Text = "Months"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (months)"
            Case "Y"
                cmbDueWindowType.Text = "Years"
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (years)"
            Case Else
                cmbDueWindowType.Text = ""
                spinDueWindow.Properties.AdvancedModeOptions.Label = "Window period value (-)"
        End Select

        ' The window value is loaded whatever its unit, including when the unit is unknown.
        spinDueWindow.Value = CDec(selectedObj.DueWindowValue)

        ' This clears only the local reference and leaves JobLayoutEdited untouched.
        selectedObj = Nothing


    End Sub


    Private Function funValidateIsDueWindow(ByVal PeriodType As String, ByVal PeriodValue As Integer, ByVal DueWindowPeriod As String, ByVal DueWindowValue As Integer) As Integer
        'This function will return a number result. -4 is the main and real reason that form will be blocked.
        'Negative number will not allow action to be saved.

        Dim convertedSavePeriodValue As Integer = 0
        Dim convertedSaveDueWindowValue As Integer = 0

        Dim result As Integer = 0


        ' An hours period cannot be compared with a calendar window, so the mismatch is only
        ' flagged, and both values are left unconverted.
        If PeriodType = "Hours" And DueWindowPeriod <> "Hours" Then

            result = -1      '-1 - Show message only.

        End If

        ' The reverse mismatch, a calendar period with an hours window, gets its own code so a
        ' different message can be shown.
        If PeriodType <> "Hours" And DueWindowPeriod = "Hours" Then

            result = -2      '-2 - Show message only.

        End If

        ' This test runs last, so a missing unit returns -3 even when -1 or -2 was already set.
        If PeriodType = "" Or DueWindowPeriod = "" Then

            result = -3     '-3 - Will not show message, but will not allow save due to incomplete period data.

        End If

        ' Both units are now either hours, or calendar units that can be turned into a day count,
        ' with months taken as 30 days and years as 365. Unit text that matches no case leaves its
        ' converted value at 0.
        If result = 0 Then

            'Convert Periods to  HOURS / DAYS
            Select Case PeriodType
                Case ""
                    convertedSavePeriodValue = 0

                Case "Hours"
                    convertedSavePeriodValue = PeriodValue

                Case "Days"
                    convertedSavePeriodValue = PeriodValue

                Case "Weeks"
                    convertedSavePeriodValue = PeriodValue * 7

                Case "Months"
                    convertedSavePeriodValue = PeriodValue * 30

                Case "Years"
                    convertedSavePeriodValue = PeriodValue * 365

            End Select
            Select Case DueWindowPeriod
                Case ""
                    convertedSaveDueWindowValue = 0

                Case "Hours"
                    convertedSaveDueWindowValue = DueWindowValue

                Case "Days"
                    convertedSaveDueWindowValue = DueWindowValue

                Case "Weeks"
                    convertedSaveDueWindowValue = DueWindowValue * 7

                Case "Months"
                    convertedSaveDueWindowValue = DueWindowValue * 30

                Case "Years"
                    convertedSaveDueWindowValue = DueWindowValue * 365

            End Select
            ' A window equal to the period also blocks the save. For example, a 2 Months period
            ' gives 60 and a 3 Weeks window gives 21, so 21 < 60 returns 1, while a 9 Weeks window
            ' gives 63, which is 63 >= 60 and returns -4.
            If convertedSaveDueWindowValue >= convertedSavePeriodValue Then
                result = -4
            Else
                result = 1
            End If

        End If

        Return result

    End Function

End Class
