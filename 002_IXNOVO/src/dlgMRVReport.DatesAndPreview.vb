' Sets up the MRV report dialog's date range and turns the user's choices into report previews,
' log previews and desktop text files. On load, control fonts are adjusted for the screen DPI, and
' procRefreshData limits both date pickers to the span of non-deleted DRHeaders in the vessel
' database. The preset buttons then move the pickers within those limits, and each picker's change
' handler copies its date into datDateBegin or datDateEnd. The generator functions read those
' fields plus the combo and memo texts, keep the built report objects in form fields and return
' status codes that the button handlers turn into previews and messages.
Imports System.Data.SqlClient
Imports DevExpress.Map
Imports DevExpress.XtraMap
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors

Partial Public Class dlgMRVReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub dlgMRVReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Graphics object is only used to read the horizontal DPI, and it is disposed once the
        ' fonts have been handled.
        Dim MyG As Graphics = Me.CreateGraphics()
        ' At exactly 96 DPI the designed fonts are kept. At any other DPI each listed font size is
        ' multiplied by 100 / DpiX, so a 9 pt font at 120 DPI becomes 9 × 100 / 120 = 7.5 pt. Both
        ' branches end with the same fixed dialog border.
        If MyG.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / MyG.DpiX)
            ' Only the header passes a style, so it stays bold; the other rebuilt fonts are
            ' created from family and size alone and come out in the regular style.
            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / MyG.DpiX, FontStyle.Bold)


            cbtResetDateTime.Font = New System.Drawing.Font(cbtResetDateTime.Font.FontFamily, cbtResetDateTime.Font.Size * 100 / MyG.DpiX)
            cbtLastYear.Font = New System.Drawing.Font(cbtLastYear.Font.FontFamily, cbtLastYear.Font.Size * 100 / MyG.DpiX)
            cbtThisYear.Font = New System.Drawing.Font(cbtThisYear.Font.FontFamily, cbtThisYear.Font.Size * 100 / MyG.DpiX)
            cbtShowReport.Font = New System.Drawing.Font(cbtShowReport.Font.FontFamily, cbtShowReport.Font.Size * 100 / MyG.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / MyG.DpiX)
            cbtExportEventsList.Font = New System.Drawing.Font(cbtExportEventsList.Font.FontFamily, cbtExportEventsList.Font.Size * 100 / MyG.DpiX)
            cbtExportLogExtract.Font = New System.Drawing.Font(cbtExportLogExtract.Font.FontFamily, cbtExportLogExtract.Font.Size * 100 / MyG.DpiX)
            cbtExportMRVLogTable.Font = New System.Drawing.Font(cbtExportMRVLogTable.Font.FontFamily, cbtExportMRVLogTable.Font.Size * 100 / MyG.DpiX)

            cmbEmission.Font = New System.Drawing.Font(cmbEmission.Font.FontFamily, cmbEmission.Font.Size * 100 / MyG.DpiX)
            cmbVesselType.Font = New System.Drawing.Font(cmbVesselType.Font.FontFamily, cmbVesselType.Font.Size * 100 / MyG.DpiX)
            chkEncloseWeatherFactor.Font = New System.Drawing.Font(chkEncloseWeatherFactor.Font.FontFamily, chkEncloseWeatherFactor.Font.Size * 100 / MyG.DpiX)


            txtmemHeader.Font = New System.Drawing.Font(txtmemHeader.Font.FontFamily, txtmemHeader.Font.Size * 100 / MyG.DpiX)
            txtmemRemarks.Font = New System.Drawing.Font(txtmemRemarks.Font.FontFamily, txtmemRemarks.Font.Size * 100 / MyG.DpiX)
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / MyG.DpiX)
            LabelControl5.Font = New System.Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / MyG.DpiX)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        MyG.Dispose()
        ' The vessel name is appended to the title, so the window shows which vessel database the
        ' dates and reports come from.
        Me.Text = "MRV report wizard - " & Vessel.VesselName
        ' AccessLevel is compared as text, and every user whose level is not "9" loses the
        ' events-list export button.
        If frmZALVINIA.ZALVINIA.User.AccessLevel <> "9" Then cbtExportEventsList.Visible = False

        ' The date limits and default selections must be loaded here, before any button can read
        ' datDateBegin or datDateEnd.
        procRefreshData()
    End Sub

    Private Sub cbtResetDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtResetDateTime.Click
        ' Resets to the full span that procRefreshDates set as the pickers' limits; the change
        ' handlers then update the shared date fields.
        dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
    End Sub

    Private Sub cbtLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtLastYear.Click
        ' Uses the whole previous calendar year. Each end is applied only if it lies inside that
        ' picker's limits; otherwise the start falls back to MinValue and the end to MaxValue, so
        ' the range is clipped to the available data rather than refused.
        Dim datInitialDate As New Date(Today.Year - 1, 1, 1)
        Dim datFinalDate As New Date(Today.Year - 1, 12, 31)
        If dtpInitialDate.Properties.MinValue <= datInitialDate And dtpInitialDate.Properties.MaxValue >= datInitialDate Then
            dtpInitialDate.DateTime = datInitialDate
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        End If
        If dtpFinalDate.Properties.MinValue <= datFinalDate And dtpFinalDate.Properties.MaxValue >= datFinalDate Then
            dtpFinalDate.DateTime = datFinalDate
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
        End If
    End Sub

    Private Sub cbtThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtThisYear.Click
        ' Same clipping as for last year, applied to the current calendar year; an end of 31
        ' December past the latest data is replaced by the picker's MaxValue.
        Dim datInitialDate As New Date(Today.Year, 1, 1)
        Dim datFinalDate As New Date(Today.Year, 12, 31)
        If dtpInitialDate.Properties.MinValue <= datInitialDate And dtpInitialDate.Properties.MaxValue >= datInitialDate Then
            dtpInitialDate.DateTime = datInitialDate
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        End If
        If dtpFinalDate.Properties.MinValue <= datFinalDate And dtpFinalDate.Properties.MaxValue >= datFinalDate Then
            dtpFinalDate.DateTime = datFinalDate
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
        End If
    End Sub

    Private Sub cbtLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtLastMonth.Click
        Dim datInitialDate As Date = Today
        Dim datFinalDate As Date = Today
        Dim intPrevDay As Integer = Today.Day
        ' Moves to the 1st of the current month and then back one month. From the 15th of a month,
        ' AddDays(-14) gives the 1st, and AddMonths(-1) gives the 1st of the previous month.
        datInitialDate = datInitialDate.AddDays(-intPrevDay + 1)
        datInitialDate = datInitialDate.AddMonths(-1)
        ' Subtracting today's day number lands on the last day of the previous month: on the 15th,
        ' AddDays(-15) is the day before the 1st.
        datFinalDate = Today.AddDays(-datFinalDate.Day)
        If dtpInitialDate.Properties.MinValue <= datInitialDate And dtpInitialDate.Properties.MaxValue >= datInitialDate Then
            dtpInitialDate.DateTime = datInitialDate
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue
        End If
        If dtpFinalDate.Properties.MinValue <= datFinalDate And dtpFinalDate.Properties.MaxValue >= datFinalDate Then
            dtpFinalDate.DateTime = datFinalDate
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue
        End If
    End Sub

    Private Sub dtpInitialDate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInitialDate.EditValueChanged
        ' The time part is dropped, so the generators always get a midnight start date.
        datDateBegin = dtpInitialDate.DateTime.Date
    End Sub

    Private Sub dtpFinalDate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFinalDate.EditValueChanged
        ' Also midnight; funGenerateMRVBunkerLog widens this end date to 23:59 itself, while the
        ' other generators receive it unchanged.
        datDateEnd = dtpFinalDate.DateTime.Date
    End Sub

    Private Sub procRefreshData()
        procRefreshDates()
        ' Every refresh resets the vessel type text to this default, whatever was chosen before.
        cmbVesselType.Text = "General cargo ship"
    End Sub

    Private Sub procRefreshDates()
        ' With an empty connection string nothing runs, so the pickers keep their existing limits
        ' and the shared date fields keep their current values.
        If Vessel.DatabaseConnectionString <> "" Then
            Dim sqlConnection1 As New SqlConnection(Vessel.DatabaseConnectionString)

            dtpInitialDate.Properties.MinValue = Today.AddYears(-100)
            dtpInitialDate.Properties.MaxValue = Today.AddYears(100)

            dtpFinalDate.Properties.MinValue = Today.AddYears(-100)
            dtpFinalDate.Properties.MaxValue = Today.AddYears(100)

            ' MIN and MAX always return exactly one row; with no matching headers both columns are
            ' NULL, and the DBNull checks below then leave the date fields unchanged.
            Dim strSQL As String = "SELECT MIN(DateDREnd) AS MinDate, MAX(DateDREnd) AS MaxDate FROM DRHeaders WHERE IsDeleted='False'"

            Dim CMD As SqlCommand = New SqlCommand(strSQL, sqlConnection1)
            Try
                sqlConnection1.Open()
                Dim READER As SqlDataReader = CMD.ExecuteReader()
                While READER.Read()
                    If READER("MinDate") IsNot DBNull.Value Then
                        ' The allowed start is one day after the earliest report end, so an
                        ' earliest DateDREnd on the 10th gives a first selectable start on the
                        ' 11th.
                        datInitialDateTime = CDate(READER("MinDate")).AddDays(1)
                    End If
                    If READER("MaxDate") IsNot DBNull.Value Then
                        datFinalDateTime = CDate(READER("MaxDate"))
                    End If
                End While
                READER.Close()
            Catch ex As Exception
                ' A query failure is only shown to the user; the code below still applies whatever
                ' values the two date fields already hold.
                XtraMessageBox.Show(ex.Message.ToString(), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            sqlConnection1.Close()

            ' The pickers are narrowed from the wide window to exactly the span found in the data.
            dtpInitialDate.Properties.MinValue = datInitialDateTime
            Try
                ' If the control refuses the latest date as MaxValue, the following day is used
                ' instead, and the same retry is used for the final picker and its value below.
                dtpInitialDate.Properties.MaxValue = datFinalDateTime
            Catch ex As Exception
                dtpInitialDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
            End Try
            dtpFinalDate.Properties.MinValue = datInitialDateTime
            Try
                dtpFinalDate.Properties.MaxValue = datFinalDateTime
            Catch ex As Exception
                dtpFinalDate.Properties.MaxValue = datFinalDateTime.AddDays(1)
            End Try
            ' Assigning the values normally raises the EditValueChanged handlers as well.
            dtpInitialDate.DateTime = datInitialDateTime
            Try
                dtpFinalDate.DateTime = datFinalDateTime
            Catch ex As Exception
                dtpFinalDate.DateTime = datFinalDateTime.AddDays(1)
            End Try
            ' The shared fields are also set directly, so they match the pickers even when the
            ' handlers are not raised because a value did not change.
            datDateBegin = datInitialDateTime
            datDateEnd = datFinalDateTime


        End If


    End Sub
    Private Function funGenerateMRVReport() As Integer
        ' Returns 1 once the preview has been shown and 0 on any exception.
        funGenerateMRVReport = 0
        Dim IsCommercial As Boolean = True
        ' Any text other than the two listed entries leaves IsCommercial at True.
        Select Case cmbEmission.Text
            Case "Commercial voyages"
                IsCommercial = True
            Case "Noncommercial voyages"
                IsCommercial = False
        End Select

        Select Case cmbCargoType.Text
            Case "Cargo carried"

            Case "DWT carried"

        End Select
        ' The splash is opened outside the Try block and closed after it, so it disappears on both
        ' success and failure.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Try
            ' The report object is kept in the MRVReport field rather than a local variable, so it
            ' remains available after this call.
            MRVReport = New clsMRVReport(datDateBegin, datDateEnd, Vessel, IsCommercial, cmbVesselType.Text, txtmemRemarks.Text, txtmemHeader.Text, False, cmbCargoType.Text)
            Dim repReport As New repMRVReport(MRVReport, frmZALVINIA.ZALVINIA.User.UserSignature, chkEncloseMonitoringData.Checked)

            Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(repReport)

            PrintTool.ShowRibbonPreview()
            funGenerateMRVReport = 1
        Catch ex As Exception
            funGenerateMRVReport = 0
        End Try
        SplashScreenManager.CloseForm()
    End Function

    ''' <summary>
    ''' Builds the same report object as funGenerateMRVReport, but passes True as the eighth
    ''' argument and shows no splash and no preview. It returns 1 or 0.
    ''' </summary>
    Private Function funGenerateMRVLog() As Integer
        funGenerateMRVLog = 0
        Dim IsCommercial As Boolean = True
        Select Case cmbEmission.Text
            Case "Commercial voyages"
                IsCommercial = True
            Case "Noncommercial voyages"
                IsCommercial = False
        End Select
        Try
            MRVReport = New clsMRVReport(datDateBegin, datDateEnd, Vessel, IsCommercial, cmbVesselType.Text, txtmemRemarks.Text, txtmemHeader.Text, True, cmbCargoType.Text)
            funGenerateMRVLog = 1
        Catch ex As Exception
            funGenerateMRVLog = 0
        End Try

    End Function

    ''' <summary>
    ''' Returns three states: 1 when the events log builds with an empty ErrorsLog, 0 when it builds
    ''' but ErrorsLog holds text, and -1 when construction throws. In the -1 case MRVEventsLogReport
    ''' keeps any earlier instance.
    ''' </summary>
    Private Function funGenerateMRVLogAll() As Integer
        funGenerateMRVLogAll = 0

        Try
            MRVEventsLogReport = New clsLogMRVEventsReport(datDateBegin, datDateEnd, cmbCargoType.Text, Vessel)
            If MRVEventsLogReport.ErrorsLog <> "" Then
                funGenerateMRVLogAll = 0
            Else
                funGenerateMRVLogAll = 1
            End If
        Catch ex As Exception
            funGenerateMRVLogAll = -1
        End Try

    End Function
    Private Function funGenerateMRVBunkerLog() As Integer
        funGenerateMRVBunkerLog = 0
        ' Adding zero hours and minutes leaves the start at the picked date's midnight.
        Dim datStartDate As Date = datDateBegin.AddHours(0).AddMinutes(0)
        ' The end is extended by 23 h 59 min past midnight of the end date. An end date at 00:00
        ' therefore includes deliveries up to 23:59 of that day.
        Dim datEndDate As Date = datDateEnd.AddHours(23).AddMinutes(59)
        Try
            MRVBunkerLogReport = New clsMRVBunkerEventList
            ' Deliveries are loaded directly with the vessel's connection string for the widened
            ' range.
            Dim clsDRFuelDeliveries As New clsDRFuelsDeliveries(datStartDate, datEndDate, Vessel.DatabaseConnectionString)
            ' FuelsDeliveries is walked by index, and ElementAt(I).Value reads each entry's value.
            For I As Integer = 0 To clsDRFuelDeliveries.FuelsDeliveries.Count - 1
                Dim MRVEvent As New clsMRVBunkerEvent
                With MRVEvent
                    .IMO = StrToInt(Vessel.VesselIMONo)
                    .BunkerDeliveryNote = clsDRFuelDeliveries.FuelsDeliveries.ElementAt(I).Value.DeliveryNote
                    .BunkerDeliveryDate = clsDRFuelDeliveries.FuelsDeliveries.ElementAt(I).Value.OperationDate
                    ' The HSFO and LSFO grades and both 700 grades map to HFO, both 080 grades map
                    ' to LFO, and MGO, MDO and MDO c/b map to MGO. Any other name leaves FuelType
                    ' at whatever clsMRVBunkerEvent sets by default.
                    Select Case clsDRFuelDeliveries.FuelsDeliveries.ElementAt(I).Value.FuelName
                        Case "HSFO 180", "HSFO 380"
                            .FuelType = "HFO"
                        Case "LSFO 180", "LSFO 380"
                            .FuelType = "HFO"
                        Case "01LS 700", "05LS 700"
                            .FuelType = "HFO"
                        Case "01LS 080", "05LS 080"
                            .FuelType = "LFO"
                        Case "MGO"
                            .FuelType = "MGO"
                        Case "MDO"
                            .FuelType = "MGO"
                        Case "MDO c/b"
                            .FuelType = "MGO"
                    End Select
                    ' The quantity is divided by 1000, so a quantity of 250000 gives a FuelMass of
                    ' 250.
                    .FuelMass = clsDRFuelDeliveries.FuelsDeliveries.ElementAt(I).Value.Quantity / 1000
                    ' The log entry is generated after all fields are set, so it sees the final
                    ' IMO, note, date, type and mass.
                    .GenerateBunkerLogEntry()
                End With

                MRVBunkerLogReport.Add(MRVEvent)
            Next
            funGenerateMRVBunkerLog = 1
        Catch ex As Exception
            ' On an exception the method returns 0, and MRVBunkerLogReport keeps the events added
            ' before the failure.
            funGenerateMRVBunkerLog = 0
        End Try

    End Function

    Private Sub cbtShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtShowReport.Click
        ' Only the 0 result shows a message; on success the preview has already been opened inside
        ' funGenerateMRVReport.
        If funGenerateMRVReport() = 0 Then
            XtraMessageBox.Show("Unable to show MRV report", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub cbtPreviewLogExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtPreviewLogExtract.Click

        ' Every text file from this handler is written to the user's desktop, and File.Create
        ' replaces an existing file of the same name.
        Dim strPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim intLogResult As Integer = 0
        Dim intBunkerLogResult As Integer = 0
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' Both logs are built under one splash, and the bunker log is built whatever the events
        ' log result turns out to be.
        intLogResult = funGenerateMRVLogAll()
        intBunkerLogResult = funGenerateMRVBunkerLog()
        SplashScreenManager.CloseForm()
        Select Case intLogResult
            Case 1
                ' A clean result with no events gives only an information message and no preview.
                If MRVEventsLogReport.LogMRVEventList.Count <> 0 Then
                    If MRVEventsLogReport.NonCommercialLog <> "" Then
                        ' The name is today's date as eight digits, then the begin and end months
                        ' as two digits each, then the vessel prefix and a suffix. Only months
                        ' appear, so ranges in different years with the same months share a name.
                        Dim fs As System.IO.FileStream =
                    System.IO.File.Create(strPath + "\" + Today.Year.ToString("0000") + Today.Month.ToString("00") + Today.Day.ToString("00") + "_" + datDateBegin.Month.ToString("D2") + "-" + datDateEnd.Month.ToString("D2") + "_" + Vessel.VesselPrefix + "_Non_commercial_log_la.txt")
                        Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(MRVEventsLogReport.NonCommercialLog)
                        ' Add text to the file.
                        fs.Write(info, 0, info.Length)
                        ' Close the stream.
                        fs.Close()

                        XtraMessageBox.Show("There are non commercial entries in MRV events log entries. See details in " + Today.Year.ToString("0000") + Today.Month.ToString("00") + Today.Day.ToString("00") + "_" + datDateBegin.Month.ToString("D2") + "-" + datDateEnd.Month.ToString("D2") + "_" + Vessel.VesselPrefix + "_Non_commercial_log_la.txt file", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Dim repReport As New repLogMRVEvents(MRVEventsLogReport, datDateBegin, datDateEnd, Vessel)

                    Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(repReport)
                    PrintTool.ShowRibbonPreview()
                Else
                    XtraMessageBox.Show("There was no log events in specified time range.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case -1
                XtraMessageBox.Show("Unable to generate MRV events log entries.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A result of 0 means the log was built but ErrorsLog has text. The errors are saved
            ' to a file and the preview is still opened.
            Case 0
                Dim fs As System.IO.FileStream =
    System.IO.File.Create(strPath + "\" + Today.Year.ToString("0000") + Today.Month.ToString("00") + Today.Day.ToString("00") + "_" + datDateBegin.Month.ToString("D2") + "-" + datDateEnd.Month.ToString("D2") + "_" + Vessel.VesselPrefix + "_la.txt")
                Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(MRVEventsLogReport.ErrorsLog)
                ' Add text to the file.
                fs.Write(info, 0, info.Length)
                ' Close the stream.
                fs.Close()
                XtraMessageBox.Show("There are errors in MRV events log entries. See details in " + Today.Year.ToString("0000") + Today.Month.ToString("00") + Today.Day.ToString("00") + "_" + datDateBegin.Month.ToString("D2") + "-" + datDateEnd.Month.ToString("D2") + "_" + Vessel.VesselPrefix + "_la.txt file", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Dim repReport As New repLogMRVEvents(MRVEventsLogReport, datDateBegin, datDateEnd, Vessel)

                Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(repReport)
                PrintTool.ShowRibbonPreview()
        End Select

        ' This check runs after every result of the events log, independent of the Select above,
        ' once a log has been built.
        If MRVEventsLogReport IsNot Nothing AndAlso MRVEventsLogReport.SurveysLog <> "" Then
            ' After a -1 result this can still write a surveys file from an events log kept by an
            ' earlier click, because MRVEventsLogReport is not cleared.
            Dim fs As System.IO.FileStream =
System.IO.File.Create(strPath + "\" + Today.Year.ToString("0000") + Today.Month.ToString("00") + Today.Day.ToString("00") + "_" + datDateBegin.Month.ToString("D2") + "-" + datDateEnd.Month.ToString("D2") + "_" + Vessel.VesselPrefix + "_Surveys_log.txt")
            Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(MRVEventsLogReport.SurveysLog)
            ' Add text to the file.
            fs.Write(info, 0, info.Length)
            ' Close the stream.
            fs.Close()
            XtraMessageBox.Show("There are surveys in specific time. See details in " + Today.Year.ToString("0000") + Today.Month.ToString("00") + Today.Day.ToString("00") + "_" + datDateBegin.Month.ToString("D2") + "-" + datDateEnd.Month.ToString("D2") + "_" + Vessel.VesselPrefix + "_Surveys_log.txt file", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' The bunker preview follows the events handling, so the user may see two previews from
        ' one click.
        Select Case intBunkerLogResult
            Case 1
                If MRVBunkerLogReport.Count <> 0 Then
                    Dim repReport As New repLogMRVBunkers(MRVBunkerLogReport, datDateBegin, datDateEnd, Vessel)

                    Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(repReport)
                    PrintTool.ShowRibbonPreview()
                Else
                    XtraMessageBox.Show("There was no bunker operation in specified time range.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' The only other result is 0. The error message is followed by a preview of whatever
            ' events were collected before the failure.
            Case Else
                XtraMessageBox.Show("There are errors in MRV bunker log entries.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Dim repReport As New repLogMRVBunkers(MRVBunkerLogReport, datDateBegin, datDateEnd, Vessel)

                Dim PrintTool As DevExpress.XtraReports.UI.ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(repReport)
                PrintTool.ShowRibbonPreview()
        End Select


    End Sub

End Class
