' Procedures and grid handlers of the components manager form. They set or shift run-hour counters
' on the selected component and, optionally, the run-hour components loaded beneath it, then reset
' or rewrite its hour-based jobs and their log report items. They also open new, edit and view
' dialogs for components and parts, delete them, and feed the jobs and parts grids. Every
' procedure reads shared selection state (SelectedComponentNumber, SelectedComponentListIndex,
' SelectedPartListIndex, flagSelectingMode and the ComponentList, SparePartsList and JobsList
' lists), so that state must match the current selection first. The grid handlers write that state
' and the frame's selected keys, then call procSetUpButtons.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPdfViewer
Imports OpenPop.Pop3
Imports OpenPop.Mime
Imports System.Drawing
Imports DevExpress.XtraSchedulerPrinting
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTreeList.Nodes


Partial Public Class frmComponentsManager
    Inherits DevExpress.XtraEditors.XtraForm

#Region "RUNHOURS DEFINE SUB"

    ''' <summary>
    ''' Sets the counter to an absolute value rather than adding to it. The selected component is
    ''' handled first. Then, with IncludeTree, each run-hour component in the list loaded for
    ''' SelectedComponentNumber gets the same value. The in-memory ComponentList entries are
    ''' reloaded last so the form shows the saved figures. With ResetJobsToNotReported, every
    ''' hour-based job of each updated component is returned to its first due point and its log
    ''' report items are archived.
    ''' </summary>
    Private Sub procRunHoursDefine(ByVal RunHoursNumberToDefine As Integer, ByVal IncludeTree As Boolean, ByVal ResetJobsToNotReported As Boolean)

        Dim ComponentRunHoursCount As Integer = 0
        ' A fresh copy is loaded and saved, not the ComponentList entry, so that entry is reloaded
        ' right after the save.
        Dim aMainComponent As New clsMAComponent(SelectedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

        If aMainComponent.IsRunHours Then

            aMainComponent.RunHours = RunHoursNumberToDefine
            aMainComponent.UpdateEditRunHours()
            ' Reloads the cached list entry so its RunHours matches what UpdateEditRunHours just
            ' stored.
            ComponentList(SelectedComponentListIndex).LoadByNumber(SelectedComponentNumber)

            If ResetJobsToNotReported Then
                Dim aJobList As New clsMAJobList(aMainComponent.ComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, IncludeTree)
                For iJob As Integer = 0 To aJobList.Count - 1
                    ' Only jobs with PeriodType "H" depend on the counter, so calendar jobs keep
                    ' their schedule.
                    If aJobList.Item(iJob).PeriodType = "H" Then
                        aJobList.Item(iJob).AdvanceDiffer = 0
                        aJobList.Item(iJob).LastReportRunHours = 0
                        ' With the history cleared, the job falls due one full period after zero:
                        ' a job with Period 500 gets DueRunHours 500, whatever the new counter is.
                        aJobList.Item(iJob).DueRunHours = aJobList.Item(iJob).Period
                        ' The job is saved before its report items are archived, so each job is
                        ' handled completely before the next one starts.
                        aJobList.Item(iJob).UpdateEdit(False, "", False, False, False)

                        ' Loads the log report items of this job by job number, then flags each
                        ' one as archived and saves it, matching the job's reset to a not-reported
                        ' state.
                        Dim aLogreportitemlist As New clsMALogReportItemList("", aJobList.Item(iJob).JobNumber, Vessel, False)
                        For iLrit As Integer = 0 To aLogreportitemlist.Count - 1
                            aLogreportitemlist.Item(iLrit).IsArchive = True
                            aLogreportitemlist.Item(iLrit).UpdateEdit(False, "")
                        Next
                    End If
                Next
            End If
        End If

        ' The subtree pass runs only with IncludeTree. Without it, only the selected component
        ' changes.
        If IncludeTree Then

            Dim aComponentList As New clsMAComponentList(SelectedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, False)
            For iComp As Integer = 0 To aComponentList.Count - 1
                If aComponentList.Item(iComp).IsRunHours Then
                    aComponentList.Item(iComp).RunHours = RunHoursNumberToDefine
                    ' The same absolute value is written to each run-hour component in the loaded
                    ' list. Components without run hours are skipped, along with their jobs.
                    ComponentRunHoursCount += aComponentList.Item(iComp).UpdateEditRunHours()

                    If ResetJobsToNotReported Then
                        ' The job reset below repeats the one done for the selected component,
                        ' once per updated component.
                        Dim aJobList As New clsMAJobList(aComponentList.Item(iComp).ComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, IncludeTree)
                        For iJob As Integer = 0 To aJobList.Count - 1
                            If aJobList.Item(iJob).PeriodType = "H" Then
                                aJobList.Item(iJob).AdvanceDiffer = 0
                                aJobList.Item(iJob).LastReportRunHours = 0
                                aJobList.Item(iJob).DueRunHours = aJobList.Item(iJob).Period
                                aJobList.Item(iJob).UpdateEdit(False, "", False, False, False)

                                Dim aLogreportitemlist As New clsMALogReportItemList("", aJobList.Item(iJob).JobNumber, Vessel, False)
                                For iLrit As Integer = 0 To aLogreportitemlist.Count - 1
                                    aLogreportitemlist.Item(iLrit).IsArchive = True
                                    aLogreportitemlist.Item(iLrit).UpdateEdit(False, "")
                                Next
                            End If
                        Next
                    End If
                End If
            Next

            ' Refreshes the cached entries that may have changed. These are entries whose number
            ' starts with the same first character as the selected number, that are not parts, and
            ' that track run hours. For example, with "3.1" selected, every run-hour component
            ' numbered "3…" is reloaded. Both numbers must be non-empty, because Substring(0, 1)
            ' throws on an empty string. VB's And evaluates all three conditions.
            For iCList As Integer = 0 To ComponentList.Count - 1
                If ComponentList(iCList).ComponentNumber.Substring(0, 1) = SelectedComponentNumber.Substring(0, 1) And Not ComponentList(iCList).IsPart And ComponentList(iCList).IsRunHours Then
                    ComponentList(iCList).LoadByNumber(ComponentList(iCList).ComponentNumber)
                End If
            Next
        End If

    End Sub

#End Region
#Region "RUNHOURS UPDATE SUB"
    ''' <summary>
    ''' Shifts counters by a delta instead of replacing them: 1200 plus 50 becomes 1250. Unlike
    ''' procRunHoursDefine, it always processes the loaded subtree and never resets jobs. With
    ''' UpdateReportsJobs, the recorded hours of existing log report items for hour-based jobs move
    ''' by the same delta, and each job then re-reads its last report data.
    ''' </summary>
    Private Sub procRunHoursUpdate(ByVal RunHoursNumberToUpdate As Integer, ByVal UpdateReportsJobs As Boolean)

        Dim ComponentRunHoursCount As Integer = 0
        Dim aMainComponent As New clsMAComponent(SelectedComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
        If aMainComponent.IsRunHours Then
            ' RunHours is read from the freshly loaded component, so the delta applies to the
            ' stored value.
            aMainComponent.RunHours += RunHoursNumberToUpdate
            aMainComponent.UpdateEditRunHours()
            ComponentList(SelectedComponentListIndex).LoadByNumber(SelectedComponentNumber)
        End If

        ' Subtree components get the same delta, each one added to its own current counter.
        Dim aComponentList As New clsMAComponentList(SelectedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, False)
        For iComp As Integer = 0 To aComponentList.Count - 1
            If aComponentList.Item(iComp).IsRunHours Then
                aComponentList.Item(iComp).RunHours += RunHoursNumberToUpdate
                ComponentRunHoursCount += aComponentList.Item(iComp).UpdateEditRunHours()
            End If
        Next

        ' Same cache refresh as in procRunHoursDefine, with the same first-character match and
        ' non-empty requirement.
        For iCList As Integer = 0 To ComponentList.Count - 1
            If ComponentList(iCList).ComponentNumber.Substring(0, 1) = SelectedComponentNumber.Substring(0, 1) And Not ComponentList(iCList).IsPart And ComponentList(iCList).IsRunHours Then
                ComponentList(iCList).LoadByNumber(ComponentList(iCList).ComponentNumber)
            End If
        Next

        If UpdateReportsJobs Then
            ' Jobs are loaded for the selected component number only, so report rewriting follows
            ' that list and not the per-component loop above.
            Dim aJobList As New clsMAJobList(SelectedComponentNumber, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True)
            For iJob As Integer = 0 To aJobList.Count - 1
                If aJobList.Item(iJob).PeriodType = "H" Then
                    Dim aLogreportitemlist As New clsMALogReportItemList("", aJobList.Item(iJob).JobNumber, Vessel, False)
                    For iLrit As Integer = 0 To aLogreportitemlist.Count - 1
                        ' The text replacement must run before the RunHours field changes, because
                        ' it searches for the old number. For example, with RunHours 1200 and
                        ' delta 50, "Run Hours: 1200" becomes "Run Hours: 1250" in Details.
                        ' Replace changes every occurrence of the searched text.
                        aLogreportitemlist.Item(iLrit).Details = aLogreportitemlist.Item(iLrit).Details.Replace("Run Hours: " & aLogreportitemlist.Item(iLrit).RunHours.ToString, "Run Hours: " & (aLogreportitemlist.Item(iLrit).RunHours + RunHoursNumberToUpdate).ToString)
                        aLogreportitemlist.Item(iLrit).RunHours += RunHoursNumberToUpdate
                        aLogreportitemlist.Item(iLrit).UpdateEdit(False, "")
                    Next
                    ' Runs after all the job's report items are saved, so the job picks up the
                    ' shifted hours before it is saved itself.
                    aJobList.Item(iJob).GetLastReportData()
                    aJobList.Item(iJob).UpdateEdit(False, "", False, False, False)
                End If
            Next
        End If

    End Sub

#End Region

#Region "NEW COMPONENT PROCEDURE"

    ''' <summary>
    ''' Opens the new-component dialog only if ManageFrame grants the "COMDLG" frame keyed by the
    ''' vessel stamp. The new, edit and view procedures for both components and parts share this
    ''' key. The new object is created under the selected component, with the precomputed number
    ''' flagCalculatedNewComponentNumber. The dialog is shown modelessly, so saving and refreshing
    ''' happen outside this method.
    ''' </summary>
    Private Sub procNewComponent()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMDLG" & Vessel.ItemStamp, 1, "New") = True Then

            ' The selected list entry becomes the parent. The third argument is False here and
            ' True in procNewPart, which is the only difference between the two objects.
            Dim aNewComp As New clsMAComponent(ComponentList(SelectedComponentListIndex).ComponentNumber, flagCalculatedNewComponentNumber, False, False, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

            Dim dialog As New dlgComponentNewEdit(aNewComp, ComponentList(SelectedComponentListIndex), flagCalculatedNewComponentNumber, Vessel, "New", "ComponentsManager", False)
            ' As owner, this form keeps the modeless dialog above itself, and the two minimise and
            ' close together.
            dialog.Owner = Me
            dialog.Show()

        Else

            ' Shown when ManageFrame refuses to open another frame under this key.
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

#End Region
#Region "NEW PART PROCEDURE"

    ''' <summary>
    ''' Mirrors procNewComponent but creates a part. It uses flagCalculatedNewPartNumber, passes
    ''' True for the part flag, and tells the dialog it handles a part.
    ''' </summary>
    Private Sub procNewPart()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMDLG" & Vessel.ItemStamp, 1, "New") = True Then

            Dim aNewPart As New clsMAComponent(ComponentList(SelectedComponentListIndex).ComponentNumber, flagCalculatedNewPartNumber, True, False, Vessel.VesselStatus.DBLanguage, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

            Dim dialog As New dlgComponentNewEdit(aNewPart, ComponentList(SelectedComponentListIndex), flagCalculatedNewPartNumber, Vessel, "New", "ComponentsManager", True)
            dialog.Owner = Me
            dialog.Show()

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

#End Region
#Region "EDIT COMPONENT PROCEDURE"

    ''' <summary>
    ''' Public so that other code can open the editor for the current selection. flagSelectingMode
    ''' chooses the source. "Component" reads ComponentList at SelectedComponentListIndex, and
    ''' "Part" reads SparePartsList at SelectedPartListIndex. The item is reloaded with True as its
    ''' third argument, where view loads use False. Its owner component is loaded by
    ''' ComponentNumberOwner and passed to the dialog as the parent.
    ''' </summary>
    Public Sub EditComponentProc()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMDLG" & Vessel.ItemStamp, 1, "Edit") = True Then

            Select Case flagSelectingMode
                Case "Component"

                    Dim aEditComp As New clsMAComponent(ComponentList(SelectedComponentListIndex).ComponentNumber, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                    ' The owner is loaded separately because the dialog takes the parent component
                    ' as its own argument.
                    Dim aOwnerComp As New clsMAComponent(aEditComp.ComponentNumberOwner, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

                    Dim dialog As New dlgComponentNewEdit(aEditComp, aOwnerComp, flagCalculatedNewComponentNumber, Vessel, "Edit", "ComponentsManager")
                    dialog.Owner = Me
                    dialog.Show()

                Case "Part"

                    ' SelectedPartListIndex must be a valid row. The parts grid handlers set it to
                    ' -1 when no row is focused.
                    Dim aEditPart As New clsMAComponent(SparePartsList(SelectedPartListIndex).ComponentNumber, Vessel.DatabaseConnectionString, True, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                    Dim aOwnerComp As New clsMAComponent(aEditPart.ComponentNumberOwner, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

                    Dim dialog As New dlgComponentNewEdit(aEditPart, aOwnerComp, flagCalculatedNewPartNumber, Vessel, "Edit", "ComponentsManager")
                    dialog.Owner = Me
                    dialog.Show()

            End Select

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

#End Region
#Region "DELETE COMPONENT PROCEDURE"

    ''' <summary>
    ''' Deletes the current selection according to flagSelectingMode. A component can be deleted
    ''' only while JobsList is empty. In practice that is the jobs grid list, which must hold the
    ''' selected component's jobs. Parts have no such check. UpdateDelete returning 1 is the only
    ''' outcome treated as success, and any other value shows "not deleted".
    ''' </summary>
    Private Sub procDeleteComponent()

        Select Case flagSelectingMode
            Case "Component"
                If JobsList.Count = 0 Then

                    If XtraMessageBox.Show("Delete selected component?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' The owner number is read before deletion so the parent can be selected
                        ' once the deleted node leaves the tree.
                        Dim ComponentNumberOwner As String = ComponentList(SelectedComponentListIndex).ComponentNumberOwner

                        If ComponentList(SelectedComponentListIndex).UpdateDelete(False, "") = 1 Then

                            ' The tree is refreshed with "Delete" for the removed component, then
                            ' the owner is selected, so procSetUpButtons runs against the new
                            ' selection.
                            RefreshComponentsTree(SelectedComponentNumber, "Delete", False, False, False)
                            RemoteSelectComponent(ComponentNumberOwner)
                            procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, False, True)

                        Else

                            XtraMessageBox.Show("Component not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Else

                        XtraMessageBox.Show("Component not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                Else

                    XtraMessageBox.Show("Component cannot be deleted. There are jobs related to component.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            ' A part belongs to the selected component, so the parts grid gets "Delete" while the
            ' component's tree node is only refreshed with "Edit".
            Case "Part"

                If XtraMessageBox.Show("Delete selected part?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If SparePartsList(SelectedPartListIndex).UpdateDelete(False, "") = 1 Then
                        RefreshDataParts(SelectedPartNumber, "Delete")
                        RefreshComponentsTree(SelectedComponentNumber, "Edit", False, False, False)
                        procSetUpButtons(SelectedComponentNodeIndex, SelectedPartNumber, True, True)
                    Else
                        XtraMessageBox.Show("Part not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    XtraMessageBox.Show("Part not deleted.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

        End Select

    End Sub

#End Region
#Region "VIEW COMPONENT PROCEDURE"

    ''' <summary>
    ''' Same flow as EditComponentProc, with the view flag: items are loaded with False as the third
    ''' argument, no new number is passed ("") and the dialog mode is "View".
    ''' </summary>
    Public Sub ViewComponentProc()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMDLG" & Vessel.ItemStamp, 1, "View") = True Then

            Select Case flagSelectingMode
                Case "Component"

                    Dim aEditComp As New clsMAComponent(ComponentList(SelectedComponentListIndex).ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                    Dim aOwnerComp As New clsMAComponent(aEditComp.ComponentNumberOwner, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

                    Dim dialog As New dlgComponentNewEdit(aEditComp, aOwnerComp, "", Vessel, "View", "ComponentsManager")
                    dialog.Owner = Me
                    dialog.Show()

                Case "Part"

                    Dim aEditPart As New clsMAComponent(SparePartsList(SelectedPartListIndex).ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                    Dim aOwnerComp As New clsMAComponent(aEditPart.ComponentNumberOwner, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)

                    Dim dialog As New dlgComponentNewEdit(aEditPart, aOwnerComp, "", Vessel, "View", "ComponentsManager")
                    dialog.Owner = Me
                    dialog.Show()

            End Select

        Else

            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Sizes the progress bar in the percent column. Values above 100 stretch the maximum to the
    ''' value, so 130 fills the bar at maximum 130, while 60 shows 60 of 100. Both colours come from
    ''' cellProgBarColor, which CustomUnboundColumnData sets when it supplies this row's percent
    ''' value. The row's data must be fetched before this handler runs.
    ''' </summary>
    Private Sub gviewMainViewJobs_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles gviewMainViewJobs.CustomRowCellEdit

        If e.Column.FieldName = "mycolPercentGone" Then
            ' CInt accepts both the 0 and the numeric string that the unbound handler stores for
            ' this column.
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
    ''' Supplies every unbound column of the jobs grid from JobsList by ListSourceRowIndex. It only
    ''' acts when IsGetData is set, so edits are never written back. Flag columns get an image by
    ''' index from IMLTV.Images, with index 32 used for the negative case in each flag column.
    ''' </summary>
    Private Sub gviewMainViewJobs_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewJobs.CustomUnboundColumnData

        If e.Column.FieldName = "mycolIsCritical" Then
            If e.IsGetData Then
                If JobsList(e.ListSourceRowIndex).IsCriticalEquipment Then
                    e.Value = IMLTV.Images(25)
                Else
                    e.Value = IMLTV.Images(32)
                End If
            End If
        End If

        If e.Column.FieldName = "mycolIsConfirmRequired" Then
            If e.IsGetData Then
                If JobsList(e.ListSourceRowIndex).IsConfirmRequired Then
                    e.Value = IMLTV.Images(26)
                Else
                    e.Value = IMLTV.Images(32)
                End If
            End If
        End If

        If e.Column.FieldName = "mycolIsAdvancedReport" Then
            If e.IsGetData Then
                If JobsList(e.ListSourceRowIndex).AdvancedReportItemStamp <> "" Then
                    e.Value = IMLTV.Images(27)
                Else
                    e.Value = IMLTV.Images(32)
                End If
            End If
        End If

        ' A clsMAAdvancedReport is built each time this cell's value is requested, and only for
        ' jobs that reference an advanced report.
        If e.Column.FieldName = "mycolHaveTrends" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                If aJob.AdvancedReportItemStamp <> "" Then
                    Dim aMAAdvancedReport As New clsMAAdvancedReport(aJob.AdvancedReportItemStamp, aJob.ConnectionString)
                    If aMAAdvancedReport.HaveTrends Then
                        e.Value = IMLTV.Images(62)
                    Else
                        e.Value = IMLTV.Images(32)
                    End If
                Else
                    e.Value = IMLTV.Images(32)
                End If
            End If
        End If

        If e.Column.FieldName = "mycolIsRescheduled" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                ' Positive and negative AdvanceDiffer values get different images, and zero gets
                ' the index 32 image.
                If aJob.AdvanceDiffer <> 0 Then
                    If aJob.AdvanceDiffer > 0 Then e.Value = IMLTV.Images(30)
                    If aJob.AdvanceDiffer < 0 Then e.Value = IMLTV.Images(31)
                Else
                    e.Value = IMLTV.Images(32)
                End If
            End If
        End If

        If e.Column.FieldName = "mycolIsJobLayout" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                If aJob.LayoutNumber <> "" Then
                    e.Value = aJob.LayoutNumber
                Else
                    e.Value = ""
                End If
            End If
        End If

        ' Shows the due point in the job's own unit: a short date for calendar jobs, or the due
        ' run hours for "H" jobs.
        If e.Column.FieldName = "mycolDue" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                If aJob.PeriodType <> "H" Then
                    e.Value = aJob.DueDate.ToShortDateString
                Else
                    e.Value = aJob.DueRunHours.ToString
                End If
            End If
        End If

        ' Negative percentages are clamped to 0, so -5 shows as 0. Other values are returned as
        ' text. This branch also stores the row's colour in cellProgBarColor for CustomRowCellEdit
        ' to apply.
        If e.Column.FieldName = "mycolPercentGone" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                If aJob.PercentGone < 0 Then
                    e.Value = 0
                Else
                    e.Value = aJob.PercentGone.ToString
                End If
                cellProgBarColor = funSetCellProgBarColour(aJob)
            End If
        End If

        ' Combines period and type: Period 500 with type "H" shows "500 H".
        If e.Column.FieldName = "mycolPeriod" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                e.Value = aJob.Period.ToString & " " & aJob.PeriodType
            End If
        End If

        ' Shows "-" until the job is reported, then either the last report date or the last report
        ' run hours, depending on the period type.
        If e.Column.FieldName = "mycolLastReport" Then
            If e.IsGetData Then
                Dim aJob As clsMAJob = JobsList(e.ListSourceRowIndex)
                If aJob.PeriodType <> "H" Then
                    If aJob.IsReported Then
                        e.Value = aJob.LastReportDate.ToShortDateString
                    Else
                        e.Value = "-"
                    End If
                Else
                    If aJob.IsReported Then
                        e.Value = aJob.LastReportRunHours.ToString
                    Else
                        e.Value = "-"
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prefers editing over viewing, based on which job buttons procSetUpButtons left enabled.
    ''' </summary>
    Private Sub gviewMainViewJobs_DoubleClick(sender As Object, e As EventArgs) Handles gviewMainViewJobs.DoubleClick

        If cbtEditJob.Enabled Then
            procEditJob()
        ElseIf cbtViewJob.Enabled Then
            procViewJob()
        End If

    End Sub

    ''' <summary>
    ''' Records the focused job's ItemStamp, or "" when GetFocusedDataSourceRowIndex returns
    ''' Integer.MinValue, which is treated as no data row. The stamp is stored under the frame's
    ''' "gridJobs" key, then button states are recomputed. The wait cursor is restored at the end.
    ''' </summary>
    Private Sub gviewMainViewJobs_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gviewMainViewJobs.FocusedRowChanged

        Dim tsr As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        If gviewMainViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            JobItemStampSelected = JobsList(gviewMainViewJobs.GetFocusedDataSourceRowIndex).ItemStamp
        Else
            JobItemStampSelected = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = JobItemStampSelected
        ' The IsPart flag comes from the tree node found by SelectedComponentNodeIndex. That node
        ' must exist or Item fails.
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart"), False)
        Cursor.Current = tsr

    End Sub

    ''' <summary>
    ''' A focused row sets all three part selection fields, then reloads the single-item data and
    ''' the requisition orders. With no row, the selection is cleared to "" and -1 and focus returns
    ''' to the component tree. Either way, the part stamp goes to the frame's "gridParts" key and
    ''' the buttons are recomputed.
    ''' </summary>
    Private Sub gviewMainViewParts_Click(sender As System.Object, e As System.EventArgs) Handles gviewMainViewParts.Click

        If gviewMainViewParts.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Dim TSR As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            SelectedPartItemStamp = SparePartsList(gviewMainViewParts.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPartNumber = SparePartsList(gviewMainViewParts.GetFocusedDataSourceRowIndex).ComponentNumber
            SelectedPartListIndex = gviewMainViewParts.GetFocusedDataSourceRowIndex
            GetDataComponentSingle(False)
            procGetDataRequisitionOrders(False, True)
            Cursor.Current = TSR
        Else
            SelectedPartItemStamp = ""
            SelectedPartNumber = ""
            SelectedPartListIndex = -1
            treelistComponents.Focus()
        End If

        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridParts").ItemKey = SelectedPartItemStamp
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart"), False)

    End Sub

    ''' <summary>
    ''' Supplies the parts grid's unbound columns. An image by index marks spare components, and the
    ''' unit title follows the database language. Languages other than "Polish" and "English" leave
    ''' the unit value unset.
    ''' </summary>
    Private Sub gviewMainViewParts_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gviewMainViewParts.CustomUnboundColumnData

        If e.Column.FieldName = "mycolIsPartSpareComponent" Then
            If e.IsGetData Then
                If SparePartsList(e.ListSourceRowIndex).IsSpareComponent Then
                    e.Value = IMLTV.Images(24)
                Else
                    e.Value = IMLTV.Images(32)
                End If
            End If
        End If

        If e.Column.FieldName = "mycolPartUnit" Then
            If e.IsGetData Then
                Select Case Vessel.VesselStatus.DBLanguage
                    Case "Polish" : e.Value = SparePartsList(e.ListSourceRowIndex).Unit.UnitTitle
                    Case "English" : e.Value = SparePartsList(e.ListSourceRowIndex).Unit.UnitTitleEng
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Repeats the click handling first, so the selection fields and button states are current
    ''' before EditComponentProc or ViewComponentProc reads them. Edit is chosen over view when both
    ''' buttons are enabled.
    ''' </summary>
    Private Sub gviewMainViewParts_DoubleClick(sender As System.Object, e As System.EventArgs) Handles gviewMainViewParts.DoubleClick

        If gviewMainViewParts.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            Dim TSR As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            SelectedPartItemStamp = SparePartsList(gviewMainViewParts.GetFocusedDataSourceRowIndex).ItemStamp
            SelectedPartNumber = SparePartsList(gviewMainViewParts.GetFocusedDataSourceRowIndex).ComponentNumber
            SelectedPartListIndex = gviewMainViewParts.GetFocusedDataSourceRowIndex
            GetDataComponentSingle(False)
            procGetDataRequisitionOrders(False, True)
            Cursor.Current = TSR
        Else
            SelectedPartItemStamp = ""
            SelectedPartNumber = ""
            SelectedPartListIndex = -1
            treelistComponents.Focus()
        End If

        frmZALVINIA.ZALVINIA.Frames("COMP" & Vessel.ItemStamp).ItemSelectedKeys("gridParts").ItemKey = SelectedPartItemStamp
        procSetUpButtons(SelectedComponentNodeIndex, SelectedComponentNumber, treelistComponents.FindNodeByID(SelectedComponentNodeIndex).Item("IsPart"), False)

        If EditComponent.Enabled Then
            EditComponentProc()
        ElseIf ViewComponent.Enabled Then
            ViewComponentProc()
        End If

    End Sub

End Class
