' Fills the job edit dialog's lookup combo boxes from two SQL Server databases, copies the edited
' job's fields into the form's controls, and links the job to a work order's job source. Each
' reload routine opens its own connection, runs a fixed query, clears its combo, adds a leading
' blank entry and then appends every non-null value in query order. Database errors are shown to
' the user in a message box rather than raised. Vessel supplies the connection strings and
' database language to every routine, and JobEdited is the source of every value shown by
' procGetJobData.
Imports DevExpress.XtraEditors

Partial Public Class dlgJobNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Work order"

    ''' <summary>
    ''' Loads the work order header for the selected stamp and appends this job's number to its job
    ''' source unless it is already there. It then saves the header and reports the outcome in a
    ''' message box.
    ''' </summary>
    Public Sub AddSourceJob(WorkOrderItemStampSelected As String)

        Dim WorkOrderUpdated As New clsWOWorkOrderHeader(Vessel, WorkOrderItemStampSelected, True, False)
        If WorkOrderUpdated.IsJobSource(JobEdited.JobNumber) = False Then
            ' The job source is a '#'-terminated list, so a source of "A001#" becomes "A001#C002#"
            ' when job C002 is added.
            WorkOrderUpdated.WorkOrderJobSource &= JobEdited.JobNumber & "#"
            ' Only a return value of exactly 1 counts as success; any other value shows the error
            ' message. The appended number is still held in the in-memory header in that case.
            If WorkOrderUpdated.UpdateEdit(False, "") = 1 Then
                XtraMessageBox.Show("Job added to work order " & WorkOrderUpdated.WorkOrderNumber & " job source.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Job NOT added to work order " & WorkOrderUpdated.WorkOrderNumber & " job source.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            XtraMessageBox.Show("Job already added to selected work order's job source.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub

#End Region

#Region "ProcedureReload"

    Private Sub procReloadCmbDevices()

        ' With an empty connection string nothing happens, and the combo keeps whatever items it
        ' already had.
        If Vessel.VesselsConnectionString <> "" Then
            Dim DBTable As SqlClient.SqlDataReader

            Dim Connection As String = Vessel.VesselsConnectionString
            Dim cnConnection2 As New SqlClient.SqlConnection(Connection)

            Dim SQLQuery As String = "SELECT MAV_DeviceTitle FROM MADevices WHERE MAV_IsDeleted='False' ORDER BY MAV_DeviceTitle ASC"
            Dim cmd2 As New SqlClient.SqlCommand(SQLQuery, cnConnection2)

            Try

                ' Opening the connection and running the reader inside the Try sends connection
                ' and query failures to the Catch block.
                cnConnection2.Open()
                DBTable = cmd2.ExecuteReader

                cmbDevice.Properties.Items.Clear()
                ' The leading empty item lets the user leave the device unset.
                cmbDevice.Properties.Items.Add("")

                Do While DBTable.Read = True

                    ' Rows with a null title are skipped, so they never produce blank entries
                    ' beyond the first.
                    If DBTable("MAV_DeviceTitle") IsNot DBNull.Value Then
                        cmbDevice.Properties.Items.Add(DBTable("MAV_DeviceTitle").ToString)
                    End If

                Loop

                DBTable.Close()

                cnConnection2.Close()

            Catch ex As Exception
                ' The combo was cleared before reading began, so after an error it holds only the
                ' items added up to that point.
                cnConnection2.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub procReloadCmbPositions()

        If Vessel.VesselsConnectionString <> "" Then
            Dim DBTable As SqlClient.SqlDataReader

            Dim Connection As String = Vessel.VesselsConnectionString
            Dim cnConnection2 As New SqlClient.SqlConnection(Connection)

            Dim SQLQuery As String = ""
            ' The column is chosen by the database language. For any value other than "Polish" or
            ' "English" the query stays empty, and ExecuteReader then fails into the Catch block.
            Select Case Vessel.VesselStatus.DBLanguage
                Case "Polish"
                    SQLQuery = "SELECT PositionPolish FROM Positions ORDER BY PositionPolish ASC"
                Case "English"
                    SQLQuery = "SELECT PositionEnglish FROM Positions ORDER BY PositionEnglish ASC"
            End Select

            Dim cmd2 As New SqlClient.SqlCommand(SQLQuery, cnConnection2)

            Try

                cnConnection2.Open()
                DBTable = cmd2.ExecuteReader

                ' The in-charge and confirmed-by combos are filled with the same position list.
                cmbIncharged.Properties.Items.Clear()
                cmbConfirmedBy.Properties.Items.Clear()

                cmbIncharged.Properties.Items.Add("")
                cmbConfirmedBy.Properties.Items.Add("")

                Do While DBTable.Read = True

                    ' The same language test is repeated so that the column read matches the
                    ' column the query selected.
                    Select Case Vessel.VesselStatus.DBLanguage
                        Case "Polish"
                            If DBTable("PositionPolish") IsNot DBNull.Value Then
                                cmbIncharged.Properties.Items.Add(DBTable("PositionPolish").ToString)
                                cmbConfirmedBy.Properties.Items.Add(DBTable("PositionPolish").ToString)
                            End If
                        Case "English"
                            If DBTable("PositionEnglish") IsNot DBNull.Value Then
                                cmbIncharged.Properties.Items.Add(DBTable("PositionEnglish").ToString)
                                cmbConfirmedBy.Properties.Items.Add(DBTable("PositionEnglish").ToString)
                            End If
                    End Select
                Loop

                DBTable.Close()

                cnConnection2.Close()

            Catch ex As Exception
                cnConnection2.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub procReloadCmbDepartments()

        If Vessel.VesselsConnectionString <> "" Then
            Dim DBTable As SqlClient.SqlDataReader

            Dim Connection As String = Vessel.VesselsConnectionString
            Dim cnConnection2 As New SqlClient.SqlConnection(Connection)

            Dim SQLQuery As String = "SELECT MAG_GeneralDepartmentTitle FROM MAGeneralDepartments ORDER BY MAG_GeneralDepartmentTitle ASC"

            Dim cmd2 As New SqlClient.SqlCommand(SQLQuery, cnConnection2)

            Try

                cnConnection2.Open()
                DBTable = cmd2.ExecuteReader

                cmbDepartment.Properties.Items.Clear()

                ' Departments start with "-" as their empty choice instead of an empty string.
                cmbDepartment.Properties.Items.Add("-")

                Do While DBTable.Read = True

                    If DBTable("MAG_GeneralDepartmentTitle") IsNot DBNull.Value Then
                        cmbDepartment.Properties.Items.Add(DBTable("MAG_GeneralDepartmentTitle").ToString)
                    End If

                Loop

                DBTable.Close()

                cnConnection2.Close()

            Catch ex As Exception
                cnConnection2.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub procReloadCmbLayoutsNumbers()

        ' Layouts and advanced reports come from DatabaseConnectionString, while devices,
        ' positions, departments and APN codes use VesselsConnectionString.
        If Vessel.DatabaseConnectionString <> "" Then

            Dim DBTable As SqlClient.SqlDataReader

            Dim Connection As String = Vessel.DatabaseConnectionString
            Dim cnConnection2 As New SqlClient.SqlConnection(Connection)

            ' The deleted flag is compared as the string 'False'.
            Dim SQLQuery As String = "SELECT MAY_LayoutCodeName FROM MALayouts WHERE MAY_IsDeleted='False' ORDER BY MAY_LayoutCodeName ASC"
            Dim cmd2 As New SqlClient.SqlCommand(SQLQuery, cnConnection2)

            Try

                cnConnection2.Open()
                DBTable = cmd2.ExecuteReader

                cmbLayoutNumber.Properties.Items.Clear()
                cmbLayoutNumber.Properties.Items.Add("")

                Do While DBTable.Read = True

                    If DBTable("MAY_LayoutCodeName") IsNot DBNull.Value Then
                        cmbLayoutNumber.Properties.Items.Add(DBTable("MAY_LayoutCodeName").ToString)
                    End If

                Loop

                DBTable.Close()

                cnConnection2.Close()

            Catch ex As Exception
                cnConnection2.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Layout titles are loaded and sorted separately from layout numbers, so an item's position in
    ''' one combo does not match its position in the other.
    ''' </summary>
    Private Sub procReloadCmbLayoutsTitles()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim DBTable As SqlClient.SqlDataReader

            Dim Connection As String = Vessel.DatabaseConnectionString
            Dim cnConnection2 As New SqlClient.SqlConnection(Connection)

            Dim SQLQuery As String = "SELECT MAY_LayoutTitle FROM MALayouts WHERE MAY_IsDeleted='False' ORDER BY MAY_LayoutTitle ASC"
            Dim cmd2 As New SqlClient.SqlCommand(SQLQuery, cnConnection2)

            Try

                cnConnection2.Open()
                DBTable = cmd2.ExecuteReader

                cmbLayoutTitle.Properties.Items.Clear()
                cmbLayoutTitle.Properties.Items.Add("")

                Do While DBTable.Read = True

                    If DBTable("MAY_LayoutTitle") IsNot DBNull.Value Then
                        cmbLayoutTitle.Properties.Items.Add(DBTable("MAY_LayoutTitle").ToString)
                    End If

                Loop

                DBTable.Close()

                cnConnection2.Close()

            Catch ex As Exception
                cnConnection2.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub procReloadCmbAdvancedReportsTitles()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim DBTable As SqlClient.SqlDataReader

            Dim Connection As String = Vessel.DatabaseConnectionString
            Dim cnConnection2 As New SqlClient.SqlConnection(Connection)

            Dim SQLQuery As String = "SELECT MAD_AdvancedReportTitle FROM MAAdvancedReports WHERE MAD_IsDeleted='False' ORDER BY MAD_AdvancedReportTitle ASC"
            Dim cmd2 As New SqlClient.SqlCommand(SQLQuery, cnConnection2)

            Try

                cnConnection2.Open()
                DBTable = cmd2.ExecuteReader

                cmbAdvancedReportTitle.Properties.Items.Clear()
                cmbAdvancedReportTitle.Properties.Items.Add("")

                Do While DBTable.Read = True

                    If DBTable("MAD_AdvancedReportTitle") IsNot DBNull.Value Then
                        cmbAdvancedReportTitle.Properties.Items.Add(DBTable("MAD_AdvancedReportTitle").ToString)
                    End If

                Loop

                DBTable.Close()

                cnConnection2.Close()

            Catch ex As Exception
                cnConnection2.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub procReloadCmbAPNCodes()

        Dim APNCodeList As New clsMAAutomationCodeList(Vessel.VesselsConnectionString)
        ' APN codes are bound as a data source rather than added as items. procGetJobData
        ' therefore selects one through EditValue.
        cmbAPNCode.Properties.DataSource = APNCodeList

    End Sub

    Private Sub procReloadCmbMutireport()

        ' The master job list is built from both connection strings. Each entry is added through
        ' ToString after a leading blank.
        Dim MasterJobNumberList As New clsMAJobNumberList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        cmbMultireportMasterJob.Properties.Items.Clear()
        cmbMultireportMasterJob.Properties.Items.Add("")
        For i As Integer = 0 To MasterJobNumberList.Count - 1
            cmbMultireportMasterJob.Properties.Items.Add(MasterJobNumberList.Item(i).ToString)
        Next i

    End Sub

    ''' <summary>
    ''' Copies every field of JobEdited into the dialog's controls and derives the display-only
    ''' values: job type, the active banner, period labels, the advance or deferral, and the
    ''' progress bar.
    ''' </summary>
    Private Sub procGetJobData()

        With Me.JobEdited

            txtlblJobNumber.Text = .JobNumber
            txtJobTitle.Text = .JobTitle
            txtSurveyNumber.Text = .SurveyNumber
            txtCriticalEquipmentNumber.Text = .CriticalEquipmentNumber

            ' The component title follows SystemLanguage, not the database language used by the
            ' reload routines. For any other language value the label is left unchanged.
            Select Case frmZALVINIA.ZALVINIA.SystemLanguage

                Case "Polish"

                    txtlblComponent.Text = .ComponentNumber & " - " & .ComponentTitle

                Case "English"

                    txtlblComponent.Text = .ComponentNumber & " - " & .ComponentTitleEng

            End Select

            cmbDepartment.Text = .Department

            ' The job type comes from the job number's first letter, so "O123" shows "Overhaul"
            ' and an unlisted letter shows "-". An empty job number makes Substring throw.
            Select Case .JobNumber.Substring(0, 1)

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

            cmbLayoutNumber.Text = .LayoutNumber
            cmbLayoutTitle.Text = .LayoutTitle
            cmbAdvancedReportTitle.Text = .AdvancedReportTitle

            chkIsActiveJob.Checked = .IsActive
            chkCriticalEquipment.Checked = .IsCriticalEquipment
            cmbIncharged.Text = .Incharged
            cmbConfirmedBy.Text = .ConfirmPosition

            cmbDevice.Text = .DeviceTitle

            txtDescription.Text = .Description
            txtNotes.Text = .Notes

            ' An inactive job gets a red "NOT ACTIVE JOB" banner. An active job clears the banner
            ' text and makes it transparent.
            Select Case chkIsActiveJob.Checked

                Case True

                    lblSubheader.BackColor = Color.Transparent
                    lblSubheader.Text = ""

                Case False

                    lblSubheader.BackColor = Color.Red
                    lblSubheader.Text = "NOT ACTIVE JOB"

            End Select

            ' Maps the one-letter period code to the combo text and a unit label. Hours show "-"
            ' as the unit label, as does any unknown code.
            Select Case .PeriodType

                Case "H"

                    cmbPeriod.Text = "Hours"
                    lblPeriodType.Text = "-"

                Case "D"

                    cmbPeriod.Text = "Days"
                    lblPeriodType.Text = "days"

                Case "W"

                    cmbPeriod.Text = "Weeks"
                    lblPeriodType.Text = "weeks"

                Case "M"

                    cmbPeriod.Text = "Months"
                    lblPeriodType.Text = "months"

                Case "Y"

                    cmbPeriod.Text = "Years"
                    lblPeriodType.Text = "years"

                Case Else

                    cmbPeriod.Text = ""
                    lblPeriodType.Text = "-"

            End Select

            ' The sign encodes the direction and the magnitude is shown without sign. For example,
            ' -5 shows "Advanced" and 5, 3 shows "Differed" and 3, and 0 clears both labels.
            If JobEdited.AdvanceDiffer <> 0 Then

                If JobEdited.AdvanceDiffer < 0 Then 'advanced, stored negative

                    lblDifferAdvanceType.Text = "Advanced"
                    txtlblDifferAdvance.Text = Math.Abs(JobEdited.AdvanceDiffer).ToString

                Else 'differed

                    lblDifferAdvanceType.Text = "Differed"
                    txtlblDifferAdvance.Text = Math.Abs(JobEdited.AdvanceDiffer).ToString

                End If

            Else

                lblDifferAdvanceType.Text = ""
                txtlblDifferAdvance.Text = ""

            End If


            ' Hour-based jobs fill only the run-hour controls. Every other period type, including
            ' an unknown code, fills only the date controls.
            Select Case .PeriodType

                Case "H"

                    spinPeriodHours.Value = .Period
                    spinDueHours.Value = .DueRunHours
                    spinRunHoursAlert.Value = .RunHoursAlert

                    If .IsReported = True Then

                        txtlblLastReport.Text = .LastReportRunHours.ToString
                        dtpLastReportHours.DateTime = .LastReportDate

                    Else

                        txtlblLastReport.Text = "-"
                        ' When the job has not been reported, the editors are given "-" as their
                        ' edit value in place of a date.
                        dtpLastReportHours.EditValue = "-"

                    End If

                Case Else

                    spinPeriodDate.Value = .Period
                    dtpDueDate.DateTime = .DueDate

                    If .IsReported = True Then

                        dtpLastReportDateDate.DateTime = .LastReportDate
                        txtlblWeekNumber.Text = .LastReportWeekNumber.ToString

                    Else

                        dtpLastReportDateDate.EditValue = "-"
                        txtlblWeekNumber.Text = "-"

                    End If

            End Select

            chkIsDueWindow.Checked = .IsDueWindow
            Select Case .DueWindowType

                Case "H"

                    cmbDueWindowType.Text = "Hours"
                    lblDueWindowPeriod.Text = "-"

                Case "D"

                    cmbDueWindowType.Text = "Days"
                    lblDueWindowPeriod.Text = "days"

                Case "W"

                    cmbDueWindowType.Text = "Weeks"
                    lblDueWindowPeriod.Text = "weeks"

                Case "M"

                    cmbDueWindowType.Text = "Months"
                    lblDueWindowPeriod.Text = "months"

                Case "Y"

                    cmbDueWindowType.Text = "Years"
                    lblDueWindowPeriod.Text = "years"

                Case Else

                    cmbDueWindowType.Text = ""
                    lblDueWindowPeriod.Text = "-"

            End Select
            spinDueWindow.Value = .DueWindowValue

            ' Above 100 percent the maximum is raised to the percentage itself, so 130 sets the
            ' maximum to 130. Otherwise the maximum stays at 100.
            If .PercentGone > 100 Then
                progAlreadyGone.Properties.Maximum = .PercentGone
            Else
                progAlreadyGone.Properties.Maximum = 100
            End If
            progAlreadyGone.Text = .PercentGone.ToString
            ' Called only after the maximum and the text have both been set.
            Call procSetProgressColour()

            ' The code is matched against the data source bound in procReloadCmbAPNCodes.
            cmbAPNCode.EditValue = .APNCode
            cmbAPNUnit.Text = .APNUnit
            spinAPNRangeL.Value = .APNRangeL
            spinAPNRangeH.Value = .APNRangeH
            txtAPNLocation.Text = .APNLocation
            txtAPNNumber.Text = .APNNumber
            txtAPNFunction.Text = .APNFunction

        End With

    End Sub


#End Region

End Class
