' Event handlers for a vessel options dialog built on a DevExpress form. OK saves the vessel
' settings through procVesselUpdate and then closes, while Cancel only closes. The help button
' opens a page through the main frmZALVINIA.ZALVINIA object. The other buttons run database
' maintenance for the current Vessel: converting daily reports, importing spare parts or
' automation codes, rebuilding job due data and restoring archived reports. All handlers read
' names and connection strings from the shared Vessel object, and the superintendent pickers do
' nothing while flagLoadingData is True.
Imports DevExpress.XtraEditors
Partial Public Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Derives the parent number by dropping the last numeric segment after a '.' or '-'. Numbers
    ''' of three characters or fewer are cut by length instead: one character gives "-1", two keep
    ''' the first character, three keep the first two, and an empty string gives "".
    ''' </summary>
    Private Function funGetOwnerComponentNumber(ByVal ComponentNumber As String) As String
        Dim PCN As String = ""
        Dim TestNumber As String = ""

        If ComponentNumber.Length <= 3 Then
            Select Case ComponentNumber.Length
                Case Is = 1
                    PCN = "-1"
                Case Is = 2
                    PCN = ComponentNumber.Substring(0, 1)
                Case Is = 3
                    PCN = ComponentNumber.Substring(0, 2)
            End Select
            Return PCN
        End If

        ' Scans from the end, gathering every non-separator character into TestNumber. At each
        ' separator the gathered text is tested. For "12.3.45", "45" is numeric at the '.' at
        ' index 4, so the result is "12.3".
        For ic = ComponentNumber.Length - 1 To 0 Step -1
            If ComponentNumber.Substring(ic, 1) <> "." And ComponentNumber.Substring(ic, 1) <> "-" Then
                TestNumber = ComponentNumber.Substring(ic, 1) & TestNumber
            Else
                ' TestNumber is not cleared when this test fails, so later segments are added to a
                ' non-numeric tail and cannot pass. If no separator is found, or no test passes,
                ' PCN stays "".
                If IsNumeric(TestNumber) = True Then
                    PCN = ComponentNumber.Substring(0, ic)
                    Exit For
                End If
            End If
        Next
        Return PCN
    End Function

    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click

        Me.Close()

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        ' Saves before closing; Cancel closes without saving.
        procVesselUpdate()

        Me.Close()

    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        ' Only the "Help viewer" and "Web browser" settings do anything; any other value opens
        ' nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case Is = "Help viewer"
                ' ManageFrame decides whether another help window may be opened; if it refuses,
                ' the user is told no more windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim NewMDIChild2 As New frmHelp()

                    NewMDIChild2.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    NewMDIChild2.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case Is = "On-line"
                            ' The on-line setting falls back to the local server when the
                            ' connection test fails. The web-browser branch below makes no such
                            ' test.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                NewMDIChild2.HelpFilesLocation = "Local server"
                            Else
                                NewMDIChild2.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish choose a page; any other language leaves
                            ' HelpFile unset before Show.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    NewMDIChild2.HelpFile = "3910_DailyReportsOptions.html"
                                Case Is = "Polish"
                                    NewMDIChild2.HelpFile = "3910_DailyReportsOptionsPOL.html"
                            End Select
                        Case Is = "Local server"
                            NewMDIChild2.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case Is = "English"
                                    NewMDIChild2.HelpFile = "3910_DailyReportsOptions.html"
                                Case Is = "Polish"
                                    NewMDIChild2.HelpFile = "3910_DailyReportsOptionsPOL.html"
                            End Select
                    End Select
                    NewMDIChild2.Show()
                Else
                    Call DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
            Case Is = "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case Is = "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3910_DailyReportsOptions.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3910_DailyReportsOptionsPOL.html")
                        End Select
                    Case Is = "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case Is = "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3910_DailyReportsOptions.html")
                            Case Is = "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3910_DailyReportsOptionsPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtConvertTo40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtConvertTo40.Click
        ' These maintenance buttons pass the vessel name to routines on the main form and add no
        ' logic of their own.
        Call frmZALVINIA.ZALVINIA.EnforceConvertDailyReportsFrom31To40(Vessel.VesselName)
    End Sub

    Private Sub cbtConvertTo52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtConvertTo52.Click
        Call frmZALVINIA.ZALVINIA.EnforceConvertDailyReportsFrom51To52(Vessel.VesselName)

    End Sub

    Private Sub cbtSolve40Problems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSolve40Problems.Click
        Call frmZALVINIA.ZALVINIA.SolveProblems40(Vessel.VesselName)

    End Sub

    Private Sub cbtImportSparePartsFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtImportSparePartsFromFile.Click
        Dim NewMDIChild2 As dlgImportSpareParts

        NewMDIChild2 = New dlgImportSpareParts(Vessel)
        NewMDIChild2.ShowDialog()
    End Sub

    Private Sub cbtImportAutomationFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtImportAutomationFromFile.Click
        Dim FileName As String = ""

        ' The file dialog starts on the desktop. Cancelling shows an error and imports nothing.
        dlgLoadFileAutomation.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If dlgLoadFileAutomation.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = dlgLoadFileAutomation.FileName

            funImportAutomation(FileName)
        Else
            Call DevExpress.XtraEditors.XtraMessageBox.Show("Automation file not loaded.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Reads the first sheet of the automation file from row 2 down to the first empty cell in column
    ''' A: column A is the automation code and column B its description. Codes not yet listed are
    ''' added; the number added is shown and returned.
    ''' </summary>
    Private Function funImportAutomation(ByVal FileName As String) As Integer
        Dim xlApp As Object = Nothing
        Dim xlWorkBook, xlWorkSheet As Object
        Dim CountCodesCreated As Integer = 0
        Try
            xlApp = CreateObject("Excel.Application")
            ' The third Workbooks.Open argument is ReadOnly, so the workbook is opened without
            ' write access.
            xlWorkBook = xlApp.Workbooks.Open(FileName, , True)
            xlWorkSheet = xlWorkBook.Worksheets(1)
            Dim i As Integer = 2
            ' A blank or whitespace-only code ends the import, so rows after the first gap are
            ' never read.
            While IsNothing(xlWorkSheet.Range("A" & i.ToString).Value) = False AndAlso xlWorkSheet.Range("A" & i.ToString).Value.ToString.Trim <> ""
                Dim AutomationCode As New clsMAAutomationCode(Vessel.VesselsConnectionString)
                AutomationCode.AutomationCode = xlWorkSheet.Range("A" & i.ToString).Value.ToString.Trim
                ' The code is trimmed but the description is stored as read. An empty column B
                ' leaves the description unset.
                If IsNothing(xlWorkSheet.Range("B" & i.ToString).Value) = False Then AutomationCode.AutomationCodeDescription = xlWorkSheet.Range("B" & i.ToString).Value.ToString
                ' Codes already in the vessel database are skipped. Only a new code whose
                ' UpdateNew returns 1 is counted.
                If AutomationCode.IsAutomationCode(AutomationCode.AutomationCode, Vessel.VesselsConnectionString) = False Then
                    If AutomationCode.UpdateNew() = 1 Then CountCodesCreated = CountCodesCreated + 1
                End If
                i = i + 1
            End While
            ' Marking the workbook as saved lets Close run without a save prompt before Excel
            ' quits.
            xlWorkBook.saved = True
            xlWorkBook.close()
            xlApp.Quit()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            ' The nested Try swallows any failure of Quit. That includes the case where
            ' CreateObject failed and xlApp is still Nothing.
            Try
                xlApp.Quit()
            Catch exQuit As Exception
            End Try
        End Try
        ' Dropping the reference and forcing a collection lets the COM object be released. The
        ' count message is shown even after an error and reports the codes added before it.
        xlApp = Nothing
        GC.Collect()
        DevExpress.XtraEditors.XtraMessageBox.Show("Automation codes added: " & CountCodesCreated.ToString)
        Return CountCodesCreated
    End Function

    Private Sub cbtResetJobs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtResetJobs.Click
        Dim JobsCount As Integer = 0
        Dim JobsCountReset As Integer = 0
        Dim MAJobDummy As clsMAComponent

        Dim MAJobs As New clsMAJobList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        For ic = 0 To MAJobs.Count - 1
            Dim MAJob As clsMAJob = MAJobs(ic)

            ' Only jobs not yet reported are reset, and every such job is counted whether or not
            ' its period type matches a case.
            If MAJob.IsReported = False Then
                'Set last report date
                JobsCount += 1
                ' Sets the last report one period back so the job comes due now. Weeks are 7 days,
                ' months 30 and years 365. For the hours type, 1200 run hours with a 500-hour
                ' period gives 700. With only 300 run hours the value is clamped to 0.
                Select Case MAJob.PeriodType
                    Case Is = "H"
                        MAJobDummy = New clsMAComponent(MAJob.ComponentItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                        If MAJobDummy.RunHours < MAJob.Period Then
                            MAJob.LastReportRunHours = 0
                        Else
                            MAJob.LastReportRunHours = MAJobDummy.RunHours - MAJob.Period
                        End If
                    Case Is = "D"
                        MAJob.LastReportDate = Date.Today.AddDays(0 - MAJob.Period)
                    Case Is = "W"
                        MAJob.LastReportDate = Date.Today.AddDays((0 - MAJob.Period) * 7)
                    Case Is = "M"
                        MAJob.LastReportDate = Date.Today.AddDays((0 - MAJob.Period) * 30)
                    Case Is = "Y"
                        MAJob.LastReportDate = Date.Today.AddDays((0 - MAJob.Period) * 365)
                End Select
                'Set due dates
                MAJob.AdvanceDiffer = 0
                Select Case MAJob.PeriodType
                    Case Is = "H"
                        MAJob.DueRunHours = MAJob.LastReportRunHours + MAJob.Period + MAJob.AdvanceDiffer
                    Case Is = "D"
                        MAJob.DueDate = MAJob.LastReportDate.AddDays(MAJob.Period).AddDays(MAJob.AdvanceDiffer)
                    Case Is = "W"
                        MAJob.DueDate = MAJob.LastReportDate.AddDays(MAJob.Period * 7).AddDays(MAJob.AdvanceDiffer)
                    Case Is = "M"
                        MAJob.DueDate = MAJob.LastReportDate.AddDays(MAJob.Period * 30).AddDays(MAJob.AdvanceDiffer)
                    Case Is = "Y"
                        MAJob.DueDate = MAJob.LastReportDate.AddDays(MAJob.Period * 365).AddDays(MAJob.AdvanceDiffer)
                End Select
                'Update
                JobsCountReset += MAJob.UpdateEdit(False, "", False, False, False)
            End If
            MAJob = Nothing
        Next
        If JobsCount = JobsCountReset Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Jobs reset completed. Jobs to reset: " & JobsCount & " Jobs reseted: " & JobsCountReset, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Jobs reset completed. Jobs to reset: " & JobsCount & " Jobs reseted: " & JobsCountReset, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub cbtResetJobsDueWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtResetJobsDueWindows.Click
        Dim JobsCountReset As Integer = 0

        ' Unlike the reset above, this goes through every job, reported or not, and leaves
        ' due-date logic to SetDueDatesHours.
        Dim MAJobs As New clsMAJobList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
        For ic = 0 To MAJobs.Count - 1
            Dim MAJob As clsMAJob = MAJobs(ic)

            'Set due dates
            MAJob.SetDueDatesHours(False)
            JobsCountReset += MAJob.UpdateEdit(False, "", False, False, False)
            MAJob = Nothing
        Next
        ' Warns when the summed UpdateEdit results do not match the number of jobs loaded.
        If MAJobs.Count = JobsCountReset Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Jobs due date, due window reset completed. Jobs to reset: " & MAJobs.Count & " Jobs reseted: " & JobsCountReset, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Jobs due date, due window reset completed. Jobs to reset: " & MAJobs.Count & " Jobs reseted: " & JobsCountReset, "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub cbtResetJobsReportsArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtResetJobsReportsArchive.Click
        Dim Reports As New clsMALogReportItemList(True, Vessel)
        Dim Jobs As New SortedList(Of String, String)
        Dim CountReportsConvered As Integer = 0
        Dim CountJobsUpdated As Integer = 0

        'Makes jobs list
        For ic = 0 To Reports.Count - 1
            Try
                ' SortedList.Add throws on a duplicate key, and the empty Catch ignores it. This
                ' leaves one entry per job number, sorted by number.
                Jobs.Add(Reports.Item(ic).JobNumber, Reports.Item(ic).JobNumber)
            Catch Ex As Exception

            End Try
        Next
        'Convert reports
        For ic = 0 To Reports.Count - 1
            ' Every loaded report is marked as not archived and saved, and its UpdateEdit result
            ' is added to the converted count.
            Reports.Item(ic).IsArchive = False
            CountReportsConvered += Reports.Item(ic).UpdateEdit(False, "")
        Next
        'Update job
        For ic = 0 To Jobs.Count - 1
            ' Runs after all reports are saved. Each distinct job is loaded fresh by number and
            ' saved back, and its result is added to the job count.
            Dim Job As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)

            Job.LoadByNumber(Jobs.ElementAt(ic).Key, True)
            CountJobsUpdated += Job.UpdateEdit(False, "", False, False, False)
        Next
        Call DevExpress.XtraEditors.XtraMessageBox.Show(CountReportsConvered.ToString & " reports convered." & vbLf & CountJobsUpdated.ToString & " jobs updated.", Vessel.VesselName & " - database maintenance", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
    End Sub

    Private Sub cmbgridSuperintendent_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridSuperintendent.EditValueChanged
        Dim Ship As clsMAAddress

        ' While the form is being filled, the e-mail text keeps its loaded value. Afterwards a new
        ' selection loads that address and copies its contact e-mail.
        If flagLoadingData = False Then
            Ship = New clsMAAddress(cmbgridSuperintendent.EditValue, Vessel.DatabaseConnectionString, False)
            txtSuperintendentEMail.Text = Ship.ContactEmail
        End If
    End Sub

    Private Sub cmbgridElectricSuperintendent_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridElectricSuperintendent.EditValueChanged
        Dim Ship As clsMAAddress

        If flagLoadingData = False Then
            Ship = New clsMAAddress(cmbgridElectricSuperintendent.EditValue, Vessel.DatabaseConnectionString, False)
            txtElectricSuperintendentEMail.Text = Ship.ContactEmail
        End If
    End Sub

    Private Sub cmbgridSuperintendent_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridSuperintendent.ButtonClick
        If flagLoadingData = False Then
            ' Button index 1 clears the selection. Setting EditValue raises EditValueChanged,
            ' which then refreshes the e-mail box for the cleared value.
            Select Case e.Button.Index
                Case Is = 1
                    cmbgridSuperintendent.EditValue = ""
            End Select
        End If
    End Sub

    Private Sub cmbgridElectricSuperintendent_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridElectricSuperintendent.ButtonClick
        If flagLoadingData = False Then
            ' Same clearing rule for the electrical superintendent picker and its e-mail box.
            Select Case e.Button.Index
                Case Is = 1
                    cmbgridElectricSuperintendent.EditValue = ""
            End Select
        End If
    End Sub
End Class
