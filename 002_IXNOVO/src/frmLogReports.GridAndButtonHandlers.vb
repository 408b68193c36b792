' Code-behind for the log reports grid and its side controls: row selection, popups, deletion,
' help, filters and date ranges. The grid draws icon columns from JobReportsList, and its focused
' row sets the SelectedReport* fields. Those fields drive deletion, button state, the popups for
' job numbers and the selection in an open components manager form. Each search button records a
' criterion name in flagLastFilter before calling GetDataReports. Radio groups and the date
' selector only prepare the filter controls and load nothing themselves.
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors

Partial Public Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

#Region "  USER DEFINED"
    ''' <summary>
    ''' Asks for confirmation, then deletes the report under the focused row. The code treats
    ''' Integer.MinValue from GetFocusedDataSourceRowIndex as no focused data row and clears the
    ''' stamp and owner in that case. A "No" answer shows the same "not deleted" message as a failed
    ''' delete.
    ''' </summary>
    Private Sub procDeleteJobReport()
        Dim intResults As Integer
        Dim objJobReport As clsMALogReportItem

        If XtraMessageBox.Show("Delete selected job report?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
                ' The stamp and owner are read again here instead of reusing the values
                ' FocusedRowChanged stored, so the deletion targets the row focused at
                ' confirmation time.
                SelectedReportItemStamp = JobReportsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
                SelectedReportOwner = JobReportsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
            Else
                SelectedReportItemStamp = ""
                SelectedReportOwner = ""
            End If

            ' The report is reloaded from its item stamp, so UpdateDelete works on the stored
            ' record and not on the grid's list object.
            objJobReport = New clsMALogReportItem(Vessel)
            objJobReport.LoadByItemStamp(SelectedReportItemStamp)

            ' Only a return value of exactly 1 counts as success. Any other value leaves the grid
            ' unchanged and reports that nothing was deleted.
            intResults = objJobReport.UpdateDelete(False, "")
            If intResults = 1 Then
                'ok
                Call RefreshData(SelectedReportItemStamp, "Delete")
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Job report not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Job report not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "  GRID EVENTS"

    ''' <summary>
    ''' Supplies icons for the unbound status columns. ListSourceRowIndex is used directly as an
    ''' index into JobReportsList, so the grid's source rows must stay in the same order as that
    ''' list. Each column chooses between two images from imlIML by a boolean flag, or by a
    ''' non-empty AdvancedReport string. Image 3 is the false-case image for the archive, critical
    ''' equipment, confirm-required and advanced report columns. The report completed column uses
    ''' its own pair of images, 5 and 8.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        ' The e.IsGetData check means values the grid writes back are ignored; these columns are
        ' display-only.
        If e.Column.FieldName = "mycolIsArchive" And e.IsGetData Then
            If JobReportsList(e.ListSourceRowIndex).IsArchive Then
                e.Value = imlIML.Images(10)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsCriticalEquipment" And e.IsGetData Then
            If JobReportsList(e.ListSourceRowIndex).IsCriticalEquipment Then
                e.Value = imlIML.Images(9)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If
        If e.Column.FieldName = "mycolIsReportCompleted" And e.IsGetData Then
            If JobReportsList(e.ListSourceRowIndex).IsReportCompleted Then
                e.Value = imlIML.Images(5)
            Else
                e.Value = imlIML.Images(8)
            End If
        End If
        If e.Column.FieldName = "mycolIsConfirmRequired" And e.IsGetData Then
            If JobReportsList(e.ListSourceRowIndex).IsConfirmRequired Then
                e.Value = imlIML.Images(6)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If
        If e.Column.FieldName = "mycolAdvancedReport" And e.IsGetData Then
            ' Any non-empty AdvancedReport string counts as present, whatever its content. An
            ' empty string gets image 3.
            If Not JobReportsList(e.ListSourceRowIndex).AdvancedReport = "" Then
                e.Value = imlIML.Images(7)
            Else
                e.Value = imlIML.Images(3)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Editing wins over viewing when both buttons are enabled, so a double-click follows the
    ''' button state procSetUpButtons set. If neither button is enabled, the double-click does
    ''' nothing.
    ''' </summary>
    Private Sub gviewMainView_DoubleClick(sender As Object, e As System.EventArgs) Handles gviewMainView.DoubleClick
        If cbtEdit.Enabled Then
            procEditJobReport()
        ElseIf cbtView.Enabled Then
            procViewJobReport()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selection fields in step with the focused row and mirrors the selection into other
    ''' parts of the application. The job stamp comes from loading the job by its number, and stays
    ''' empty if no job number comes back. Integer.MinValue is treated as no focused data row, which
    ''' clears all four fields.
    ''' </summary>
    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        Dim objJob As clsMAJob

        If Me.gviewMainView.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedReportItemStamp = JobReportsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedReportOwner = JobReportsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).LogUserName
            SelectedReportComponentNumber = JobReportsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).ComponentNumber

            ' A fresh clsMAJob is built and loaded on every focus change, so each row move queries
            ' the job by number.
            objJob = New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
            objJob.LoadByNumber(JobReportsList(Me.gviewMainView.GetFocusedDataSourceRowIndex).JobNumber, True)
            If Not objJob.JobNumber = "" Then
                SelectedReportJobItemStamp = objJob.ItemStamp
            Else
                SelectedReportJobItemStamp = ""
            End If
        Else
            SelectedReportItemStamp = ""
            SelectedReportOwner = ""
            SelectedReportComponentNumber = ""
            SelectedReportJobItemStamp = ""
        End If

        ' Syncing needs both a component number and a job stamp. It is also skipped while
        ' flagLoadingData is set, so that filling the grid does not drive the other form.
        If Not SelectedReportComponentNumber = "" And Not SelectedReportJobItemStamp = "" Then
            If Not flagLoadingData Then
                Try
                    Dim intIndex As Integer
                    ' The components manager is found by matching its caption, vessel name plus "
                    ' - components manager", so a change to that caption stops the sync.
                    ' Me.Focus() returns focus to this form after the other form's job grid was
                    ' focused. Exceptions from the cast or the remote calls are swallowed, so a
                    ' failed sync never blocks row changes here.
                    For intIndex = 0 To Application.OpenForms.Count - 1
                        If Application.OpenForms(intIndex).Text = Vessel.VesselName & " - components manager" Then
                            CType(Application.OpenForms(intIndex), frmComponentsManager).RemoteSelectComponent(SelectedReportComponentNumber)
                            CType(Application.OpenForms(intIndex), frmComponentsManager).RemoteSelectJob(SelectedReportJobItemStamp)
                            CType(Application.OpenForms(intIndex), frmComponentsManager).gridJobs.Focus()
                            Me.Focus()
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If
        End If
        ' Stores the selected stamp under key "gridLR" in this form's frame entry, named "LOGREP"
        ' plus the vessel stamp. This runs on every focus change, including the cleared case,
        ' where an empty stamp is stored.
        frmZALVINIA.ZALVINIA.Frames.Item("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridLR").ItemKey = SelectedReportItemStamp
        Call procSetUpButtons()

    End Sub

#End Region

#Region "  MENU"

    ''' <summary>
    ''' The wait cursor covers only the construction of the header/footer dialog. It is restored
    ''' before Show, which opens the dialog modeless and owned by this form, passing the current RTF
    ''' header, footer and database language.
    ''' </summary>
    Private Sub cbtPrint_Click(sender As Object, e As System.EventArgs) Handles cbtPrint.Click
        Dim saveCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        Dim dlgPrintOptions As dlgPrintHeaderFooter = New dlgPrintHeaderFooter("LogReports",
                         strRtfHeader,
                         strRtfFooter,
                         Vessel.VesselStatus.DBLanguage
                         )
        Cursor.Current = saveCursor
        dlgPrintOptions.Show(Me)
    End Sub

    ''' <summary>
    ''' Only the group box button at visible index 0 is handled, and it opens help. The "Help
    ''' viewer" setting opens an in-app frmHelp if ManageFrame allows another window. The "Web
    ''' browser" setting hands a path or address to the shell through Process.Start.
    ''' </summary>
    Private Sub gboxJobReports_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxJobReports.CustomButtonClick
        Dim intIndex As Integer

        intIndex = e.Button.Properties.VisibleIndex
        Select Case intIndex
            Case 0
                Dim newHelp As frmHelp
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' ManageFrame returning False means the window limit was reached, and the
                        ' user gets a message instead of a new help form.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            newHelp = New frmHelp
                            newHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            newHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case "On-line"
                                    ' In viewer mode, an on-line setting falls back to the local
                                    ' server when TestInternetConnection fails. Browser mode makes
                                    ' no such check.
                                    If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                        newHelp.HelpFilesLocation = "Local server"
                                    Else
                                        newHelp.HelpFilesLocation = "On-line"
                                    End If
                                    ' Only "English" and "Polish" pick a help file. Any other
                                    ' language leaves HelpFile unset on the viewer, and in browser
                                    ' mode nothing is launched.
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            newHelp.HelpFile = "9160_LogReports.html"
                                        Case "Polish"
                                            newHelp.HelpFile = "9160_LogReportsPOL.html"
                                    End Select
                                Case "Local server"
                                    newHelp.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case "English"
                                            newHelp.HelpFile = "9160_LogReports.html"
                                        Case "Polish"
                                            newHelp.HelpFile = "9160_LogReportsPOL.html"
                                    End Select
                            End Select
                            newHelp.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9160_LogReports.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9160_LogReportsPOL.html")
                                End Select
                            Case "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        ' The local help directory is joined directly to the file
                                        ' name, so HelpDirectoryLocal must already end with a path
                                        ' separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9160_LogReports.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9160_LogReportsPOL.html")
                                End Select
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The toolbar buttons and the matching menu items below call the same procedures, so view,
    ''' edit and delete behave the same from either place.
    ''' </summary>
    Private Sub cbtView_Click(sender As System.Object, e As System.EventArgs) Handles cbtView.Click
        procViewJobReport()
    End Sub

    Private Sub ViewJobReport_Click(sender As System.Object, e As System.EventArgs) Handles ViewJobReport.Click
        procViewJobReport()
    End Sub

    Private Sub cbtEdit_Click(sender As System.Object, e As System.EventArgs) Handles cbtEdit.Click
        procEditJobReport()
    End Sub

    Private Sub EditJobReport_Click(sender As System.Object, e As System.EventArgs) Handles EditJobReport.Click
        procEditJobReport()
    End Sub

    Private Sub cbtDelete_Click(sender As System.Object, e As System.EventArgs) Handles cbtDelete.Click
        procDeleteJobReport()
    End Sub

    Private Sub DeleteJobReport_Click(sender As System.Object, e As System.EventArgs) Handles DeleteJobReport.Click
        procDeleteJobReport()
    End Sub

#End Region

#Region "    BUTTONS "

    ''' <summary>
    ''' Index 0 means no filter on test results: every item is unchecked and the box disabled, so no
    ''' stale checks remain. Index 1 enables the box for choosing.
    ''' </summary>
    Private Sub rbtgroupAutomation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupAutomation.SelectedIndexChanged
        Select Case rbtgroupAutomation.SelectedIndex
            Case 0
                For i As Integer = 0 To cmbchkTestResults.Properties.Items.Count - 1
                    cmbchkTestResults.Properties.Items(i).CheckState = CheckState.Unchecked
                Next
                cmbchkTestResults.Enabled = False
            Case 1
                cmbchkTestResults.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern for users: index 0 unchecks all users and disables the list, and index 1
    ''' enables it.
    ''' </summary>
    Private Sub rbtgroupUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupUsers.SelectedIndexChanged
        Select Case rbtgroupUsers.SelectedIndex
            Case 0
                For i As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                    cmbchkUsers.Properties.Items(i).CheckState = CheckState.Unchecked
                Next
                cmbchkUsers.Enabled = False
            Case 1
                cmbchkUsers.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' For positions, index 0 clears the typed text and disables the combo, and index 1 enables it.
    ''' </summary>
    Private Sub rbtgroupPositions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupPositions.SelectedIndexChanged
        Select Case rbtgroupPositions.SelectedIndex
            Case 0
                cmbSelectedPosition.Text = ""
                cmbSelectedPosition.Enabled = False
            Case 1
                cmbSelectedPosition.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Each search button sets flagLastFilter first, so it already holds the chosen criterion name
    ''' when GetDataReports runs. The names are plain strings and must match whatever reads them
    ''' exactly.
    ''' </summary>
    Private Sub cbtSearchByJob_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByJob.Click
        flagLastFilter = "Job"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByCriticalEquipment_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByCriticalEquipment.Click
        flagLastFilter = "CriticalEquipment"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByComponent_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByComponent.Click
        flagLastFilter = "Component"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByDate_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByDate.Click
        flagLastFilter = "Date"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByDevice_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByDevice.Click
        flagLastFilter = "Device"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByAutomation_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByAutomation.Click
        flagLastFilter = "Automation"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByUser_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByUser.Click
        flagLastFilter = "Users"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByPosition_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByPosition.Click
        flagLastFilter = "Position"
        GetDataReports()
    End Sub

    Private Sub cbtSearchByAll_Click(sender As System.Object, e As System.EventArgs) Handles cbtSearchByAll.Click
        ' "AllCriteria" and "All" below are different names: one for the combined criteria search
        ' and one for the show-all-reports button.
        flagLastFilter = "AllCriteria"
        GetDataReports()
    End Sub

    Private Sub cbtShowAllReports_Click(sender As System.Object, e As System.EventArgs) Handles cbtShowAllReports.Click
        flagLastFilter = "All"
        GetDataReports()
    End Sub

#End Region

#Region "    DATE SELECTOR "


    ''' <summary>
    ''' Clears the predefined range text and widens the pickers to their full Min/Max range.
    ''' </summary>
    Private Sub cbtResetDates_Click(sender As System.Object, e As System.EventArgs) Handles cbtResetDates.Click
        Me.cmbPredefindDateRange.Text = ""
        dtpFromDate.EditValue = dtpFromDate.Properties.MinValue
        dtpToDate.EditValue = dtpToDate.Properties.MaxValue
    End Sub

    ''' <summary>
    ''' Predefined ranges count back from the to-picker's MaxValue, not from the current date. "Last
    ''' 3 days" gives a from-date of MaxValue minus 3 days. "Last month" uses AddMonths(-1), so it
    ''' goes back one calendar month and not a fixed number of days. Every case resets the to-date
    ''' to MaxValue. The empty entry restores the full range, and any other text changes nothing.
    ''' </summary>
    Private Sub cmbPredefindDateRange_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPredefindDateRange.SelectedIndexChanged
        Select Case Me.cmbPredefindDateRange.Text
            Case "Last 3 days"
                dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-3)
                dtpToDate.EditValue = dtpToDate.Properties.MaxValue
            Case "Last week"
                dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-7)
                dtpToDate.EditValue = dtpToDate.Properties.MaxValue
            Case "Last 2 weeks"
                dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddDays(-14)
                dtpToDate.EditValue = dtpToDate.Properties.MaxValue
            Case "Last month"
                dtpFromDate.EditValue = dtpFromDate.Properties.MaxValue.AddMonths(-1)
                dtpToDate.EditValue = dtpToDate.Properties.MaxValue
            Case ""
                dtpFromDate.EditValue = dtpFromDate.Properties.MinValue
                dtpToDate.EditValue = dtpToDate.Properties.MaxValue
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Every cell click first closes this form's owned popups tagged "POPUP". Only a click in the
    ''' JobNumber column opens a new one, next to the click at an X offset of 250.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "JobNumber" Then

            Dim frmTmp As Form
            For Each frmTmp In Me.OwnedForms
                ' Each close is tried under its own cast. Whichever popup type the form really is
                ' gets closed, and the failed casts to the other types are swallowed.
                If frmTmp.Tag Is "POPUP" Then
                    Try
                        CType(frmTmp, popJob).Close()
                    Catch ex As Exception

                    End Try
                    Try
                        CType(frmTmp, popWO).Close()
                    Catch ex As Exception

                    End Try
                    Try
                        CType(frmTmp, popJobReport).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next

            ' The report is loaded from SelectedReportItemStamp, which FocusedRowChanged keeps for
            ' the focused row, and not from the clicked cell's row handle.
            Dim objJobReport As New clsMALogReportItem(Vessel)
            objJobReport.LoadByItemStamp(SelectedReportItemStamp)
            ' The popup type is chosen by job number length. Length 8 opens a job popup, except
            ' for the literal "UM 00000", which opens the report popup. Length 15 opens a work
            ' order popup, and any other length opens the report popup. "UM 00000" has 8
            ' characters and reaches the first branch, where it is sent to the report popup.
            Select Case objJobReport.JobNumber.Length
                Case 8
                    If objJobReport.JobNumber = "UM 00000" Then
                        Dim Form_popJobReport = New popJobReport(objJobReport, Vessel, "View", "LOGREP" & Vessel.ItemStamp, e.X + 250, e.Y)
                        Form_popJobReport.Tag = "POPUP"
                        Form_popJobReport.Show(Me)
                    Else
                        Dim objJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
                        objJob.LoadByNumber(objJobReport.JobNumber, True)
                        ' Each popup gets its own frame key prefix ("LOGREP", "JOBS" or "WOMAN")
                        ' plus the vessel stamp, and is opened owned by this form. That ownership
                        ' is why the OwnedForms loop above can find it and close it.
                        Dim Form_popJobDetails = New popJob(objJob, Vessel, "View", "JOBS" & Vessel.ItemStamp, e.X + 250, e.Y)
                        Form_popJobDetails.Tag = "POPUP"
                        Form_popJobDetails.Show(Me)
                    End If
                Case 15
                    Dim objWorkOrder As New clsWOWorkOrderHeader(objJobReport.JobNumber, Vessel)
                    Dim Form_popWBE = New popWO(objWorkOrder, Vessel, "View", "WOMAN" & Vessel.ItemStamp, e.X + 250, e.Y)
                    Form_popWBE.Tag = "POPUP"
                    Form_popWBE.Show(Me)
                Case Else
                    Dim Form_popJobReport = New popJobReport(objJobReport, Vessel, "View", "LOGREP" & Vessel.ItemStamp, e.X + 250, e.Y)
                    Form_popJobReport.Tag = "POPUP"
                    Form_popJobReport.Show(Me)
            End Select


        Else
            Dim frmTmp As Form
            For Each frmTmp In Me.OwnedForms
                If frmTmp.Tag Is "POPUP" Then
                    Try
                        CType(frmTmp, popJob).Close()
                    Catch ex As Exception

                    End Try
                    Try
                        CType(frmTmp, popWO).Close()
                    Catch ex As Exception

                    End Try
                    Try
                        CType(frmTmp, popJobReport).Close()
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
    End Sub


End Class
