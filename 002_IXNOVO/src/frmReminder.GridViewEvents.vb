' Handles the grid events of the reminder form for its jobs, tasks, documents and reports grids,
' and opens the document and report dialogs. Each focused-row handler maps the focused grid row to
' the matching list item's ItemStamp. It stores that stamp in a form field and in the shared
' ZALVINIA frame registry under "REMIND" plus the vessel stamp, keyed by grid name, then calls
' procSetUpButtons. Double-click handlers use the button states that procSetUpButtons leaves
' behind, preferring edit over view. Unbound-column handlers turn list flags into images from
' imlIML and build due and last-report text. CustomRowCellEdit handlers size and colour each
' progress-bar cell from that text. The document dialogs read the item to load back from the
' registry key, so the key must be written before the dialog is built.
Imports EvvotraFTP
Imports System.IO
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Animation

Partial Public Class frmReminder

    ''' <summary>
    ''' Opens the document dialog read-only for the focused document. The dialog loads the item key
    ''' from the shared "gridDocuments" selection key, not from SelectedDocumentItemStamp, so
    ''' writing that key comes first. ManageFrame is asked for permission before anything is shown.
    ''' Because the dialog is modal, the refresh check runs only after the user has closed it.
    ''' </summary>
    Private Sub procViewDocument()

        ' Integer.MinValue is treated as "no data row focused". An empty stamp is then stored and
        ' passed on to the registry key and to DocumentEdited.Load.
        If gviewMainViewDocuments.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedDocumentItemStamp = DocumentsList.Item(gviewMainViewDocuments.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedDocumentItemStamp = ""
        End If

        '*Imposta la selected key del form ZALVINIA per la differenziazione della selezione del documento della lista nei vari moduli
        frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey = SelectedDocumentItemStamp

        ' The Boolean result decides whether the dialog opens at all. The instance check below
        ' runs whether or not the frame was granted.
        Dim FrameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & Vessel.ItemStamp, 1, "View")

        ' When exactly one document-dialog frame is open and it has no selection keys yet, a
        ' "dbgDocumentVersions" entry is seeded with an empty key and False. Later lookups by that
        ' name then find an entry.
        If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", "", False))
            End If
        End If

        If FrameOpened = True Then

            Dim NewDocumentForm As New dlgDocumentNewEdit
            NewDocumentForm.flagOpenMode = "View"
            NewDocumentForm.flagOpenFrom = "Reminder"
            NewDocumentForm.flagOwnerVesselItemStamp = Vessel.ItemStamp
            ' Element 2 of the vessel's path collection is what this method passes as the
            ' documents path.
            NewDocumentForm.flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path
            ' Loads by the registry key written above, which equals SelectedDocumentItemStamp at
            ' this point.
            NewDocumentForm.DocumentEdited.Load(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey, Vessel.DatabaseConnectionString)
            NewDocumentForm.ShowDialog(Me)
            ' ShowDialog does not dispose a form when it closes, so the dialog is released
            ' explicitly.
            NewDocumentForm.Dispose()

            ' The same registry key is read again after the dialog closes. Only when its
            ' MustRefresh flag is True is the grid reloaded around that key and the buttons
            ' recomputed.
            If frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").MustRefresh = True Then
                RefreshDataDocuments(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey, "View")
                procSetUpButtons()
            End If

            gviewMainViewDocuments.Focus()
        Else
            ' Reached when ManageFrame returns False for the document-dialog frame.
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Runs the same sequence as procViewDocument, passing "Edit" to ManageFrame, to the dialog
    ''' mode and to RefreshDataDocuments. Any change to one of the two methods has to be matched in
    ''' the other.
    ''' </summary>
    Private Sub procEditDocument()

        If gviewMainViewDocuments.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedDocumentItemStamp = DocumentsList.Item(gviewMainViewDocuments.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedDocumentItemStamp = ""
        End If

        '*Imposta la selected key del form ZALVINIA per la differenziazione della selezione del documento della lista nei vari moduli
        frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey = SelectedDocumentItemStamp

        Dim FrameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "DODLG" & Vessel.ItemStamp, 1, "Edit")

        If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("DODLG" & Vessel.ItemStamp).ItemSelectedKeys.Add("dbgDocumentVersions", New modCls.clsItemSelectedKey("dbgDocumentVersions", "", False))
            End If
        End If

        If FrameOpened = True Then

            Dim NewDocumentForm As New dlgDocumentNewEdit
            NewDocumentForm.flagOpenMode = "Edit"
            NewDocumentForm.flagOpenFrom = "Reminder"
            NewDocumentForm.flagOwnerVesselItemStamp = Vessel.ItemStamp
            NewDocumentForm.flagDocumentsPath = Vessel.VesselPaths.VesselPathCollection(2).Path
            NewDocumentForm.DocumentEdited.Load(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey, Vessel.DatabaseConnectionString)
            NewDocumentForm.ShowDialog(Me)
            NewDocumentForm.Dispose()

            If frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").MustRefresh = True Then
                RefreshDataDocuments(frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey, "Edit")
                procSetUpButtons()
            End If

            gviewMainViewDocuments.Focus()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the job report dialog read-only for the focused report. It differs from the document
    ''' path in three ways: no registry key is written, the item is loaded into a clsMALogReportItem
    ''' by stamp, and the dialog is modeless. Show(Me) returns at once, so nothing here refreshes
    ''' the grid afterwards.
    ''' </summary>
    Private Sub procViewReport()

        If gviewMainViewReports.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedReportItemStamp = ReportsList.Item(gviewMainViewReports.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedReportItemStamp = ""
        End If

        ' Uses its own frame name prefix "JREPDLG" and passes 2 where the document frame passes 1.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 2, "View") = True Then

            Dim EditJobReportItem As New clsMALogReportItem(Vessel)
            ' With no focused row the stamp is empty, and that empty stamp is what LoadByItemStamp
            ' receives.
            EditJobReportItem.LoadByItemStamp(SelectedReportItemStamp)

            Dim NewJobReportForm As New dlgJobReportNewEdit(EditJobReportItem, Vessel, "View", "Reminder")
            NewJobReportForm.Show(Me)

        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same as procViewReport, with "Edit" passed to ManageFrame and to the dialog constructor.
    ''' </summary>
    Private Sub procEditReport()

        If gviewMainViewReports.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedReportItemStamp = ReportsList.Item(gviewMainViewReports.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedReportItemStamp = ""
        End If

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 2, "Edit") = True Then

            Dim EditJobReportItem As New clsMALogReportItem(Vessel)
            EditJobReportItem.LoadByItemStamp(SelectedReportItemStamp)

            Dim NewJobReportForm As New dlgJobReportNewEdit(EditJobReportItem, Vessel, "Edit", "Reminder")
            NewJobReportForm.Show(Me)

        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Tabs 0, 1 and 2 follow JobsList, TasksList and DocumentsList. An empty list gets image index
    ''' equal to the tab index, and a non-empty one gets that index plus 3. For example, four tasks
    ''' give tab 1 image 4, and no tasks give image 1.
    ''' </summary>
    Private Sub procSetTabImages()

        If JobsList.Count = 0 Then
            tabJobsTasksDocuments.TabPages(0).ImageIndex = 0
        Else
            tabJobsTasksDocuments.TabPages(0).ImageIndex = 3
        End If

        If TasksList.Count = 0 Then
            tabJobsTasksDocuments.TabPages(1).ImageIndex = 1
        Else
            tabJobsTasksDocuments.TabPages(1).ImageIndex = 4
        End If

        If DocumentsList.Count = 0 Then
            tabJobsTasksDocuments.TabPages(2).ImageIndex = 2
        Else
            tabJobsTasksDocuments.TabPages(2).ImageIndex = 5
        End If

    End Sub


    Private Sub cbtSearchAllCriteria_Click(sender As Object, e As EventArgs) Handles cbtSearchAllCriteria.Click

        ' The wait form stays up for the whole reload and is closed once GetDataJobsTasksDocuments
        ' returns.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))
        GetDataJobsTasksDocuments(False)
        SplashScreenManager.CloseForm()

    End Sub

    ''' <summary>
    ''' Edit wins when both buttons are enabled. When neither is enabled, the double-click does
    ''' nothing, so the button states set by procSetUpButtons act as the permission check.
    ''' </summary>
    Private Sub gviewMainViewReports_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewReports.DoubleClick

        If cbtEditReport.Enabled = True Then
            procEditReport()
        Else
            If cbtViewReport.Enabled = True Then
                procViewReport()
            End If
        End If

    End Sub

    Private Sub gviewMainViewReports_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewReports.FocusedRowChanged

        ' Same focus-to-stamp mapping as the other grids, with an empty stamp when no data row is
        ' focused.
        If gviewMainViewReports.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedReportItemStamp = ReportsList.Item(gviewMainViewReports.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedReportItemStamp = ""
        End If

        '*Imposta la selected key del form ZALVINIA per la differenziazione della selezione della tabella dei lavori cicl. nei vari moduli
        frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridReports").ItemKey = SelectedReportItemStamp

        ' Buttons are recomputed after the registry key is updated.
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' e.ListSourceRowIndex indexes ReportsList directly, so the grid's rows must come from that
    ''' list in the same order. Each branch also tests IsGetData, so requests to set data are
    ''' ignored. Image 3 is the image used for the false case across these grids.
    ''' </summary>
    Private Sub gviewMainViewReports_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewReports.CustomUnboundColumnData

        If e.Column.FieldName = "mycolIsReportCompleted" And e.IsGetData Then
            If ReportsList.Item(e.ListSourceRowIndex).IsReportCompleted = True Then
                e.Value = imlIML.Images.Item(5)
            Else
                e.Value = imlIML.Images.Item(8)
            End If
        End If

        If e.Column.FieldName = "mycolIsConfirmRequired" And e.IsGetData Then
            If ReportsList.Item(e.ListSourceRowIndex).IsConfirmRequired = True Then
                e.Value = imlIML.Images.Item(6)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        If e.Column.FieldName = "mycolAdvancedReport" And e.IsGetData Then
            ' Any non-empty AdvancedReport text selects image 7.
            If ReportsList.Item(e.ListSourceRowIndex).AdvancedReport <> "" Then
                e.Value = imlIML.Images.Item(7)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Values above 100 raise Maximum to the value itself, so an overdue job shows a full bar
    ''' instead of a clipped one. For example, 130 gives Maximum 130. The colour comes from
    ''' cellProgBarColor, which is set here from the row being painted, and each cell gets its own
    ''' copy of the repository item.
    ''' </summary>
    Private Sub gviewMainViewJobs_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles gviewMainViewJobs.CustomRowCellEdit

        If e.Column.FieldName = "mycolPercentGone" Then
            e.RepositoryItem = CType(e.RepositoryItem.Clone(), DevExpress.XtraEditors.Repository.RepositoryItem)
            ' cellProgBarColor is a form-level field that is overwritten for every cell painted,
            ' so it only holds the colour of the last cell handled. GetDataSourceRowIndex maps the
            ' visible row handle back to the JobsList index.
            cellProgBarColor = funSetCellProgBarColourJob(JobsList.Item(gviewMainViewJobs.GetDataSourceRowIndex(e.RowHandle)))
            ' The cell value comes from the unbound handler below, which is either Integer 0 or
            ' PercentGone as a string, and CInt converts both. For example, "75" gives Maximum
            ' 100.
            If CInt(e.CellValue) > 100 Then
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = CInt(e.CellValue)
            Else
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = 100
            End If
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).StartColor = cellProgBarColor
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).EndColor = cellProgBarColor
        End If

    End Sub

    ''' <summary>
    ''' Unbound jobs columns. Every lookup goes through e.ListSourceRowIndex into JobsList, so the
    ''' grid's source must stay aligned with that list.
    ''' </summary>
    Private Sub gviewMainViewJobs_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewJobs.CustomUnboundColumnData

        If e.Column.FieldName = "myIsCritical" And e.IsGetData Then
            If JobsList.Item(e.ListSourceRowIndex).IsCriticalEquipment = True Then
                e.Value = imlIML.Images.Item(10)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        If e.Column.FieldName = "myIsConfirmRequired" And e.IsGetData Then
            If JobsList.Item(e.ListSourceRowIndex).IsConfirmRequired = True Then
                e.Value = imlIML.Images.Item(6)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        If e.Column.FieldName = "myIsAdvancedReport" And e.IsGetData Then
            If JobsList.Item(e.ListSourceRowIndex).AdvancedReportItemStamp <> "" Then
                e.Value = imlIML.Images.Item(7)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        If e.Column.FieldName = "myIsRescheduled" And e.IsGetData Then
            Dim CurrentJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            ' A positive AdvanceDiffer shows image 13, a negative one image 12, and zero image 3.
            If CurrentJob.AdvanceDiffer <> 0 Then
                If CurrentJob.AdvanceDiffer > 0 Then
                    e.Value = imlIML.Images.Item(13)
                End If
                If CurrentJob.AdvanceDiffer < 0 Then
                    e.Value = imlIML.Images.Item(12)
                End If
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        If e.Column.FieldName = "myIsJobLayout" And e.IsGetData Then
            Dim CurrentJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            ' Shows the layout number text, or an empty string when none is set.
            If CurrentJob.LayoutNumber <> "" Then
                e.Value = CurrentJob.LayoutNumber
            Else
                e.Value = ""
            End If
        End If

        If e.Column.FieldName = "mycolDue" And e.IsGetData Then
            Dim CurrentJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            ' PeriodType "H" switches both Due and Last report to run hours. Any other period type
            ' shows short dates in the current culture. For example, "H" with DueRunHours 1200
            ' shows "1200".
            If CurrentJob.PeriodType <> "H" Then
                e.Value = CurrentJob.DueDate.ToShortDateString
            Else
                e.Value = CurrentJob.DueRunHours.ToString
            End If
        End If

        If e.Column.FieldName = "mycolPercentGone" And e.IsGetData Then
            Dim CurrentJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            ' Negative values are clamped to Integer 0, while other values become strings. The
            ' CustomRowCellEdit handler then relies on CInt to read either form.
            If CurrentJob.PercentGone < 0 Then
                e.Value = 0
            Else
                e.Value = CurrentJob.PercentGone.ToString
            End If
        End If

        If e.Column.FieldName = "mycolLastReport" And e.IsGetData Then
            Dim CurrentJob As clsMAJob = JobsList.Item(e.ListSourceRowIndex)
            If CurrentJob.PeriodType <> "H" Then
                ' A job that has never been reported shows "-" in both the date and the run-hours
                ' mode.
                If CurrentJob.IsReported = True Then
                    e.Value = CurrentJob.LastReportDate.ToShortDateString
                Else
                    e.Value = "-"
                End If
            Else
                If CurrentJob.IsReported = True Then
                    e.Value = CurrentJob.LastReportRunHours.ToString
                Else
                    e.Value = "-"
                End If
            End If
        End If

    End Sub

    Private Sub gviewMainViewJobs_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewJobs.DoubleClick

        ' Same edit-before-view rule as the reports grid.
        If cbtEditJob.Enabled = True Then
            procEditJob()
        Else
            If cbtViewJob.Enabled = True Then
                procViewJob()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Besides storing the selection, it drives an open components manager window to the same
    ''' component and job.
    ''' </summary>
    Private Sub gviewMainViewJobs_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewJobs.FocusedRowChanged

        If gviewMainViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList.Item(gviewMainViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedJobComponentNumber = JobsList.Item(gviewMainViewJobs.GetFocusedDataSourceRowIndex).ComponentNumber
        Else
            SelectedJobItemStamp = ""
            SelectedJobComponentNumber = ""
        End If

        ' Both the stamp and the component number must be non-empty before syncing is attempted.
        If SelectedJobComponentNumber <> "" And SelectedJobItemStamp <> "" Then

            ' Syncing is skipped while flagLoadingData is True.
            If flagLoadingData = False Then

                For f As Integer = 0 To Application.OpenForms.Count - 1

                    ' Windows are found by caption alone, and every open form with that caption is
                    ' driven. The component is selected before the job inside it, the manager's
                    ' jobs grid is focused, and then Me.Focus takes focus back to this form.
                    If Application.OpenForms(f).Text = (Vessel.VesselName & " - components manager") Then

                        CType(Application.OpenForms(f), frmComponentsManager).RemoteSelectComponent(SelectedJobComponentNumber)
                        CType(Application.OpenForms(f), frmComponentsManager).RemoteSelectJob(SelectedJobItemStamp)
                        CType(Application.OpenForms(f), frmComponentsManager).gridJobs.Focus()
                        Me.Focus()

                    End If

                Next

            End If

        End If

        '*Imposta la selected key del form ZALVINIA per la differenziazione della selezione del lavoro della lista nei vari moduli
        frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp

        ' Runs after the registry key is written, whether or not a components manager was synced.
        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' Same bar rule as the jobs grid. A value above 100 stretches Maximum, and the colour comes
    ''' from the row being painted, on the cell's own copy of the repository item.
    ''' </summary>
    Private Sub gviewMainViewTasks_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles gviewMainViewTasks.CustomRowCellEdit

        ' Same rule as the jobs grid. The cell value is 0 or PercentGone as a string from the
        ' tasks unbound handler, so CType to Integer converts the text.
        If e.Column.FieldName = "mycolTAPercentGone" Then
            e.RepositoryItem = CType(e.RepositoryItem.Clone(), DevExpress.XtraEditors.Repository.RepositoryItem)
            ' cellProgBarColor is shared with the jobs and documents handlers and is overwritten
            ' here for each task cell.
            cellProgBarColor = funSetCellProgBarColourTask(TasksList.Item(gviewMainViewTasks.GetDataSourceRowIndex(e.RowHandle)))
            If CType(e.CellValue, Integer) > 100 Then
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = CInt(e.CellValue)
            Else
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = 100
            End If
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).StartColor = cellProgBarColor
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).EndColor = cellProgBarColor
        End If

    End Sub

    Private Sub gviewMainViewTasks_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewTasks.CustomUnboundColumnData

        ' Urgent tasks show image 14 and private ones image 15. Otherwise image 3 is shown.
        If e.Column.FieldName = "mycolTAUrgent" And e.IsGetData Then
            If TasksList.Item(e.ListSourceRowIndex).IsUrgent = True Then
                e.Value = imlIML.Images.Item(14)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        If e.Column.FieldName = "mycolTAPrivate" And e.IsGetData Then
            If TasksList.Item(e.ListSourceRowIndex).IsPrivate = True Then
                e.Value = imlIML.Images.Item(15)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        ' Negative task percentages are shown as 0.
        If e.Column.FieldName = "mycolTAPercentGone" And e.IsGetData Then
            Dim CurrentTask As clsTAHeader = TasksList.Item(e.ListSourceRowIndex)
            If CurrentTask.PercentGone < 0 Then
                e.Value = 0
            Else
                e.Value = CurrentTask.PercentGone.ToString
            End If
        End If

    End Sub

    Private Sub gviewMainViewTasks_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewTasks.DoubleClick

        ' Edit is preferred, view is the fallback, and nothing happens when both buttons are
        ' disabled.
        If cbtEditTask.Enabled = True Then
            procEditTask()
        Else
            If cbtViewTask.Enabled = True Then
                procViewTask()
            End If
        End If

    End Sub

    Private Sub gviewMainViewTasks_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewTasks.FocusedRowChanged

        ' An empty stamp is stored when no data row is focused.
        If gviewMainViewTasks.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedTaskItemStamp = TasksList.Item(gviewMainViewTasks.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedTaskItemStamp = ""
        End If

        '*Imposta la selected key del form ZALVINIA per la differenziazione della selezione della tabella dei task nei vari moduli
        frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridTasks").ItemKey = SelectedTaskItemStamp

        ' Buttons are recomputed after the "gridTasks" key is updated.
        procSetUpButtons()

    End Sub

    Private Sub gviewMainViewDocuments_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles gviewMainViewDocuments.CustomRowCellEdit

        ' Same rule as the jobs and tasks bars: a value above 100 becomes Maximum, otherwise
        ' Maximum is 100. For example, "140" gives Maximum 140. The cell gets its own clone of the
        ' repository item.
        If e.Column.FieldName = "mycolDOCPercentGone" Then
            e.RepositoryItem = CType(e.RepositoryItem.Clone(), DevExpress.XtraEditors.Repository.RepositoryItem)
            cellProgBarColor = funSetCellProgBarColourDocument(DocumentsList.Item(gviewMainViewDocuments.GetDataSourceRowIndex(e.RowHandle)))
            If CType(e.CellValue, Integer) > 100 Then
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = CInt(e.CellValue)
            Else
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = 100
            End If
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).StartColor = cellProgBarColor
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).EndColor = cellProgBarColor
        End If

    End Sub

    Private Sub gviewMainViewDocuments_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewDocuments.CustomUnboundColumnData

        ' Urgent documents share image 14 with urgent tasks.
        If e.Column.FieldName = "mycolDOCUrgent" And e.IsGetData Then
            If DocumentsList.Item(e.ListSourceRowIndex).IsUrgent = True Then
                e.Value = imlIML.Images.Item(14)
            Else
                e.Value = imlIML.Images.Item(3)
            End If
        End If

        ' Negative document percentages are shown as 0.
        If e.Column.FieldName = "mycolDOCPercentGone" And e.IsGetData Then
            Dim CurrentDocument As clsDocument = DocumentsList.Item(e.ListSourceRowIndex)
            If CurrentDocument.PercentGone < 0 Then
                e.Value = 0
            Else
                e.Value = CurrentDocument.PercentGone.ToString
            End If
        End If

    End Sub

    Private Sub gviewMainViewDocuments_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewDocuments.DoubleClick

        ' Edit is preferred, view is the fallback, and nothing happens when both buttons are
        ' disabled.
        If cbtEditDocument.Enabled = True Then
            procEditDocument()
        Else
            If cbtViewDocument.Enabled = True Then
                procViewDocument()
            End If
        End If

    End Sub

    Private Sub gviewMainViewDocuments_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewDocuments.FocusedRowChanged

        ' An empty stamp is stored when no data row is focused.
        If gviewMainViewDocuments.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedDocumentItemStamp = DocumentsList.Item(gviewMainViewDocuments.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedDocumentItemStamp = ""
        End If

        '*Imposta la selected key del form ZALVINIA per la differenziazione della selezione del documento della lista nei vari moduli
        frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys("gridDocuments").ItemKey = SelectedDocumentItemStamp

        ' Buttons are recomputed after the "gridDocuments" key is updated.
        procSetUpButtons()

    End Sub

    Private Sub rbtgroupUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtgroupUsers.SelectedIndexChanged

        ' Index 0 clears every user check and disables the list. Index 1 re-enables it but leaves
        ' it unchecked, and any other index changes nothing.
        Select Case rbtgroupUsers.SelectedIndex
            Case 0
                For f As Integer = 0 To cmbchkUsers.Properties.Items.Count - 1
                    cmbchkUsers.Properties.Items.Item(f).CheckState = CheckState.Unchecked
                Next
                ' Unchecking items one by one does not update the editor's value by itself, so
                ' RefreshEditValue brings the value back in line with the now-empty check states.
                cmbchkUsers.RefreshEditValue()
                cmbchkUsers.Enabled = False
            Case 1
                cmbchkUsers.Enabled = True
        End Select

    End Sub

End Class
