' Handles the engineering report dialog's date shortcut buttons and help button, and builds and
' exports the report to Excel. The two date buttons only set the initial and final date pickers.
' procGenerateEngineeringReport_V4 reads those pickers and the optional DR, owner-voyage and
' charterer-voyage ranges into form-level fields. It then builds EngineeringReportNew from them
' and times that construction. It then calls funExportToExcel_V4, which reads datDateBegin,
' datDateEnd and EngineeringReportNew, so it depends on being called after those fields are set.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class dlgDREngineeringReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cbtLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtLastMonth.Click        'Button Last Month

        Dim datFirstDayOneMonthAgo As DateTime
        Dim datLastDayLastMonth As DateTime

        ' Both dates start from datFinalDateTime, and AddDays keeps its time of day.
        datFirstDayOneMonthAgo = datFinalDateTime
        datLastDayLastMonth = datFinalDateTime
        ' Moving to day 1 before subtracting a month avoids AddMonths clamping the day. For
        ' example, 31 March becomes 1 March and then 1 February, instead of 31 March becoming 28
        ' February.
        datFirstDayOneMonthAgo = datFirstDayOneMonthAgo.AddDays(-datFirstDayOneMonthAgo.Day + 1)
        datFirstDayOneMonthAgo = datFirstDayOneMonthAgo.AddMonths(-1)
        ' Subtracting the full day number steps back to the last day of the previous month. For
        ' example, 15 March minus 15 days gives 28 or 29 February.
        datLastDayLastMonth = datLastDayLastMonth.AddDays(-datLastDayLastMonth.Day + 0)

        ' If the computed start falls before the picker's lower bound, the picker is set to that
        ' bound instead.
        If datFirstDayOneMonthAgo >= dtpInitialDate.Properties.MinValue() Then
            dtpInitialDate.DateTime = datFirstDayOneMonthAgo
        Else
            dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue()
        End If

        If datLastDayLastMonth >= dtpInitialDate.Properties.MinValue() Then
            dtpFinalDate.DateTime = datLastDayLastMonth
        Else
            dtpFinalDate.DateTime = dtpFinalDate.Properties.MinValue()
        End If

    End Sub

    Private Sub cbtResetDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtResetDateTime.Click          'Button Reset Date

        ' Widens the range to the pickers' full bounds, so the generated report is not limited by
        ' date.
        dtpInitialDate.DateTime = dtpInitialDate.Properties.MinValue()
        dtpFinalDate.DateTime = dtpFinalDate.Properties.MaxValue()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click           'Button HELP

        ' Help is shown either in the application's own frmHelp window or by handing a path or URL
        ' to the shell. Only "English" and "Polish" select a help file; any other language sets
        ' none.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case Is = "Help viewer"

                ' ManageFrame decides whether another Help frame may open. When it returns False,
                ' the form is not created and only the message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    Dim frmTempHelpThree As New frmHelp

                    frmTempHelpThree.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmTempHelpThree.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case Is = "On-line"

                            ' In the help viewer, on-line help falls back to the local server when
                            ' TestInternetConnection returns False. The web browser branch below
                            ' makes no such check.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmTempHelpThree.HelpFilesLocation = "Local server"
                            Else
                                frmTempHelpThree.HelpFilesLocation = "On-line"
                            End If

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmTempHelpThree.HelpFile = "3210_StatisticEngineReport.html"

                                Case Is = "Polish"
                                    frmTempHelpThree.HelpFile = "3210_StatisticEngineReportPOL.html"
                            End Select

                        Case Is = "Local server"
                            frmTempHelpThree.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    frmTempHelpThree.HelpFile = "3210_StatisticEngineReport.html"

                                Case Is = "Polish"
                                    frmTempHelpThree.HelpFile = "3210_StatisticEngineReportPOL.html"
                            End Select

                    End Select

                    frmTempHelpThree.Show()

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case Is = "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case Is = "On-line"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3210_StatisticEngineReport.html")

                            Case Is = "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3210_StatisticEngineReportPOL.html")
                        End Select

                    Case Is = "Local server"

                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                ' The file name is appended directly to HelpDirectoryLocal, so
                                ' that setting must already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3210_StatisticEngineReport.html")

                            Case Is = "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3210_StatisticEngineReportPOL.html")
                        End Select
                End Select
        End Select

    End Sub


    '=================================================================================================================================================================================================================================================
    '================================================================= PROCEDURES DOR V4 =============================================================================================================================================================
    '=================================================================================================================================================================================================================================================

    Private Sub procGenerateEngineeringReport_V4()

        Dim datBeginningDateTime As DateTime

        ' The message box is modal, so timing and data gathering start only after the user
        ' dismisses it.
        DevExpress.XtraEditors.XtraMessageBox.Show("Exporting to Ms Excel - please wait. It can take several minutes - depends on date range.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        datBeginningDateTime = DateTime.Now
        ' Only the calendar date is kept, dropping any time of day from the pickers.
        datDateBegin = dtpInitialDate.DateTime.Date
        datDateEnd = dtpFinalDate.DateTime.Date

        If chkACDRNumbers.Checked = True Then
            strFromDRNumber = cmbFromDRNumber.Text
            strToDRNumber = cmbToDRNumber.Text
        Else
            ' An unchecked range box passes empty strings for both ends of that range.
            strFromDRNumber = ""
            strToDRNumber = ""
        End If

        If chkACOwnerVoyageNo.Checked = True Then
            strFromOVNumber = cmbFromOVNumber.Text
            strToOVNumber = cmbToOVNumber.Text
        Else
            strFromOVNumber = ""
            strToOVNumber = ""
        End If

        If chkACChartererVoyageNo.Checked = True Then
            strFromCVNumber = cmbFromCVNumber.Text
            strToCVNumber = cmbToCVNumber.Text
        Else
            strFromCVNumber = ""
            strToCVNumber = ""
        End If

        lblGenerateExcel.Visible = True
        ' Refresh repaints the label and progress bar right away, before the report object is
        ' built on this same thread.
        lblGenerateExcel.Refresh()
        pbarGenerateExcel.Style = ProgressBarStyle.Marquee
        pbarGenerateExcel.Visible = True
        pbarGenerateExcel.Refresh()

        ' The report is built by this constructor. The time between datBeginningDateTime and
        ' datEndDateTime measures only this step, not the Excel export.
        EngineeringReportNew = New cls_EngineeringReport(datDateBegin, datDateEnd, strFromDRNumber, strToDRNumber, strFromOVNumber, strToOVNumber, strFromCVNumber, strToCVNumber, Vessel.VesselPrefix, Vessel.DatabaseConnectionString)

        Dim datEndDateTime As DateTime = DateTime.Now

        ' The progress bar is hidden by funExportToExcel_V4 when it finishes, not here.
        pbarGenerateExcel.Style = ProgressBarStyle.Blocks

        ' A False result shows the Excel-installation message. An exception from the export is not
        ' caught here.
        If funExportToExcel_V4(datBeginningDateTime, datEndDateTime) = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Data not exported to Ms Excel. Check if Ms Excel is already installed on curent machine", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Writes EngineeringReportNew to a new Excel workbook saved under vessel path 5: the vessel,
    ''' the range and the time the data took to gather, one row per report item, then the summed
    ''' results and consumptions. Returns True when the workbook is saved.
    ''' </summary>
    Private Function funExportToExcel_V4(ByVal datBeginningDateTime As DateTime, ByVal datEndDateTime As DateTime) As Boolean
        ' These names are passed in this order as the per-item column list for
        ' funEngineeringReportToExcel.
        Dim ItemColumns() As String = {"DRNumber", "DRDate", "OwnerVoyageNumber", "ChartererVoyageNumber", "HireStatus", "DRTypes", "TotalHoursSea", "TotalHoursManouvering", "TotalHoursAnchor", "TotalHoursPort", "TotalDistanceSea", "TotalDistanceManouvering", "CPPRunHoursSea", "CPPRevolutions", "CPPFuelIndex", "CPPSlip", "ME1RunHours", "ME2RunHours", "SGRunHours", "SGPowerConsumed", "AE1PowerConsumed", "AE2PowerConsumed", "AE3PowerConsumed", "AE4PowerConsumed", "WeatherFactor", "HSFO380"}
        Try
            ' The elapsed TimeSpan is formatted with escaped colons. For example, 65 seconds gives
            ' "Generated in 00:01:05". Because hh is the hours component, whole days are left out.
            Return funEngineeringReportToExcel(Vessel, datDateBegin, datDateEnd, "Generated in " & (datEndDateTime - datBeginningDateTime).ToString("hh\:mm\:ss"), ItemColumns,
                                               EngineeringReportNew.EngineeringReportReportItems, EngineeringReportNew.EngineeringReportResults, EngineeringReportNew.EngineeringReportConsumptions)
        Finally
            ' The Finally block hides the label and progress bar whether the export returns or
            ' throws.
            lblGenerateExcel.Visible = False
            pbarGenerateExcel.Visible = False
        End Try
    End Function

End Class
