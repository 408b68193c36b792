' Handles the jobs grid and the command buttons of the automation report form. The report-window
' actions follow a fixed order: they record the focused job's item stamp in the shared frame
' registry under "AUTOMA" plus the vessel stamp, refresh the buttons, and ask the registry for
' room for a log-reports or reminder frame. Only then do they collect the job numbers of the rows
' the grid currently shows and pass them to the new window. Grid events build the unbound APN, due
' and percent columns from JobsList by list index, colour each progress bar per row, and keep a
' components manager window on the focused job's component. The checked device combo rebuilds
' Devices and reloads the jobs, and the group box's header buttons expand or collapse groups and
' open help.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository

Imports IXNOVO.modGeneral
Imports IXNOVO.modCls


Partial Public Class frmAutomationReport
    Inherits DevExpress.XtraEditors.XtraForm

    ' new vars

#Region "Main methods"
    ''' <summary>
    ''' Opens the log-reports window for the job rows that currently pass the grid's filter. The
    ''' three methods after it repeat the same steps and differ only in the window or constructor
    ''' arguments. The order is record the focused job, refresh buttons, reserve a frame, seed its
    ''' selection key, then gather job numbers.
    ''' </summary>
    Private Sub procReportsForFilteredJobs()
        Dim arrJobs As New ArrayList

        ' check item selected in the grid //////////////
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            ' The code treats Integer.MinValue as "no focused data row". In that case the stamp is
            ' cleared to an empty string instead of indexing JobsList.
            SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        ' Stores the focused job under the "gridJobs" key of this vessel's automation frame entry,
        ' so the selection is kept in the registry and not only in the form. That entry and key
        ' must already exist.
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        Call procSetUpButtons()
        ' /////////////////////////////////////////////

        Dim flagOK As Boolean
        ' Asks ManageFrame to open one more "View" instance of this vessel's log-reports frame.
        ' The Boolean result decides below whether the window is built or the "Can't open more
        ' windows" message is shown.
        flagOK = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        ' When this is the first open instance and the frame has no selection keys yet, an empty
        ' "gridLR" key is seeded. This step runs whether or not flagOK is True.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
        End If

        If flagOK Then
            ' Walks row handles 0 to RowCount - 1. Despite its name, rowHandle holds the
            ' data-source index returned for handle i, so job numbers are gathered in the grid's
            ' current row order and only for rows the view holds.
            For i = 0 To Me.BandedGridViewJobs.RowCount - 1
                Dim rowHandle As Integer = Me.BandedGridViewJobs.GetDataSourceRowIndex(i)
                ' A negative index means the handle has no source row, so it is skipped instead of
                ' being used to index the list.
                If rowHandle >= 0 Then
                    ' The data source must be a clsMAJobList, because TryCast gives Nothing for
                    ' any other type.
                    arrJobs.Add(TryCast(Me.BandedGridViewJobs.DataSource, clsMAJobList).Item(rowHandle).JobNumber)
                End If
            Next i

            ' The window receives the vessel, the collected job numbers and the caller tag
            ' "AutomationReport". It is owned by this form and shown modeless.
            Dim frm As Form = New frmLogReports(Vessel, arrJobs, "AutomationReport")
            frm.Owner = Me
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as procReportsForFilteredJobs, except that frmLogReports is built with the extra
    ''' arguments True, False.
    ''' </summary>
    Private Sub procLastReportForFilteredJobs()
        Dim arrJobs As New ArrayList

        ' check item selected in the grid //////////////
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        Call procSetUpButtons()
        ' /////////////////////////////////////////////

        Dim flagOK As Boolean
        flagOK = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
        End If

        If flagOK Then
            For i = 0 To Me.BandedGridViewJobs.RowCount - 1
                Dim rowHandle As Integer = Me.BandedGridViewJobs.GetDataSourceRowIndex(i)
                If rowHandle >= 0 Then
                    arrJobs.Add(TryCast(Me.BandedGridViewJobs.DataSource, clsMAJobList).Item(rowHandle).JobNumber)
                End If
            Next i

            ' Only the second Boolean differs from procLastReportNotPassedForFilteredJobs: it is
            ' False here and True there.
            Dim frm As Form = New frmLogReports(Vessel, arrJobs, True, False, "AutomationReport")
            frm.Owner = Me
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same flow again, with True, True passed to frmLogReports.
    ''' </summary>
    Private Sub procLastReportNotPassedForFilteredJobs()
        Dim arrJobs As New ArrayList

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        Call procSetUpButtons()

        Dim flagOK As Boolean
        flagOK = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
        End If

        If flagOK Then
            For i = 0 To Me.BandedGridViewJobs.RowCount - 1
                Dim rowHandle As Integer = Me.BandedGridViewJobs.GetDataSourceRowIndex(i)
                If rowHandle >= 0 Then
                    arrJobs.Add(TryCast(Me.BandedGridViewJobs.DataSource, clsMAJobList).Item(rowHandle).JobNumber)
                End If
            Next i

            Dim frm As Form = New frmLogReports(Vessel, arrJobs, True, True, "AutomationReport")
            frm.Owner = Me
            frm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same flow, but it reserves the reminder frame and opens frmReminder with the device list as
    ''' well as the filtered job numbers.
    ''' </summary>
    Private Sub procShowInReminder()
        Dim arrJobs As New ArrayList

        ' check item selected in the grid //////////////
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        Call procSetUpButtons()
        ' /////////////////////////////////////////////

        Dim flagOK As Boolean
        flagOK = frmZALVINIA.ZALVINIA.ManageFrame("Open", "REMIND" & Vessel.ItemStamp, 1, "View")

        ' A first reminder instance with no keys gets two empty selection keys, "gridJobs" and
        ' "gridReports".
        If frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
            frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridReports", New clsItemSelectedKey("gridReports", "", False))
        End If

        If flagOK Then
            For i = 0 To Me.BandedGridViewJobs.RowCount - 1
                Dim rowHandle As Integer = Me.BandedGridViewJobs.GetDataSourceRowIndex(i)
                If rowHandle >= 0 Then
                    arrJobs.Add(TryCast(Me.BandedGridViewJobs.DataSource, clsMAJobList).Item(rowHandle).JobNumber)
                End If
            Next i

            ' Devices is handed over as last rebuilt by cmbchkDevices_Closed.
            Dim frm As Form = New frmReminder(Vessel, Devices, arrJobs, "Automation")
            frm.Owner = Me
            ' Unlike the log-reports windows, Show is called without an owner argument, though
            ' Owner is set on the line before.
            frm.Show()
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Grid events"
    ''' <summary>
    ''' Grouping by device works by giving the DeviceTitle column group index 0; setting it to -1
    ''' removes that grouping.
    ''' </summary>
    Private Sub chkGroupByDevice_CheckedChanged(sender As Object, e As EventArgs) Handles chkGroupByDevice.CheckedChanged
        Dim flagCategoryTitle As Boolean = True
        Select Case chkGroupByDevice.Checked
            Case True
                ' flagCategoryTitle is always True here, so this test passes whenever the box is
                ' checked.
                If chkGroupByDevice.Checked = flagCategoryTitle Then
                    BandedGridViewJobs.Columns("DeviceTitle").GroupIndex = 0
                End If
            Case Else
                BandedGridViewJobs.Columns("DeviceTitle").GroupIndex = -1
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds Devices only when the popup closes normally. Any other close mode leaves Devices
    ''' and the grid as they were.
    ''' </summary>
    Private Sub cmbchkDevices_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles cmbchkDevices.Closed
        With Me.cmbchkDevices
            If e.CloseMode = PopupCloseMode.Normal Then
                Dim numberOfAllChecked As Integer = 0
                For i = 0 To .Properties.Items.Count - 1
                    If .Properties.Items(i).CheckState = CheckState.Checked Then
                        numberOfAllChecked += 1
                    End If
                Next

                ' With every item checked, Devices ends up empty. Otherwise it holds the text of
                ' each checked item, with "Other devices" stored as an empty string. Example:
                ' items A, B and Other devices, with A and Other devices checked, give Devices =
                ' {"A", ""}. With none checked, the list is also left empty.
                If .Properties.Items.Count = numberOfAllChecked Then
                    Devices.Clear()
                Else
                    Devices.Clear()
                    For i = 0 To .Properties.Items.Count - 1
                        If .Properties.Items(i).CheckState = CheckState.Checked Then
                            If .Properties.Items(i).ToString = "Other devices" Then
                                Devices.Add("")
                            Else
                                Devices.Add(.Properties.Items(i).ToString)
                            End If
                        End If
                    Next
                End If

                ' The jobs are reloaded with the new Devices list first, so procSetUpButtons runs
                ' against the reloaded rows.
                Call GetDataJobs()
                Call procSetUpButtons()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gives each percent-gone cell its own progress bar editor, with a row-specific maximum and
    ''' colour.
    ''' </summary>
    Private Sub BandedGridViewJobs_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles BandedGridViewJobs.CustomRowCellEdit
        If e.Column.FieldName = "mycolPercentGone" Then
            ' The column's editor is cloned per cell, so the Maximum and colour changes below do
            ' not alter the shared repository item used by other rows.
            e.RepositoryItem = CType(e.RepositoryItem.Clone(), RepositoryItemProgressBar)
            ' The cell value arrives as 0 or as PercentGone text from CustomUnboundColumnData, and
            ' CInt converts it back. A value of 130 sets Maximum to 130 so the bar is full, while
            ' 40 keeps Maximum at 100.
            If CInt(e.CellValue) > 100 Then
                CType(e.RepositoryItem, RepositoryItemProgressBar).Maximum = CInt(e.CellValue)
            Else
                CType(e.RepositoryItem, RepositoryItemProgressBar).Maximum = 100
            End If
            ' Uses the colour worked out here for this row's own job.
            cellProgBarColor = funSetCellProgBarColour(JobsList(BandedGridViewJobs.GetDataSourceRowIndex(e.RowHandle)))
            ' Start and end colours are set to the same value, so the bar is drawn in one solid
            ' colour.
            CType(e.RepositoryItem, RepositoryItemProgressBar).StartColor = cellProgBarColor
            CType(e.RepositoryItem, RepositoryItemProgressBar).EndColor = cellProgBarColor
        End If
    End Sub
    ''' <summary>
    ''' Supplies values for the three unbound columns by reading the job at e.ListSourceRowIndex in
    ''' JobsList. Calls where IsGetData is False are ignored.
    ''' </summary>
    Private Sub BandedGridViewJobs_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles BandedGridViewJobs.CustomUnboundColumnData
        If e.Column.FieldName = "mycolAPNValue" And e.IsGetData Then
            Dim currJOB As clsMAJob = JobsList(e.ListSourceRowIndex)

            ' APNCode must hold at least one character, because Substring(0, 1) throws on an empty
            ' string. A leading "X" only changes the text shown when no range bound is set.
            If currJOB.APNCode.Substring(0, 1) = "X" Then
                Dim strRange As String = ""

                ' A zero bound counts as unset. Both bounds set give "L/H", so 5 and 20 give
                ' "5/20". When only one is set, that bound is shown alone, so 5 and 0 give "5".
                If currJOB.APNRangeL <> 0 And currJOB.APNRangeH <> 0 Then
                    strRange = currJOB.APNRangeL.ToString & "/" & currJOB.APNRangeH.ToString
                Else
                    If currJOB.APNRangeL <> 0 Then
                        strRange = currJOB.APNRangeL.ToString
                    End If

                    If currJOB.APNRangeH <> 0 Then
                        strRange = currJOB.APNRangeH.ToString
                    End If
                End If

                ' With neither bound set, codes starting with "X" show "-".
                If strRange = "" Then
                    strRange = "-"
                End If

                e.Value = strRange
            Else
                Dim strRange As String = ""

                If currJOB.APNRangeL <> 0 And currJOB.APNRangeH <> 0 Then
                    strRange = currJOB.APNRangeL.ToString & "/" & currJOB.APNRangeH.ToString
                Else
                    If currJOB.APNRangeL <> 0 Then
                        strRange = currJOB.APNRangeL.ToString
                    End If

                    If currJOB.APNRangeH <> 0 Then
                        strRange = currJOB.APNRangeH.ToString
                    End If
                End If

                ' With neither bound set, all other codes show "0/0".
                If strRange = "" Then
                    strRange = "0/0"
                End If

                e.Value = strRange
            End If
        End If

        If e.Column.FieldName = "mycolDue" And e.IsGetData Then
            Dim currJOB As clsMAJob = JobsList(e.ListSourceRowIndex)
            ' Any period type other than "H" shows the due date in the current culture's short
            ' date format. Type "H" shows the due run hours instead.
            If currJOB.PeriodType <> "H" Then
                e.Value = currJOB.DueDate.ToShortDateString
            Else
                e.Value = currJOB.DueRunHours.ToString
            End If
        End If

        If e.Column.FieldName = "mycolPercentGone" And e.IsGetData Then
            Dim currJOB As clsMAJob = JobsList(e.ListSourceRowIndex)
            ' Negative percentages are clamped to 0. Any other value is passed on as text, which
            ' CustomRowCellEdit converts back with CInt.
            If currJOB.PercentGone < 0 Then
                e.Value = 0
            Else
                e.Value = currJOB.PercentGone.ToString
            End If
        End If
    End Sub
    ''' <summary>
    ''' A double-click edits the job when the edit button is enabled, otherwise views it when the
    ''' view button is enabled. It does nothing when neither is enabled.
    ''' </summary>
    Private Sub BandedGridViewJobs_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles BandedGridViewJobs.DoubleClick
        If cbtEditJob.Enabled Then
            Call procEditJob()
        ElseIf cbtViewJob.Enabled Then
            Call procViewJob()
        End If
    End Sub
    ''' <summary>
    ''' Keeps the focused job's item stamp, component stamp and component number in form fields, and
    ''' clears all three when no data row is focused.
    ''' </summary>
    Private Sub BandedGridViewJobs_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles BandedGridViewJobs.FocusedRowChanged
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex() <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedComponentItemStamp = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ComponentItemStamp
            SelectedJobComponentNumber = JobsList.Item(BandedGridViewJobs.GetFocusedDataSourceRowIndex).ComponentNumber
        Else
            SelectedJobItemStamp = ""
            SelectedComponentItemStamp = ""
            SelectedJobComponentNumber = ""
        End If
        ' While flagLoadingData is True, the components manager is not synced, so loading data
        ' does not drive the other window.
        If flagLoadingData = False Then
            For i = 0 To Application.OpenForms.Count - 1

                ' The components manager for this vessel is found by its caption, vessel name plus
                ' " - components manager". It is told to select the focused job's component, and
                ' focus is then taken back to this form.
                If Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                    CType(Application.OpenForms.Item(i), frmComponentsManager).RemoteSelectComponent(SelectedJobComponentNumber)
                    Me.Focus()
                End If
            Next
        End If

        ' The selection is written to the registry and the buttons are refreshed on every focus
        ' change, whether data is loading or not.
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        Call procSetUpButtons()
    End Sub

    Private Sub ViewJob_Click(sender As Object, e As EventArgs) Handles ViewJob.Click
        Call procViewJob()
    End Sub
    Private Sub EditJob_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditJob.Click
        Call procEditJob()
    End Sub
    Private Sub ReportsForSelectedJob_Click(sender As Object, e As EventArgs) Handles ReportsForSelectedJob.Click
        Call procReportsForSelectedJob()
    End Sub
#End Region

#Region "Controlbox events"
    Private Sub cbtViewJob_Click(sender As Object, e As EventArgs) Handles cbtViewJob.Click
        Call procViewJob()
    End Sub
    Private Sub cbtEditJob_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtEditJob.Click
        Call procEditJob()
    End Sub
    Private Sub ViewAutomationComponent_Click(sender As Object, e As EventArgs) Handles ViewAutomationComponent.Click
        Call procViewAutomationComponent()
    End Sub
    Private Sub cbtReportsForSelectedJob_Click(sender As Object, e As EventArgs) Handles cbtReportsForSelectedJob.Click
        Call procReportsForSelectedJob()
    End Sub
    Private Sub cbtReportsForFilteredJobs_Click(sender As Object, e As EventArgs) Handles cbtReportsForFilteredJobs.Click
        ' Header button 0 is set to checked before the action runs. That is the checked state
        ' handled by gboxX_CustomButtonChecked, which expands all groups.
        gboxX.CustomHeaderButtons.Item(0).Properties.Checked = True
        Call procReportsForFilteredJobs()
    End Sub
    Private Sub cbtLastReportForFilteredJobs_Click(sender As Object, e As EventArgs) Handles cbtLastReportForFilteredJobs.Click
        gboxX.CustomHeaderButtons.Item(0).Properties.Checked = True
        Call procLastReportForFilteredJobs()
    End Sub
    Private Sub cbtLastReportNotPassed_Click(sender As Object, e As EventArgs) Handles cbtLastReportNotPassed.Click
        gboxX.CustomHeaderButtons.Item(0).Properties.Checked = True
        Call procLastReportNotPassedForFilteredJobs()
    End Sub
    Private Sub cbtShowInReminder_Click(sender As Object, e As EventArgs) Handles cbtShowInReminder.Click
        gboxX.CustomHeaderButtons.Item(0).Properties.Checked = True
        Call procShowInReminder()
    End Sub

    ''' <summary>
    ''' Builds the automation report from the same filtered job numbers the window actions collect,
    ''' and shows it in a ribbon preview.
    ''' </summary>
    Private Sub cbtPrintReport_Click(sender As Object, e As EventArgs) Handles cbtPrintReport.Click
        Dim arrJobs As New ArrayList
        gboxX.CustomHeaderButtons.Item(0).Properties.Checked = True
        For i = 0 To Me.BandedGridViewJobs.RowCount - 1
            Dim rowHandle As Integer = Me.BandedGridViewJobs.GetDataSourceRowIndex(i)
            If rowHandle >= 0 Then
                arrJobs.Add(TryCast(Me.BandedGridViewJobs.DataSource, clsMAJobList).Item(rowHandle).JobNumber)
            End If
        Next i

        Dim report As New repAutomationReport(Vessel, arrJobs, frmZALVINIA.ZALVINIA.User.UserSignature)
        Dim printTool As New ReportPrintTool(report, False)
        printTool.ShowRibbonPreview()
    End Sub
    Private Sub cbtPrintChecklist_Click(sender As Object, e As EventArgs) Handles cbtPrintChecklist.Click
        Dim arrJobs As New ArrayList
        gboxX.CustomHeaderButtons.Item(0).Properties.Checked = True
        For i = 0 To Me.BandedGridViewJobs.RowCount - 1
            Dim rowHandle As Integer = Me.BandedGridViewJobs.GetDataSourceRowIndex(i)
            If rowHandle >= 0 Then
                arrJobs.Add(TryCast(Me.BandedGridViewJobs.DataSource, clsMAJobList).Item(rowHandle).JobNumber)
            End If
        Next i

        ' The extra True argument is the only difference from the full report print.
        Dim report As New repAutomationReport(Vessel, arrJobs, frmZALVINIA.ZALVINIA.User.UserSignature, True)
        Dim printTool As New ReportPrintTool(report, False)
        printTool.ShowRibbonPreview()
    End Sub
    Private Sub cbtPrintTestMetods_Click(sender As Object, e As EventArgs) Handles cbtPrintTestMetods.Click
        ' The test-method report takes only the vessel and the user signature, not the filtered
        ' job list.
        Dim report As New repAutomationTestMetod(Vessel, frmZALVINIA.ZALVINIA.User.UserSignature)
        Dim printTool As New ReportPrintTool(report, False)
        printTool.ShowRibbonPreview()
    End Sub
#End Region

#Region "Other methods"
    Private Sub gboxX_CustomButtonChecked(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonChecked
        ' Header buttons are told apart by VisibleIndex, so hiding or reordering them changes
        ' which action runs. Index 0 toggles expansion of all groups.
        Dim buttonIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case buttonIndex
            Case 0
                BandedGridViewJobs.ExpandAllGroups()
        End Select
    End Sub
    Private Sub gboxX_CustomButtonUnchecked(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonUnchecked
        Dim buttonIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case buttonIndex
            Case 0
                BandedGridViewJobs.CollapseAllGroups()
        End Select
    End Sub
    Private Sub gboxX_CustomButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim buttonIndex As Integer = e.Button.Properties.VisibleIndex
        Select Case buttonIndex
            Case 1                                 'help
                ' HelpFilesViewer chooses between the in-app help window and the system web
                ' browser. Any other value does nothing.
                Dim strHelpViewerPar As String = frmZALVINIA.ZALVINIA.HelpFilesViewer
                Select Case strHelpViewerPar
                    Case "Help viewer"
                        ' The help window also goes through ManageFrame, so it is refused with the
                        ' same message when no more instances may open.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                            Dim frm As New frmHelp()
                            frm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            frm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                            Dim strHelpFilesLocation As String = frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Select Case strHelpFilesLocation
                                Case "On-line"
                                    ' An "On-line" setting falls back to the local server when
                                    ' TestInternetConnection returns False.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                        frm.HelpFilesLocation = "Local server"
                                    Else
                                        frm.HelpFilesLocation = "On-line"
                                    End If

                                    Dim strHelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                                    ' Only English and Polish select a help file; any other
                                    ' HelpLanguage leaves HelpFile unset.
                                    Select Case strHelpLanguage
                                        Case "English"
                                            frm.HelpFile = "9400_AutomationReport.html"
                                        Case "Polish"
                                            frm.HelpFile = "9400_AutomationReportPOL.html"
                                    End Select

                                Case "Local server"
                                    frm.HelpFilesLocation = "Local server"
                                    Dim strHelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                                    Select Case strHelpLanguage
                                        Case "English"
                                            frm.HelpFile = "9400_AutomationReport.html"
                                        Case "Polish"
                                            frm.HelpFile = "9400_AutomationReportPOL.html"
                                    End Select
                            End Select
                            frm.Show()
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    ' The browser path opens the page directly through Process.Start, with no
                    ' frame check and no connectivity fallback. An unknown language or location
                    ' opens nothing.
                    Case "Web browser"
                        Dim strHelpFilesLocation As String = frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Select Case strHelpFilesLocation
                            Case "On-line"
                                Dim strHelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case strHelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9400_AutomationReport.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9400_AutomationReportPOL.html")
                                End Select
                            Case "Local server"
                                Dim strHelpLanguage As String = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case strHelpLanguage
                                    Case "English"
                                        ' HelpDirectoryLocal is joined to the file name with no
                                        ' separator, so it must already end with one.
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9400_AutomationReport.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9400_AutomationReportPOL.html")
                                End Select


                        End Select
                End Select
        End Select
    End Sub
    Private Sub gboxX_Paint(sender As Object, e As PaintEventArgs) Handles gboxX.Paint

    End Sub
#End Region

End Class
