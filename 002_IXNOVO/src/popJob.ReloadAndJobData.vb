' Fills and links the job editing form. The reload routines each query one lookup table through
' the vessel's connection strings and refill a combo box, putting a blank or "-" entry first.
' procGetJobData and procGetLayoutData only set text and values on controls from JobEdited, so
' they do not refill any list. CreateWorkOrder and AddSourceJob tie the edited job to a work order
' through WorkOrderJobSource, which is a string of job numbers each ending in "#". Every database
' routine opens its own connection and closes it on both the success and error paths, and shows
' any exception message in a box instead of raising it.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class popJob
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks ManageFrame for a new "WODLG" frame keyed on the vessel's item stamp. Only when it
    ''' returns True is an empty header built for the job's component and shown in a new-work-order
    ''' dialog; otherwise the user only gets an information box.
    ''' </summary>
    Public Sub CreateWorkOrder()

        Dim NewStampOn As Boolean

        NewStampOn = frmZALVINIA.ZALVINIA.ManageFrame("Open", "WODLG" & Vessel.ItemStamp, 2, "New")

        If NewStampOn = True Then
            ' The new header's job source is seeded with this job's number plus "#", the same
            ' delimiter AddSourceJob appends. For example, job "C0001" gives "C0001#", and more
            ' jobs can later be appended after it.
            Dim NewWorkOrderEmpty As New clsWOWorkOrderHeader(Vessel, JobEdited.ComponentNumber, "Polish", False)
            '-----------------------------------------------------------------
            NewWorkOrderEmpty.WorkOrderJobSource = JobEdited.JobNumber & "#"
            ' The department is taken from the application-wide DBSystem value, not from the job's
            ' own department field.
            NewWorkOrderEmpty.CompanyDepartment = frmZALVINIA.ZALVINIA.DBSystem
            '-----------------------------------------------------------------
            Dim dlgWorkOrder As New dlgWorkOrderNewEdit(NewWorkOrderEmpty, Vessel, "New", "JobNewEdit")
            ' Show(Me) opens the dialog modelessly with this form as owner, so this method returns
            ' at once and the header is only saved by the dialog itself.
            dlgWorkOrder.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Loads the existing work order header identified by the selected item stamp and appends this
    ''' job to its job source, unless IsJobSource already reports it there. For example, "C0001#"
    ''' plus job "I0002" becomes "C0001#I0002#". A duplicate triggers a warning and no update is
    ''' made.
    ''' </summary>
    Public Sub AddSourceJob(ByVal WorkOrderItemStampSelected As String)
        Dim NewWorkOrder As New clsWOWorkOrderHeader(Vessel, WorkOrderItemStampSelected, True, False)
        '-----------------------------------------------------------------
        If NewWorkOrder.IsJobSource(JobEdited.JobNumber) = False Then
            ' The trailing "#" keeps every entry terminated, so the next append simply
            ' concatenates without inserting a separator.
            NewWorkOrder.WorkOrderJobSource = NewWorkOrder.WorkOrderJobSource & JobEdited.JobNumber & "#"
            '-----------------------------------------------------------------
            If NewWorkOrder.UpdateEdit(False, "") = 1 Then
                XtraMessageBox.Show("Job added to work order " & NewWorkOrder.WorkOrderNumber & " job source.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Job NOT added to work order " & NewWorkOrder.WorkOrderNumber & " job source.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            XtraMessageBox.Show("Job already added to selected work order's job source.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Refills cmbDevice with the titles of devices not flagged deleted, sorted by title. When the
    ''' vessels connection string is empty nothing runs and the existing items stay as they were.
    ''' </summary>
    Private Sub procReloadCmbDevices()

        If Vessel.VesselsConnectionString <> "" Then

            Dim strConnectionString As String = Vessel.VesselsConnectionString
            Dim SQLConnection1 As New SqlConnection(strConnectionString)
            '---------------------------
            Dim Sql As String = "SELECT MAV_DeviceTitle FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
            Dim SQLCommand1 As New SqlCommand(Sql, SQLConnection1)

            Try
                SQLConnection1.Open()
                Dim DataReader1 As SqlDataReader
                DataReader1 = SQLCommand1.ExecuteReader()

                ' The list is cleared only after the reader opens, so a failed connect or query
                ' leaves the old items untouched. A failure during reading leaves a partly filled
                ' list.
                cmbDevice.Properties.Items.Clear()
                ' The blank first entry lets the user choose no device; a job with an empty
                ' DeviceTitle then matches it.
                cmbDevice.Properties.Items.Add("")
                While DataReader1.Read()
                    ' Rows with a NULL title are skipped rather than added as empty strings.
                    If DataReader1.Item("MAV_DeviceTitle") IsNot DBNull.Value Then
                        cmbDevice.Properties.Items.Add(DataReader1.Item("MAV_DeviceTitle").ToString)
                    End If
                End While
                '-------------------------------------------------------------------------------------------
                DataReader1.Close()
                SQLConnection1.Close()
                '-------------------------------------------------------------------------------------------
            Catch ex As Exception
                ' Closing here as well releases the connection when Open, ExecuteReader or reading
                ' throws, because the Close in the Try body is then skipped.
                SQLConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads one list of position names and feeds it into two combos. Both cmbIncharged and
    ''' cmbConfirmedBy end up with identical entries in the same order, each starting with a blank
    ''' entry.
    ''' </summary>
    Private Sub procReloadCmbUsers()

        If Vessel.VesselsConnectionString <> "" Then

            Dim strConnectionString As String = Vessel.VesselsConnectionString
            Dim SQLConnection1 As New SqlConnection(strConnectionString)
            '---------------------------
            Dim Sql As String = "SELECT PositionPolish FROM Positions ORDER BY PositionPolish ASC"
            Dim SQLCommand1 As New SqlCommand(Sql, SQLConnection1)

            Try
                SQLConnection1.Open()
                Dim DataReader1 As SqlDataReader
                DataReader1 = SQLCommand1.ExecuteReader()

                ' Both combos are cleared before either is filled, so neither keeps stale entries
                ' if the other fails.
                cmbIncharged.Properties.Items.Clear()
                cmbConfirmedBy.Properties.Items.Clear()

                cmbIncharged.Properties.Items.Add("")
                cmbConfirmedBy.Properties.Items.Add("")
                While DataReader1.Read()
                    If DataReader1.Item("PositionPolish") IsNot DBNull.Value Then
                        cmbIncharged.Properties.Items.Add(DataReader1.Item("PositionPolish").ToString)
                        cmbConfirmedBy.Properties.Items.Add(DataReader1.Item("PositionPolish").ToString)
                    End If
                End While
                '-------------------------------------------------------------------------------------------
                DataReader1.Close()
                SQLConnection1.Close()
                '-------------------------------------------------------------------------------------------
            Catch ex As Exception
                SQLConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Refills cmbDepartment from every general department row, since there is no deleted-flag
    ''' filter here, and sorts them by title.
    ''' </summary>
    Private Sub procReloadCmbDepartments()

        If Vessel.VesselsConnectionString <> "" Then

            Dim strConnectionString As String = Vessel.VesselsConnectionString
            Dim SQLConnection1 As New SqlConnection(strConnectionString)
            '---------------------------
            Dim Sql As String = "SELECT MAG_GeneralDepartmentTitle FROM MAGeneralDepartments ORDER BY MAG_GeneralDepartmentTitle ASC"
            Dim SQLCommand1 As New SqlCommand(Sql, SQLConnection1)

            Try
                SQLConnection1.Open()
                Dim DataReader1 As SqlDataReader
                DataReader1 = SQLCommand1.ExecuteReader()

                cmbDepartment.Properties.Items.Clear()
                ' Unlike the other combos, the placeholder entry here is "-" rather than an empty
                ' string.
                cmbDepartment.Properties.Items.Add("-")
                While DataReader1.Read()
                    If DataReader1.Item("MAG_GeneralDepartmentTitle") IsNot DBNull.Value Then
                        cmbDepartment.Properties.Items.Add(DataReader1.Item("MAG_GeneralDepartmentTitle").ToString)
                    End If
                End While
                '-------------------------------------------------------------------------------------------
                DataReader1.Close()
                SQLConnection1.Close()
                '-------------------------------------------------------------------------------------------
            Catch ex As Exception
                SQLConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Layout lookups use DatabaseConnectionString, not VesselsConnectionString, so they are
    ''' skipped when that string is empty even if the vessels one is set.
    ''' </summary>
    Private Sub procReloadCmbLayoutsNumbers()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim strConnectionString As String = Vessel.DatabaseConnectionString
            Dim SQLConnection1 As New SqlConnection(strConnectionString)
            '---------------------------
            Dim Sql As String = "SELECT MAY_LayoutCodeName FROM MALayouts WHERE MAY_IsDeleted='False' ORDER BY MAY_LayoutCodeName ASC"
            Dim SQLCommand1 As New SqlCommand(Sql, SQLConnection1)

            Try
                SQLConnection1.Open()
                Dim DataReader1 As SqlDataReader
                DataReader1 = SQLCommand1.ExecuteReader()

                ' Numbers and titles are loaded into separate combos and each is sorted on its own
                ' column, so the same index in the two lists need not refer to the same layout.
                cmbLayoutNumber.Properties.Items.Clear()
                cmbLayoutNumber.Properties.Items.Add("")

                While DataReader1.Read()
                    If DataReader1.Item("MAY_LayoutCodeName") IsNot DBNull.Value Then
                        cmbLayoutNumber.Properties.Items.Add(DataReader1.Item("MAY_LayoutCodeName").ToString)
                    End If
                End While
                '-------------------------------------------------------------------------------------------
                DataReader1.Close()
                SQLConnection1.Close()
                '-------------------------------------------------------------------------------------------
            Catch ex As Exception
                SQLConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as procReloadCmbLayoutsNumbers but reads the title column of non-deleted
    ''' layouts into cmbLayoutTitle.
    ''' </summary>
    Private Sub procReloadCmbLayoutsTitles()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim strConnectionString As String = Vessel.DatabaseConnectionString
            Dim SQLConnection1 As New SqlConnection(strConnectionString)
            '---------------------------
            Dim Sql As String = "SELECT MAY_LayoutTitle FROM MALayouts WHERE MAY_IsDeleted='False' ORDER BY MAY_LayoutTitle ASC"
            Dim SQLCommand1 As New SqlCommand(Sql, SQLConnection1)

            Try
                SQLConnection1.Open()
                Dim DataReader1 As SqlDataReader
                DataReader1 = SQLCommand1.ExecuteReader()

                cmbLayoutTitle.Properties.Items.Clear()
                cmbLayoutTitle.Properties.Items.Add("")
                While DataReader1.Read()
                    If DataReader1.Item("MAY_LayoutTitle") IsNot DBNull.Value Then
                        cmbLayoutTitle.Properties.Items.Add(DataReader1.Item("MAY_LayoutTitle").ToString)
                    End If
                End While
                '-------------------------------------------------------------------------------------------
                DataReader1.Close()
                SQLConnection1.Close()
                '-------------------------------------------------------------------------------------------
            Catch ex As Exception
                SQLConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Refills cmbAdvancedReportTitle with non-deleted advanced report titles from the database
    ''' connection string, with a blank first entry.
    ''' </summary>
    Private Sub procReloadCmbAdvancedReportsTitles()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim strConnectionString As String = Vessel.DatabaseConnectionString
            Dim SQLConnection1 As New SqlConnection(strConnectionString)
            '---------------------------
            Dim Sql As String = "SELECT MAD_AdvancedReportTitle FROM MAAdvancedReports WHERE MAD_IsDeleted='False' ORDER BY MAD_AdvancedReportTitle ASC"
            Dim SQLCommand1 As New SqlCommand(Sql, SQLConnection1)

            Try
                SQLConnection1.Open()
                Dim DataReader1 As SqlDataReader
                DataReader1 = SQLCommand1.ExecuteReader()

                cmbAdvancedReportTitle.Properties.Items.Clear()
                cmbAdvancedReportTitle.Properties.Items.Add("")

                While DataReader1.Read()
                    If DataReader1.Item("MAD_AdvancedReportTitle") IsNot DBNull.Value Then
                        cmbAdvancedReportTitle.Properties.Items.Add(DataReader1.Item("MAD_AdvancedReportTitle").ToString)
                    End If
                End While
                '-------------------------------------------------------------------------------------------
                DataReader1.Close()
                SQLConnection1.Close()
                '-------------------------------------------------------------------------------------------
            Catch ex As Exception
                SQLConnection1.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' APN codes are bound through DataSource instead of Items, and each call replaces the bound
    ''' list with a fresh one. There is no empty-string check here, so the connection string is
    ''' passed on as it stands.
    ''' </summary>
    Private Sub procReloadCmbAPNCodes()

        Dim AutomationCodeList As New clsMAAutomationCodeList(Vessel.VesselsConnectionString)
        cmbAPNCode.Properties.DataSource = AutomationCodeList

    End Sub

    ''' <summary>
    ''' Builds the master-job list from both connection strings and adds each entry's ToString after
    ''' a blank entry, in the order the list returns them.
    ''' </summary>
    Private Sub procReloadCmbMutireport()

        Dim JobList As New clsMAJobNumberList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        cmbMultireportMasterJob.Properties.Items.Clear()
        cmbMultireportMasterJob.Properties.Items.Add("")

        ' Count - 1 makes the loop run zero times on an empty list, leaving only the blank entry.
        For n As Integer = 0 To JobList.Count - 1
            cmbMultireportMasterJob.Properties.Items.Add(JobList.Item(n).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Copies every field of JobEdited into the form controls. The combo Text values are set
    ''' directly, so they show the job's values whether or not a reload routine has already put them
    ''' in the lists.
    ''' </summary>
    Private Sub procGetJobData()
        Dim Job As clsMAJob = JobEdited
        '-------------------------------------------------------
        txtlblJobNumber.Text = Job.JobNumber
        '================================================
        txtJobTitle.Text = Job.JobTitle
        txtSurveyNumber.Text = Job.SurveyNumber
        txtlblComponent.Text = Job.ComponentNumber & " - " & Job.ComponentTitle
        '================================================
        cmbDepartment.Text = Job.Department
        ' The job type comes from the first character of JobNumber. For example, "O0123" shows
        ' "Overhaul", and an unknown letter shows "-". An empty JobNumber makes Substring throw.
        Select Case Job.JobNumber.Substring(0, 1)
            Case "A"
                cmbJobType.Text = "Automation"

            Case "C"
                cmbJobType.Text = "Checking"

            Case "I"
                cmbJobType.Text = "Inspection"

            Case "M"
                cmbJobType.Text = "Megatest"

            Case "O"
                cmbJobType.Text = "Overhaul"

            Case "R"
                cmbJobType.Text = "Renewal"

            Case "T"
                cmbJobType.Text = "Training"

            Case "S"
                cmbJobType.Text = "Survey"

            Case Else
                cmbJobType.Text = "-"

        End Select
        '================================================
        cmbLayoutNumber.Text = Job.LayoutNumber
        cmbLayoutTitle.Text = Job.LayoutTitle
        cmbAdvancedReportTitle.Text = Job.AdvancedReportTitle
        chkCriticalEquipment.Checked = Job.IsCriticalEquipment
        cmbIncharged.Text = Job.Incharged
        '================================================
        cmbConfirmedBy.Text = Job.ConfirmPosition
        '================================================
        cmbDevice.Text = Job.DeviceTitle
        txtDescription.Text = Job.Description
        '================================================
        Select Case Job.PeriodType
            ' PeriodType is a one-letter code. "H" is hours-based, so the date-unit label shows
            ' "-", while D, W, M and Y show their unit word. Any other code clears the period
            ' combo.
            Case "H"
                cmbPeriod.Text = "Hours"
                lblPeriodTypeDate.Text = "-"
            Case "D"
                cmbPeriod.Text = "Days"
                lblPeriodTypeDate.Text = "days"
            Case "W"
                cmbPeriod.Text = "Weeks"
                lblPeriodTypeDate.Text = "weeks"
            Case "M"
                cmbPeriod.Text = "Months"
                lblPeriodTypeDate.Text = "months"
            Case "Y"
                cmbPeriod.Text = "Years"
                lblPeriodTypeDate.Text = "years"
            Case Else
                cmbPeriod.Text = ""
                lblPeriodTypeDate.Text = "-"
        End Select
        '--------------------------------------------------
        If JobEdited.AdvanceDiffer <> 0 Then
            If JobEdited.AdvanceDiffer < 0 Then
                lblDifferAdvanceType.Text = "Advanced"
                txtlblDifferAdvance.Text = Math.Abs(JobEdited.AdvanceDiffer).ToString
            Else
                lblDifferAdvanceType.Text = "Differed"
                txtlblDifferAdvance.Text = Math.Abs(JobEdited.AdvanceDiffer).ToString
            End If
        Else
            lblDifferAdvanceType.Text = ""
            txtlblDifferAdvance.Text = ""
        End If
        '--------------------------------------------------
        Select Case Job.PeriodType
            ' Hour-based jobs fill only the hour controls and all other period types fill only the
            ' date controls, so the unused group keeps whatever it held before.
            Case "H"
                spinPeriodHours.Value = Job.Period
                spinDueHours.Value = Job.DueRunHours
                spinRunHoursAlert.Value = Job.RunHoursAlert
                If Job.IsReported = True Then
                    txtlblLastReport.Text = Job.LastReportRunHours.ToString
                    dtpLastReportHours.DateTime = Job.LastReportDate
                Else
                    txtlblLastReport.Text = "-"
                    ' An unreported job has no last report, so the date editor gets "-" as its
                    ' edit value instead of a DateTime.
                    dtpLastReportHours.EditValue = "-"
                End If
            Case Else
                spinPeriodDate.Value = Job.Period
                dtpDueDate.DateTime = Job.DueDate
                If Job.IsReported = True Then
                    dtpLastReportDateDate.DateTime = Job.LastReportDate
                    txtlblWeekNumber.Text = Job.LastReportWeekNumber.ToString
                Else
                    dtpLastReportDateDate.EditValue = "-"
                    txtlblWeekNumber.Text = "-"
                End If
        End Select
        '---------------------------------------------------------------------------
        progAlreadyGone.Text = Job.PercentGone.ToString
        ' Called after progAlreadyGone gets the job's PercentGone text.
        Call procSetProgressColour()
        '---------------------------------------------------------------------------
        cmbAPNCode.EditValue = Job.APNCode
        cmbAPNUnit.Text = Job.APNUnit
        spinAPNRangeL.Value = Job.APNRangeL
        spinAPNRangeH.Value = Job.APNRangeH
        txtAPNLocation.Text = Job.APNLocation
        txtAPNNumber.Text = Job.APNNumber
        txtAPNFunction.Text = Job.APNFunction

        ' Clearing the local variable drops only this reference; JobEdited itself is still held by
        ' the form.
        Job = Nothing
    End Sub

    ''' <summary>
    ''' Any non-empty stamp fills the layout-related controls from JobEdited, and the stamp's value
    ''' is used for nothing but that check. Survey number, confirmed-by, device, critical flag and
    ''' the advance/differ labels are not touched.
    ''' </summary>
    Private Sub procGetLayoutData(ByVal JobLayoutItemStamp As String)

        If JobLayoutItemStamp <> "" Then

            Dim Job As clsMAJob = JobEdited

            '================================================
            cmbLayoutNumber.Text = Job.LayoutNumber
            cmbLayoutTitle.Text = Job.LayoutTitle
            '================================================
            cmbDepartment.Text = Job.Department
            ' Unlike procGetJobData, the job type here comes from the first letter of
            ' LayoutNumber, and an empty LayoutNumber makes Substring throw.
            Select Case Job.LayoutNumber.Substring(0, 1)
                Case "A"
                    cmbJobType.Text = "Automation"

                Case "C"
                    cmbJobType.Text = "Checking"

                Case "I"
                    cmbJobType.Text = "Inspection"

                Case "M"
                    cmbJobType.Text = "Megatest"

                Case "O"
                    cmbJobType.Text = "Overhaul"

                Case "R"
                    cmbJobType.Text = "Renewal"

                Case "T"
                    cmbJobType.Text = "Training"

                Case "S"
                    cmbJobType.Text = "Survey"

                Case Else
                    cmbJobType.Text = "-"

            End Select
            '================================================
            cmbIncharged.Text = Job.Incharged
            txtDescription.Text = Job.Description
            '================================================
            Select Case Job.PeriodType
                Case "H"
                    cmbPeriod.Text = "Hours"
                    lblPeriodTypeDate.Text = "-"
                Case "D"
                    cmbPeriod.Text = "Days"
                    lblPeriodTypeDate.Text = "days"
                Case "W"
                    cmbPeriod.Text = "Weeks"
                    lblPeriodTypeDate.Text = "weeks"
                Case "M"
                    cmbPeriod.Text = "Months"
                    lblPeriodTypeDate.Text = "months"
                Case "Y"
                    cmbPeriod.Text = "Years"
                    lblPeriodTypeDate.Text = "years"
                Case Else
                    cmbPeriod.Text = ""
                    lblPeriodTypeDate.Text = "-"
            End Select
            '--------------------------------------------------
            Select Case Job.PeriodType
                Case "H"
                    spinPeriodHours.Value = Job.Period
                    spinDueHours.Value = Job.DueRunHours
                    spinRunHoursAlert.Value = Job.RunHoursAlert
                    If Job.IsReported = True Then
                        txtlblLastReport.Text = Job.LastReportRunHours.ToString
                        dtpLastReportHours.DateTime = Job.LastReportDate
                    Else
                        txtlblLastReport.Text = "-"
                        dtpLastReportHours.EditValue = "-"
                    End If
                Case Else
                    spinPeriodDate.Value = Job.Period
                    dtpDueDate.DateTime = Job.DueDate
                    If Job.IsReported = True Then
                        dtpLastReportDateDate.DateTime = Job.LastReportDate
                        txtlblWeekNumber.Text = Job.LastReportWeekNumber.ToString
                    Else
                        dtpLastReportDateDate.EditValue = "-"
                        txtlblWeekNumber.Text = "-"
                    End If
            End Select
            '---------------------------------------------------------------------------
            progAlreadyGone.Text = Job.PercentGone.ToString
            Call procSetProgressColour()
            '---------------------------------------------------------------------------
            cmbAPNCode.EditValue = Job.APNCode
            cmbAPNUnit.Text = Job.APNUnit
            spinAPNRangeL.Value = Job.APNRangeL
            spinAPNRangeH.Value = Job.APNRangeH
            txtAPNLocation.Text = Job.APNLocation
            txtAPNNumber.Text = Job.APNNumber
            txtAPNFunction.Text = Job.APNFunction

            Job = Nothing
        Else
            '================================================
            cmbLayoutNumber.Text = ""
            cmbLayoutTitle.Text = ""
            '================================================
            cmbDepartment.Text = ""
            cmbJobType.Text = "-"
            cmbIncharged.Text = ""
            txtDescription.Text = ""
            '================================================
            cmbPeriod.Text = ""
            lblPeriodTypeDate.Text = "-"
            '--------------------------------------------------
            spinPeriodHours.Value = 0
            spinDueHours.Value = 0
            spinRunHoursAlert.Value = 95
        End If

    End Sub

End Class
