' Lists one vessel's jobs in a DevExpress grid and lets the user view, edit, delete, print and
' machine-translate them. The constructor loads a clsMAJobList behind a wait form, and Load closes
' that wait form after the list is bound to the grid. The grid's focused row sets
' SelectedJobItemStamp, which is copied into the main window's frame record under "gridJobs" and
' decides which buttons and menu items are enabled. View and edit open dialogs through ManageFrame
' as forms owned by this one, and the form will not close while any owned form is open.
' RefreshData and RemoteSelectJob are public; they reload or patch the list and move grid focus to
' a given job stamp.
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen

''' <summary>
''' JobsList must stay the grid's data source, because the unbound-column handler and every
''' selection step index it by data-source row index.
''' </summary>
Public Class frmJobsManager

    ''' <summary>
    ''' Supplies both connection strings and the ItemStamp used to build this form's frame keys,
    ''' "JOBS" or "JOBDLG" followed by the stamp.
    ''' </summary>
    Private Vessel As clsVessel
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' An empty string means no job is selected; procSetUpButtons then disables edit, delete and
    ''' view.
    ''' </summary>
    Public SelectedJobItemStamp As String = ""
    Dim tempWaitFormManager As New SplashScreenManager()
    ''' <summary>
    ''' Rebuilt by RefreshData in "New" mode and changed in place in "Edit" and "Delete" modes, so
    ''' the grid reads its rows from here.
    ''' </summary>
    Dim JobsList As clsMAJobList

    Public Sub New(ByVal relVessel As clsVessel)
        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True
        Vessel = relVessel
        Me.Text = Vessel.VesselName & " - jobs manager"
        ' The wait form opened here stays up across the list load below and through Load, which
        ' closes it only after procGetData has bound the grid.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        ' Loading the job list in the constructor means it is ready before Load binds it to the
        ' grid.
        JobsList = New clsMAJobList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
    End Sub

    Private Sub frmJobsManager_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Whenever this form loses activation, the main window is refreshed.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub frmJobsManager_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        ' Frees the "JOBS" frame slot that the main window tracks for this vessel, so a jobs
        ' manager can be opened again.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "JOBS" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmJobsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Job dialogs and job popups are shown with this form as owner, so closing is cancelled
        ' while any of them is still open.
        If OwnedForms.Count <> 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmJobsManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim flag As Graphics = Me.CreateGraphics
        ' The form and menu fonts are scaled by 96/DpiX; for example, at 120 DPI a 9 pt font
        ' becomes 9*96/120 = 7.2 pt.
        If flag.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / flag.DpiX)
            popmnuJobs.Font = New Font(popmnuJobs.Font.FontFamily, popmnuJobs.Font.Size * 96 / flag.DpiX)
            ' The group box, buttons, grid and column fonts use 100/DpiX instead, so at 120 DPI a
            ' 9 pt font becomes 7.5 pt.
            gboxJobs.Font = New Font(gboxJobs.Font.FontFamily, gboxJobs.Font.Size * 100 / flag.DpiX)
            ' The print button is moved by a DPI-scaled offset; at 120 DPI Left grows by
            ' CInt(24*120/96) = 30 and Top by CInt(4*120/96) = 5.
            cbtPrintJobExecutionReport.Left = cbtPrintJobExecutionReport.Left + CInt(24 * flag.DpiX / 96)
            cbtPrintJobExecutionReport.Top = cbtPrintJobExecutionReport.Top + CInt(4 * flag.DpiX / 96)
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, cbtEdit.Font.Size * 100 / flag.DpiX)
            cbtDelete.Font = New Font(cbtDelete.Font.FontFamily, cbtDelete.Font.Size * 100 / flag.DpiX)
            cbtView.Font = New Font(cbtView.Font.FontFamily, cbtView.Font.Size * 100 / flag.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / flag.DpiX)
            gridJobs.Font = New Font(gridJobs.Font.FontFamily, gridJobs.Font.Size * 100 / flag.DpiX)
            colCriticalEquipmentNumber.AppearanceHeader.Font = New Font(colCriticalEquipmentNumber.AppearanceHeader.Font.FontFamily, colCriticalEquipmentNumber.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colCriticalEquipmentNumber.AppearanceCell.Font = New Font(colCriticalEquipmentNumber.AppearanceCell.Font.FontFamily, colCriticalEquipmentNumber.AppearanceCell.Font.Size * 100 / flag.DpiX)
            myIsJobLayout.AppearanceHeader.Font = New Font(myIsJobLayout.AppearanceHeader.Font.FontFamily, myIsJobLayout.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            myIsJobLayout.AppearanceCell.Font = New Font(myIsJobLayout.AppearanceCell.Font.FontFamily, myIsJobLayout.AppearanceCell.Font.Size * 100 / flag.DpiX)
            colJobNumber.AppearanceHeader.Font = New Font(colJobNumber.AppearanceHeader.Font.FontFamily, colJobNumber.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colJobNumber.AppearanceCell.Font = New Font(colJobNumber.AppearanceCell.Font.FontFamily, colJobNumber.AppearanceCell.Font.Size * 100 / flag.DpiX)
            colJobTitle.AppearanceHeader.Font = New Font(colJobTitle.AppearanceHeader.Font.FontFamily, colJobTitle.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colJobTitle.AppearanceCell.Font = New Font(colJobTitle.AppearanceCell.Font.FontFamily, colJobTitle.AppearanceCell.Font.Size * 100 / flag.DpiX)
            colSurveyNumber.AppearanceHeader.Font = New Font(colSurveyNumber.AppearanceHeader.Font.FontFamily, colSurveyNumber.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colSurveyNumber.AppearanceCell.Font = New Font(colSurveyNumber.AppearanceCell.Font.FontFamily, colSurveyNumber.AppearanceCell.Font.Size * 100 / flag.DpiX)
            colComponentNumber.AppearanceHeader.Font = New Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colComponentNumber.AppearanceCell.Font = New Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100 / flag.DpiX)
            colIncharged.AppearanceHeader.Font = New Font(colIncharged.AppearanceHeader.Font.FontFamily, colIncharged.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colIncharged.AppearanceCell.Font = New Font(colIncharged.AppearanceCell.Font.FontFamily, colIncharged.AppearanceCell.Font.Size * 100 / flag.DpiX)
            mycolLastReport.AppearanceHeader.Font = New Font(mycolLastReport.AppearanceHeader.Font.FontFamily, mycolLastReport.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            mycolLastReport.AppearanceCell.Font = New Font(mycolLastReport.AppearanceCell.Font.FontFamily, mycolLastReport.AppearanceCell.Font.Size * 100 / flag.DpiX)
            colDeviceTitle.AppearanceHeader.Font = New Font(colDeviceTitle.AppearanceHeader.Font.FontFamily, colDeviceTitle.AppearanceHeader.Font.Size * 100 / flag.DpiX)
            colDeviceTitle.AppearanceCell.Font = New Font(colDeviceTitle.AppearanceCell.Font.FontFamily, colDeviceTitle.AppearanceCell.Font.Size * 100 / flag.DpiX)
        End If
        flag.Dispose()
        GetFormSize(Me, False)
        ' procGetData must run before procSetUpButtons, because it sets the SelectedJobItemStamp
        ' that the button states depend on.
        Call procGetData()
        SplashScreenManager.CloseForm()
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Sets the enabled state in two passes. The first pass follows whether a job is selected, and
    ''' the second turns off edit and delete where GetAccessGranted refuses the user's access level,
    ''' so access can only narrow what selection allows.
    ''' </summary>
    Private Sub procSetUpButtons()
        'Is selection
        If SelectedJobItemStamp = "" Then
            cbtEdit.Enabled = False
            cbtDelete.Enabled = False
            cbtView.Enabled = False
            popmnuJobs.Items("EditJob").Enabled = False
            popmnuJobs.Items("DeleteJob").Enabled = False
            popmnuJobs.Items("ViewJob").Enabled = False
        Else
            cbtEdit.Enabled = True
            cbtDelete.Enabled = True
            cbtView.Enabled = True
            popmnuJobs.Items("EditJob").Enabled = True
            popmnuJobs.Items("DeleteJob").Enabled = True
            popmnuJobs.Items("ViewJob").Enabled = True
        End If
        'Check user access
        If cbtEdit.Enabled = True Then cbtEdit.Enabled = GetAccessGranted("JobsManager", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If cbtDelete.Enabled = True Then cbtDelete.Enabled = GetAccessGranted("JobsManager", "DeleteJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuJobs.Items("EditJob").Enabled = True Then popmnuJobs.Items("EditJob").Enabled = GetAccessGranted("JobsManager", "EditJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If popmnuJobs.Items("DeleteJob").Enabled = True Then popmnuJobs.Items("DeleteJob").Enabled = GetAccessGranted("JobsManager", "DeleteJob", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        'Translate button
        If gboxJobs.CustomHeaderButtons(2).Properties.Visible = True Then
            gboxJobs.CustomHeaderButtons(2).Properties.Visible = GetAccessGranted("JobsManager", "TranslateButton", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

    ''' <summary>
    ''' Binds JobsList to the grid and takes the stamp of the focused row; any exception is ignored,
    ''' and the stamp keeps its previous value.
    ''' </summary>
    Private Sub procGetData()
        gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()
        ' Integer.MinValue is treated as the no-row marker here and in the other selection steps.
        If gviewMainView.FocusedRowHandle <> Integer.MinValue Then
            Try
                SelectedJobItemStamp = JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
            Catch ex As Exception
                'nothing done
            End Try
        End If
    End Sub

    ''' <summary>
    ''' RefreshMode selects the work: "New" reloads the whole list, "Edit" reloads only the matching
    ''' job in place, and "Delete" removes the matching job; any other mode only rebinds. In every
    ''' mode the grid is then rebound, the chosen stamp is stored in the frame record, and focus
    ''' moves to that job.
    ''' </summary>
    Public Sub RefreshData(ByVal SelectedJob As String, ByVal RefreshMode As String)
        Select Case RefreshMode
            Case Is = "New"
                JobsList = New clsMAJobList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, False)
            Case Is = "Edit"
                ' Only the first job whose stamp matches is reloaded; when none matches, the list
                ' is unchanged.
                For iJobs = 0 To JobsList.Count - 1
                    If JobsList.Item(iJobs).ItemStamp = SelectedJob Then
                        JobsList.Item(iJobs).LoadByItemStamp(JobsList.Item(iJobs).ItemStamp)
                        Exit For
                    End If
                Next
            Case Is = "Delete"
                For iJobs = 0 To JobsList.Count - 1
                    If JobsList.Item(iJobs).ItemStamp = SelectedJob Then
                        ' Exit For follows RemoveAt at once, because the loop bound was fixed
                        ' before the list shrank.
                        JobsList.RemoveAt(iJobs)
                        SelectedJob = ""
                        Exit For
                    End If
                Next
        End Select
        gridJobs.DataSource = JobsList
        gridJobs.MainView.RefreshData()
        ' After a delete the passed stamp no longer exists, so the selection is taken from
        ' whichever row the grid focuses after rebinding; for example, deleting the focused job
        ' leaves the stamp of the row that now has focus.
        If RefreshMode <> "Delete" Then
            SelectedJobItemStamp = SelectedJob
        ElseIf gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        ' Stores the selection in the main window's frame record for this vessel's jobs window
        ' under the "gridJobs" key.
        frmZALVINIA.ZALVINIA.Frames.Item("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = SelectedJobItemStamp
        Call RemoteSelectJob(SelectedJobItemStamp)
    End Sub

    ''' <summary>
    ''' Searches the ItemStamp column from row handle 0 for the given stamp and focuses the row it
    ''' finds; moving focus raises FocusedRowChanged, which refreshes the buttons.
    ''' </summary>
    Public Sub RemoteSelectJob(ByVal SelectedJob As String)
        Dim visibleRowHandle As Integer = 0
        Dim iCol As GridColumn = gviewMainView.Columns("ItemStamp")
        Try
            SelectedJobItemStamp = SelectedJob
            ' If the lookup throws, visibleRowHandle stays 0, so the first row is focused.
            visibleRowHandle = gviewMainView.LocateByDisplayText(0, iCol, SelectedJobItemStamp)
        Catch ex As Exception
            'nothing
        End Try
        ' When no row matches, the handle Integer.MinValue leaves the current focus unchanged.
        If visibleRowHandle <> Integer.MinValue Then
            gviewMainView.FocusedRowHandle = visibleRowHandle
        End If
    End Sub

    ''' <summary>
    ''' Records the focused job in the frame record, then asks ManageFrame for the "JOBDLG" slot in
    ''' "View" mode; only if the slot is granted is the job loaded fresh by stamp and shown in a
    ''' modeless dialog owned by this form.
    ''' </summary>
    Private Sub procViewJob()
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then SelectedJobItemStamp = JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp Else SelectedJobItemStamp = ""
        frmZALVINIA.ZALVINIA.Frames.Item("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = SelectedJobItemStamp
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "View") = True Then
            Dim dlgtemp As clsMAJob
            dlgtemp = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim dlg As New dlgJobNewEdit(dlgtemp, Vessel, "View", "JobsManager")
            dlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as procViewJob, but the frame slot and dialog are opened in "Edit" mode.
    ''' </summary>
    Private Sub procEditJob()
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then SelectedJobItemStamp = JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp Else SelectedJobItemStamp = ""
        frmZALVINIA.ZALVINIA.Frames.Item("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = SelectedJobItemStamp
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "Edit") = True Then
            Dim dlgtemp As clsMAJob
            dlgtemp = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim dlg As New dlgJobNewEdit(dlgtemp, Vessel, "Edit", "JobsManager")
            dlg.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then calls UpdateDelete on the focused job; only a return value of 1
    ''' counts as success and leads to a "Delete" refresh and a new button setup. Declining and a
    ''' failed delete show the same message.
    ''' </summary>
    Private Sub procDeleteJob()
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then SelectedJobItemStamp = JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp Else SelectedJobItemStamp = ""
        If (XtraMessageBox.Show("Delete selected job?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
            If (JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).UpdateDelete(False, "") = 1) Then
                Call RefreshData(SelectedJobItemStamp, "Delete")
                Call procSetUpButtons()
            Else
                XtraMessageBox.Show("Job not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            XtraMessageBox.Show("Job not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' In the layout column, a non-empty value, which is the layout number set in
    ''' CustomUnboundColumnData, gets image 8 drawn at the cell's top-left corner; drawing errors
    ''' are ignored.
    ''' </summary>
    Private Sub gviewMainView_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles gviewMainView.CustomDrawCell
        If e.Column.FieldName = "myIsJobLayout" Then
            If e.CellValue.ToString <> "" Then
                Try
                    e.Graphics.DrawImage(imlIML.Images.Item(8), e.Bounds.Location.X, e.Bounds.Location.Y)
                Catch ex As Exception
                    'nothing done
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the unbound columns from the job at e.ListSourceRowIndex in JobsList, so the grid's
    ''' rows must stay aligned with that list. Each flag column shows a specific image when true and
    ''' image 3 otherwise.
    ''' </summary>
    Private Sub gviewMainView_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles gviewMainView.CustomUnboundColumnData
        If e.Column.FieldName = "myIsCritical" And e.IsGetData = True Then
            If JobsList.Item(e.ListSourceRowIndex).IsCriticalEquipment = True Then
                e.Value = imlIML.Images.Item(5)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "myIsConfirmRequired" And e.IsGetData = True Then
            If JobsList.Item(e.ListSourceRowIndex).IsConfirmRequired = True Then
                e.Value = imlIML.Images.Item(6)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "myIsAdvancedReport" And e.IsGetData = True Then
            If JobsList.Item(e.ListSourceRowIndex).AdvancedReportItemStamp <> "" Then
                e.Value = imlIML.Images.Item(7)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "myIsRescheduled" And e.IsGetData = True Then
            Dim lTempJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            ' The image follows the sign of AdvanceDiffer: for example, -2 gives image 10, 3 gives
            ' image 11, and 0 gives image 3.
            If lTempJob.AdvanceDiffer <> 0 Then
                If lTempJob.AdvanceDiffer > 0 Then
                    e.Value = imlIML.Images.Item(11)
                End If
                If lTempJob.AdvanceDiffer < 0 Then
                    e.Value = imlIML.Images.Item(10)
                End If
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If
        If e.Column.FieldName = "myIsJobLayout" And e.IsGetData = True Then
            Dim gvTempJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            If gvTempJob.LayoutNumber <> "" Then
                e.Value = gvTempJob.LayoutNumber
            Else
                e.Value = ""
            End If
        End If
        If e.Column.FieldName = "mycolLastReport" And e.IsGetData = True Then
            Dim gvTempJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            ' A PeriodType of "H" shows the last report's run hours, for example 1250 gives
            ' "1250"; any other type shows the short date. An unreported job shows "-" in both
            ' cases.
            If gvTempJob.PeriodType <> "H" Then
                If gvTempJob.IsReported = True Then
                    e.Value = gvTempJob.LastReportDate.ToShortDateString
                Else
                    e.Value = "-"
                End If
            Else
                If gvTempJob.IsReported = True Then
                    e.Value = gvTempJob.LastReportRunHours.ToString
                Else
                    e.Value = "-"
                End If
            End If
        End If
    End Sub

    Private Sub gviewMainView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gviewMainView.DoubleClick
        ' Edit takes priority when it is allowed; if both edit and view are disabled, a
        ' double-click does nothing.
        If cbtEdit.Enabled = True Then
            Call procEditJob()
        ElseIf cbtView.Enabled = True Then
            Call procViewJob()
        End If
    End Sub

    Private Sub gviewMainView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gviewMainView.FocusedRowChanged
        ' Keeps the selected stamp, the frame record and the button states in step with each focus
        ' change.
        If gviewMainView.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then SelectedJobItemStamp = JobsList.Item(gviewMainView.GetFocusedDataSourceRowIndex).ItemStamp Else SelectedJobItemStamp = ""
        frmZALVINIA.ZALVINIA.Frames.Item("JOBS" & Vessel.ItemStamp).ItemSelectedKeys.Item("gridJobs").ItemKey = SelectedJobItemStamp
        Call procSetUpButtons()
    End Sub

    Private Sub gboxJobs_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxJobs.CustomButtonClick
        Dim tempForm As frmHelp
        ' Buttons are matched by VisibleIndex: 0 is help, 1 is the grid print preview and 2 is
        ' translation, so this mapping depends on the order of the visible buttons.
        Select Case e.Button.Properties.VisibleIndex
            Case Is = 0
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case Is = "Help viewer"
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                            tempForm = New frmHelp
                            tempForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            tempForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                                Case Is = "On-line"
                                    ' For the help viewer, "On-line" falls back to "Local server"
                                    ' when the connection test fails. A help language other than
                                    ' English or Polish leaves HelpFile unset.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        tempForm.HelpFilesLocation = "Local server"
                                    Else
                                        tempForm.HelpFilesLocation = "On-line"
                                    End If
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case Is = "English"
                                            tempForm.HelpFile = "9030_Jobs.html"
                                        Case Is = "Polish"
                                            tempForm.HelpFile = "9030_JobsPOL.html"
                                    End Select
                                Case Is = "Local server"
                                    tempForm.HelpFilesLocation = "Local server"
                                    Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                        Case Is = "English"
                                            tempForm.HelpFile = "9030_Jobs.html"
                                        Case Is = "Polish"
                                            tempForm.HelpFile = "9030_JobsPOL.html"
                                    End Select
                            End Select
                            tempForm.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case Is = "Web browser"
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case Is = "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case Is = "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9030_Jobs.html")
                                    Case Is = "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9030_JobsPOL.html")
                                End Select
                            Case Is = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case Is = "English"
                                        ' The local help path is built by plain concatenation, so
                                        ' HelpDirectoryLocal has to end with a path separator.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9030_Jobs.html")
                                    Case Is = "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9030_JobsPOL.html")
                                End Select
                        End Select
                End Select

            Case Is = 1
                Dim lOldCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                ' The document is created before AutoFitToPagesWidth is set to 1, which scales the
                ' grid printout to one page wide, and then the preview is shown.
                PrintableComponentLinkJobsList.CreateDocument()
                PrintableComponentLinkJobsList.PrintingSystem.Document.AutoFitToPagesWidth = 1
                PrintableComponentLinkJobsList.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)
                Cursor.Current = lOldCursor
            Case Is = 2
                ' Loads a separate job list, so translated jobs are saved through it while the
                ' grid still shows the list loaded before.
                Dim gvJobsList As New clsMAJobList(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, False)
                Dim gvCount As Integer = 0
                Dim gvPresentCount As Integer = 0
                Dim gvTranslator As clsGTranslator
                Dim gvTranslation As String = ""
                Dim gvOK As Boolean = True
                ' For each job, the title and description are translated from "pl" to "en" with
                ' one translator instance. Returning the "To many translations" text counts as a
                ' failure, and a failure in either field means the job is not saved.
                For iJobs = 0 To gvJobsList.Count - 1
                    'be sure that at the beggining gvOK = true
                    gvOK = True
                    'Translate Jobtitle
                    gvTranslator = New clsGTranslator
                    If gvJobsList.Item(iJobs).JobTitle <> "" Then
                        gvTranslator.InputLanguage = "pl"
                        gvTranslator.OutputLanguage = "en"
                        gvTranslator.InputString = gvJobsList.Item(iJobs).JobTitle
                        gvTranslation = gvTranslator.TranslateSingle
                        If gvTranslation <> "To many translations" Then
                            gvJobsList.Item(iJobs).JobTitle = gvTranslation
                        Else
                            'Too many translations, skipping to description
                            gvOK = False
                        End If
                    End If
                    'Translate description
                    If gvJobsList.Item(iJobs).Description <> "" Then
                        gvTranslator.InputLanguage = "pl"
                        gvTranslator.OutputLanguage = "en"
                        gvTranslator.InputString = gvJobsList.Item(iJobs).Description
                        gvTranslation = gvTranslator.TranslateSingle
                        If gvTranslation <> "To many translations" Then
                            ' The saved description holds a machine-translation header, then the
                            ' English text after "---ENG---" and the original Polish after
                            ' "---POL---", separated by CR LF.
                            gvJobsList.Item(iJobs).Description = String.Concat("(MACHINE AUTOMATIC TRANSLATION - verification required)", Chr(13), Chr(10), "---ENG---", Chr(13), Chr(10), gvTranslation, Chr(13), Chr(10), "---POL---", Chr(13), Chr(10), gvTranslator.InputString)
                        Else
                            'Too many translations, skipping to next job
                            gvOK = False
                        End If
                    End If
                    ' gvCount counts the jobs saved since the last pause. At 80 it is added to
                    ' gvPresentCount and the user is prompted, and an OK result resets it.
                    If gvOK = True Then
                        gvJobsList.Item(iJobs).UpdateEdit(False, "", False, False, False)
                        gvCount = gvCount + 1
                        'Get new IP number after 80 translations
                        If gvCount = 80 Then
                            gvPresentCount = gvPresentCount + gvCount
                            If (XtraMessageBox.Show("Get new IP number before continue" & Chr(10) & "Present translations: " & gvPresentCount.ToString, "Translate Job") = DialogResult.OK) Then
                                gvCount = 0
                            Else
                                'Stay with current IP address
                            End If
                        End If
                    Else
                        'cannot translate current job
                        XtraMessageBox.Show("Not all translations done" & Chr(10) & "Present translations: " & gvPresentCount.ToString & Chr(10) & "Total jobs to translate: " & gvJobsList.Count.ToString, "Translate Job")
                    End If
                Next
                'job translations cimpleted
                gvPresentCount = gvPresentCount + gvCount
                ' Adds the remaining count to the total; for example, 170 successful jobs give 80
                ' + 80 at the two pauses plus 10 here, so 170.
                XtraMessageBox.Show("Translation completed" & Chr(10) & "Total jobs translated: " & gvPresentCount.ToString & Chr(10) & "Total jobs to translate: " & gvJobsList.Count.ToString, "Translate Job")
        End Select
    End Sub

#Region "Menus and buttons"

    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click
        Me.Close()
    End Sub

    Private Sub cbtView_Click(sender As Object, e As EventArgs) Handles cbtView.Click
        Call procViewJob()
    End Sub
    Private Sub ViewJob_Click(sender As Object, e As EventArgs) Handles ViewJob.Click
        Call procViewJob()
    End Sub

    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        Call procEditJob()
    End Sub
    Private Sub EditJob_Click(sender As Object, e As EventArgs) Handles EditJob.Click
        Call procEditJob()
    End Sub

    Private Sub cbtDelete_Click(sender As Object, e As EventArgs) Handles cbtDelete.Click
        Call procDeleteJob()
    End Sub
    Private Sub DeleteJob_Click(sender As Object, e As EventArgs) Handles DeleteJob.Click
        Call procDeleteJob()
    End Sub

    Private Sub cbtPrintJobExecutionReport_Click(sender As Object, e As EventArgs) Handles cbtPrintJobExecutionReport.Click
        ' This list is built by a different constructor overload, with the Boolean first, and
        ' passed together with the user's signature to the execution report, which opens in a
        ' ribbon preview.
        Dim jobsexereportslist As New clsMAJobList(True, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        Dim jobsreport As New repJobExecutionReport(Vessel, jobsexereportslist, frmZALVINIA.ZALVINIA.User.UserSignature)
        Dim reportPrintTool As DevExpress.XtraPrinting.PrintTool = New ReportPrintTool(jobsreport, False)
        reportPrintTool.ShowRibbonPreview()
    End Sub

#End Region

    ''' <summary>
    ''' Any cell click first closes the popups tagged "POPUP". A click on JobNumber then opens a
    ''' fresh popup near the click point, loaded from SelectedJobItemStamp, so it depends on focus
    ''' having already moved to the clicked row.
    ''' </summary>
    Private Sub gviewMainView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles gviewMainView.RowCellClick
        If e.Column.FieldName = "JobNumber" Then
            For Each frmPopup As Form In Me.OwnedForms
                If frmPopup.Tag Is "POPUP" Then
                    Try
                        CType(frmPopup, popJob).Close()
                    Catch ex As Exception
                        'nothing
                    End Try
                End If
            Next
            ' The popup is owned by this form, so it also blocks closing until it is closed.
            Dim tempJob As New clsMAJob(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True, True)
            tempJob.LoadByItemStamp(SelectedJobItemStamp)
            Dim popupform As New popJob(tempJob, Vessel, "View", "JOBS" & Vessel.ItemStamp, e.X, e.Y)
            popupform.Tag = "POPUP"
            popupform.Show(Me)
        Else
            For Each frmPopup As Form In Me.OwnedForms
                If frmPopup.Tag Is "POPUP" Then
                    Try
                        CType(frmPopup, popJob).Close()
                    Catch ex As Exception
                        'nothing
                    End Try
                End If
            Next
        End If
    End Sub

End Class
