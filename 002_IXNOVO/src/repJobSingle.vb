''' <summary>
''' Builds a printable report for one maintenance job, with every value written in the constructor
''' from the job and vessel objects passed in. The vessel name goes in the header, the current
''' user's signature in the footer, and the job's fields in the detail labels. Some fields are
''' derived: the job type comes from the first letter of the job number, the due window from either
''' run hours or dates, and the progress bar colour from the percentage elapsed. A sub-report of the
''' job's log entries is attached only when entries are found. The tempColour and Vessel fields
''' carry state between the steps.
''' </summary>
Public Class repJobSingle

    ''' <summary>
    ''' One-letter colour code set by the percent-gone checks below; if no check matches, such as a
    ''' negative PercentGone, it stays empty and the bar is drawn gray.
    ''' </summary>
    Dim tempColour As String = ""

    ''' <summary>
    ''' DESIGNER ONLY!
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Dim Vessel As clsVessel

    ''' <summary>
    ''' InitializeComponent has to run first so that the labels exist before any text is assigned to
    ''' them.
    ''' </summary>
    Public Sub New(ByRef JobEdited As clsMAJob, ByRef relVessel As clsVessel)

        InitializeComponent()

        Vessel = relVessel

        headlblVesselName.Text = Vessel.VesselName

        fotlblCreatedBy.Text = frmZALVINIA.ZALVINIA.User.UserSignature

        Dim logJobList As clsMALogReportItemList

        With JobEdited
            Me.detlblJobNumber.Text = .JobNumber
            Me.detlblJobTitle.Text = .JobTitle
            Me.detlblLayoutNumber.Text = .LayoutNumber
            Me.detlblLayoutTitle.Text = .LayoutTitle
            ' Only "Polish" and "English" write the component label; any other language value
            ' leaves the label's designer text in place.
            Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                Case "Polish"
                    Me.detlblComponent.Text = .ComponentNumber & " " & .ComponentTitle
                Case "English"
                    Me.detlblComponent.Text = .ComponentNumber & " " & .ComponentTitleEng
            End Select
            Me.detlblRunHours.Text = .ActualRunHours
            Me.detlblAdvancedReport.Text = .AdvancedReportTitle
            Me.detlblSurveyNumber.Text = .SurveyNumber
            Me.detlblCENumber.Text = .CriticalEquipmentNumber
            Me.detlblDepartment.Text = .Department


            ' JobNumber needs at least one character, because Substring(0, 1) fails on an empty
            ' string; the same lookup is repeated further down for the measuring-point fields.
            Select Case .JobNumber.Substring(0, 1)
                Case "A"
                    Me.detlblJobType.Text = "Automation"
                Case "C"
                    Me.detlblJobType.Text = "Checking"
                Case "I"
                    Me.detlblJobType.Text = "Inspection"
                Case "M"
                    Me.detlblJobType.Text = "Megatest"
                Case "O"
                    Me.detlblJobType.Text = "Overhaul"
                Case "R"
                    Me.detlblJobType.Text = "Renewal"
                Case "T"
                    Me.detlblJobType.Text = "Training"
                Case "S"
                    Me.detlblJobType.Text = "Survey"
                Case Else
                    Me.detlblJobType.Text = "-"
            End Select

            Me.detlblIncharged.Text = .Incharged
            Me.detlblConfirmRequired.Text = .ConfirmPosition
            If .IsCriticalEquipment = True Then detchkIsCriticalEquipment.Checked = True Else detchkIsCriticalEquipment.Checked = False

            ' Only the hours type fills the due and last-report unit labels. Every calendar type
            ' reports rescheduling in days, and an unknown type blanks both the period and
            ' rescheduling labels.
            Select Case .PeriodType
                Case "H"
                    Me.detlblPeriodType.Text = "Hours"
                    Me.detlblDueType.Text = "hours"
                    Me.detlblLastReportType.Text = "hours"
                    Me.detlblReschedulingType.Text = "hours"
                Case "D"
                    Me.detlblPeriodType.Text = "Days"
                    Me.detlblReschedulingType.Text = "days"
                Case "W"
                    Me.detlblPeriodType.Text = "Weeks"
                    Me.detlblReschedulingType.Text = "days"
                Case "M"
                    Me.detlblPeriodType.Text = "Months"
                    Me.detlblReschedulingType.Text = "days"
                Case "Y"
                    Me.detlblPeriodType.Text = "Years"
                    Me.detlblReschedulingType.Text = "days"
                Case Else
                    Me.detlblPeriodType.Text = ""
                    Me.detlblReschedulingType.Text = ""
            End Select

            Me.detlblPeriodValue.Text = .Period

            ' Hour-based jobs show a run-hours window, while every other period type shows dates.
            If .PeriodType = "H" Then
                'DUE
                Me.detlblDueValueFrom.Text = (.DueRunHours - Math.Round((.Period * (100 - .RunHoursAlert)) / 100)).ToString
                Me.detlblDueValueTo.Text = .DueRunHours.ToString
                If .IsReported = True Then
                    Me.detlblLastReportValue.Text = .LastReportRunHours.ToString
                Else
                    Me.detlblLastReportValue.Text = "-"
                End If
                'ALERT
                Me.detlblRunHoursAlert.Text = .RunHoursAlert.ToString
            Else
                'DUE
                Me.detlblDueValueFrom.Text = .DueWindowDate.ToShortDateString
                Me.detlblDueValueTo.Text = .DueDate.ToShortDateString
                If .IsReported = True Then
                    Me.detlblLastReportValue.Text = .LastReportDate.ToShortDateString
                Else
                    Me.detlblLastReportValue.Text = "-"
                End If
            End If

            ' The value is shown in the unit set on the rescheduling label above.
            Me.detlblReschedulingValue.Text = .AdvanceDiffer.ToString

            Me.detprogAlreadyGone.Properties.Minimum = 0

            ' When the job is overdue, Maximum grows to match PercentGone so the value stays in
            ' range; for example, 130 percent gives a maximum of 130 and a full bar.
            If .PercentGone <= 100 Then
                Me.detprogAlreadyGone.Properties.Maximum = 100
            Else
                Me.detprogAlreadyGone.Properties.Maximum = .PercentGone
            End If

            Me.detprogAlreadyGone.Text = .PercentGone.ToString

            ' For hour jobs, green runs below the alert percentage, orange from the alert
            ' percentage through 100 and red above 100; for example, with an alert of 90, a value
            ' of 95 gives orange.
            If .PeriodType = "H" Then
                If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then
                    tempColour = "G"
                End If
                If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
                    tempColour = "O"
                End If
                If .PercentGone > 100 Then
                    tempColour = "R"
                End If
            Else
                ' For calendar jobs, orange applies only at exactly 100, so the bar goes straight
                ' from green to red apart from that single value.
                If .PercentGone >= 0 And .PercentGone < 100 Then
                    tempColour = "G"
                End If
                If .PercentGone = 100 Then
                    tempColour = "O"
                End If
                If .PercentGone > 100 Then
                    tempColour = "R"
                End If
            End If

            ' Start and end colours are set to the same value, so the bar is one solid colour
            ' rather than a gradient.
            Select Case tempColour
                Case "G"
                    Me.detprogAlreadyGone.Properties.StartColor = Drawing.Color.Green
                    Me.detprogAlreadyGone.Properties.EndColor = Drawing.Color.Green
                Case "O"
                    Me.detprogAlreadyGone.Properties.StartColor = Drawing.Color.Orange
                    Me.detprogAlreadyGone.Properties.EndColor = Drawing.Color.Orange
                Case "R"
                    Me.detprogAlreadyGone.Properties.StartColor = Drawing.Color.Red
                    Me.detprogAlreadyGone.Properties.EndColor = Drawing.Color.Red
                Case Else
                    Me.detprogAlreadyGone.Properties.StartColor = Drawing.Color.Gray
                    Me.detprogAlreadyGone.Properties.EndColor = Drawing.Color.Gray
            End Select


            ' Automation jobs show both range limits, megatest jobs only the low limit with its
            ' unit, and all other types leave these labels as designed.
            Select Case .JobNumber.Substring(0, 1)
                Case "A"
                    Me.detlblAPNCode.Text = .APNCode
                    Me.detlblAPNNumber.Text = .APNNumber
                    Me.detlblAPNFunction.Text = .APNFunction
                    Me.detlblRangeHigh.Text = FormatNumber(.APNRangeH,
                                                        1)
                    Me.detlblRangeLow.Text = FormatNumber(.APNRangeL,
                                                        1)
                    Me.detlblUnitH.Text = .APNUnit
                    Me.detlblUnitL.Text = .APNUnit
                    Me.detlblLocation.Text = .APNLocation
                Case "M"
                    Me.detlblAPNCode.Text = .APNCode
                    Me.detlblAPNNumber.Text = .APNNumber
                    Me.detlblAPNFunction.Text = .APNFunction
                    Me.detlblRangeLow.Text = FormatNumber(.APNRangeL,
                                                        1)
                    Me.detlblUnitL.Text = .APNUnit
                    Me.detlblLocation.Text = .APNLocation
                Case Else

            End Select

            'DESC
            Me.detlblDescription.Text = .Description
            'NOTES
            Me.detlblNotes.Text = .Notes


        End With

        ' The log items are looked up by this job's number and the stored vessel.
        logJobList = New clsMALogReportItemList("", JobEdited.JobNumber, Vessel, True)

        ' Count is used as a Boolean here: any nonzero count attaches the sub-report, while zero
        ' leaves the subreport control without a source.
        If logJobList.Count Then
            Dim subrepReportsEditor = New repJobSingleSub(logJobList)
            subrepReports.ReportSource = subrepReportsEditor
        End If

    End Sub

End Class
