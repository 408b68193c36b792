' Handles the job grid of the report form and the actions started from it: tracking the focused
' row, filling three unbound columns, and opening log report, reminder, print preview and help
' windows. Whenever the focused job changes or an action starts, its ItemStamp goes into
' SelectedJobItemStamp and into the "gridJobs" selected key of this vessel's frame in
' frmZALVINIA.ZALVINIA, and procSetUpButtons is called, so button state follows the grid. Actions
' on filtered jobs first check header button 0 and expand all groups, then walk the view's rows,
' map each to a data source index and collect job numbers or freshly loaded clsMAJob objects.
' Windows opened through ManageFrame appear only when it returns True; otherwise a message is
' shown.
Imports System.Net.Mail
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraTreeList.Columns
Imports System.Linq
Imports DevExpress.XtraRichEdit.Export.Html
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports EvvotraZIP.NET
Imports EvvotraFTP.net
Imports System.IO.File

Partial Public Class frmMegatestReport
    Inherits DevExpress.XtraEditors.XtraForm

    'Custom unbound column - prepare arraylists

#Region "Reports for filtered jobs"
    ''' <summary>
    ''' Opens the log reports window for every job the grid currently shows, not just the focused
    ''' one. The two Boolean flags passed are True, False; procLastReportNotPassedForFilteredJobs
    ''' below is the same except that its second flag is True.
    ''' </summary>
    Private Sub procLastReportForFilteredJobs()

        Dim JobList As New ArrayList
        Dim i As Integer


        ' Integer.MinValue is treated as "no focused data row", and in that case an empty stamp is
        ' stored instead of reading JobsList.
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If

        ' The selection is saved before the new window opens, so the frame's "gridJobs" key holds
        ' the job that was focused when the action began.
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        procSetUpButtons()


        'Open reports form
        Dim FrameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        ' This check runs whether or not ManageFrame allowed the window. When exactly one instance
        ' is recorded and the log reports frame has no keys yet, an empty "gridLR" key is added so
        ' that window has a selection slot to use.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 Then
            'create new clsItemSelectedKey
            If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
            End If

        End If
        If FrameOpened = True Then
            ' Each i from 0 to RowCount - 1 is passed as a row handle. Only non-negative data
            ' source indices are used, so any handle that does not map to a data source row adds
            ' nothing to the list.
            For i = 0 To BandedGridViewJobs.RowCount - 1
                Dim idx As Int32 = BandedGridViewJobs.GetDataSourceRowIndex(CInt(i))
                If idx >= 0 Then JobList.Add((TryCast(BandedGridViewJobs.DataSource, clsMAJobList))(idx).JobNumber)
            Next


            ' The grid's filtered job numbers, not clsMAJob objects, are handed over, so the new
            ' window does its own loading. Owner is set to this form so the window stays tied to
            ' it.
            Dim f As Form = New frmLogReports(Vessel, JobList, True, False, "MegatestReport")
            f.Owner = Me
            f.Show(Me)
        Else
            ' By this point the selection has already been stored and procSetUpButtons has run;
            ' only the window itself is not opened.
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same flow as procLastReportForFilteredJobs, but it passes True as the second flag to
    ''' frmLogReports.
    ''' </summary>
    Private Sub procLastReportNotPassedForFilteredJobs()
        Dim JobList As New ArrayList
        Dim i As Integer


        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        procSetUpButtons()


        'Open reports form
        Dim FrameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 Then
            'create new clsItemSelectedKey
            If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New clsItemSelectedKey("gridLR", "", False))
            End If
        End If
        If FrameOpened = True Then
            For i = 0 To BandedGridViewJobs.RowCount - 1
                Dim idx As Int32 = BandedGridViewJobs.GetDataSourceRowIndex(CInt(i))
                If idx >= 0 Then JobList.Add((TryCast(BandedGridViewJobs.DataSource, clsMAJobList))(idx).JobNumber)
            Next
            Dim f As Form = New frmLogReports(Vessel, JobList, True, True, "MegatestReport")
            f.Owner = Me
            f.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Opens the reminder window for the jobs shown in the grid, also passing the vessel's Devices
    ''' and the "Megatest" source string.
    ''' </summary>
    Private Sub procShowInReminder()
        Dim JobList As New ArrayList
        Dim i As Integer

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp

        procSetUpButtons()

        'Open reminder
        Dim FrameOpened As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "REMIND" & Vessel.ItemStamp, 1, "View")
        'Reminder

        If frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).OpenedInstances = 1 Then
            'create clsItemSelectedKeys 
            If frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                ' On the reminder frame's first instance, two empty keys, "gridJobs" and
                ' "gridReports", are created together, so both exist before the reminder window
                ' reads them.
                frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridJobs", New clsItemSelectedKey("gridJobs", "", False))
                frmZALVINIA.ZALVINIA.Frames("REMIND" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridReports", New clsItemSelectedKey("gridReports", "", False))
            End If
        End If
        If FrameOpened = True Then
            For i = 0 To BandedGridViewJobs.RowCount - 1
                Dim idx As Int32 = BandedGridViewJobs.GetDataSourceRowIndex(CInt(i))
                If idx >= 0 Then JobList.Add((TryCast(BandedGridViewJobs.DataSource, clsMAJobList))(idx).JobNumber)
            Next

            ' Unlike the log reports windows, Show is called without an owner argument, although
            ' Owner is still set to this form.
            Dim f As New frmReminder(Vessel, Devices, JobList, "Megatest")
            f.Owner = Me
            f.Show()
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
#End Region

#Region "Grid column settings"

    ''' <summary>
    ''' Gives each progress bar cell its own clone of the repository item, so the Maximum and
    ''' colours set for one row do not carry over to other rows sharing the same editor.
    ''' </summary>
    Private Sub BandedGridViewJobs_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles BandedGridViewJobs.CustomRowCellEdit
        If e.Column.FieldName = "mycolPercentGone" Then
            e.RepositoryItem = CType(e.RepositoryItem.Clone(), DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)
            ' The cell value comes from the unbound data handler below, either 0 or PercentGone as
            ' text, and CInt converts it. Example: 150 sets Maximum to 150, so the bar is full; 40
            ' keeps Maximum at 100, so the bar shows 40 percent.
            If CInt(e.CellValue) > 100 Then
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = CInt(e.CellValue)
            Else
                CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).Maximum = 100
            End If
            ' The colour is worked out for the job of the row being edited.
            cellProgBarColor = funSetCellProgBarColour(JobsList(BandedGridViewJobs.GetDataSourceRowIndex(e.RowHandle)))
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).StartColor = cellProgBarColor
            CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemProgressBar).EndColor = cellProgBarColor

        End If
    End Sub


    ''' <summary>
    ''' Supplies display values for the unbound columns only when the grid asks for data
    ''' (IsGetData). e.ListSourceRowIndex indexes JobsList directly, so the handler relies on
    ''' JobsList being in the same order as the grid's data source.
    ''' </summary>
    Private Sub BandedGridViewJobs_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles BandedGridViewJobs.CustomUnboundColumnData
        Dim j As clsMAJob
        If e.Column.FieldName = "mycolAPNValue" And e.IsGetData Then
            j = JobsList(e.ListSourceRowIndex)
            ' A job whose APNCode starts with "X" shows "-" instead of a range.
            If j.APNCode.Substring(0, 1) = "X" Then
                e.Value = "-"
            Else
                Dim TempStr As String = ""
                ' Examples: L=5, H=10 gives "5/10"; L=5, H=0 gives "5"; L=0, H=7 gives "7"; both
                ' zero leave TempStr empty, and it becomes "0/0" below.
                If j.APNRangeL <> 0 And j.APNRangeH <> 0 Then
                    TempStr = j.APNRangeL.ToString & "/" & j.APNRangeH.ToString
                Else
                    If j.APNRangeL <> 0 Then TempStr = j.APNRangeL.ToString
                    If j.APNRangeH <> 0 Then TempStr = j.APNRangeH.ToString
                End If
                If TempStr = "" Then TempStr = "0/0"
                e.Value = TempStr
            End If
        End If

        If e.Column.FieldName = "mycolDue" And e.IsGetData Then
            j = JobsList(e.ListSourceRowIndex)
            ' Any period type other than "H" shows the due date in the current culture's short
            ' date format; "H" shows the due run hours instead.
            If j.PeriodType <> "H" Then
                e.Value = j.DueDate.ToShortDateString
            Else
                e.Value = j.DueRunHours.ToString
            End If
        End If

        If e.Column.FieldName = "mycolPercentGone" And e.IsGetData Then
            j = JobsList(e.ListSourceRowIndex)
            ' A negative percentage is shown as 0, so the progress bar never receives a value
            ' below its minimum.
            If j.PercentGone < 0 Then
                e.Value = 0
            Else
                e.Value = j.PercentGone.ToString
            End If

        End If

    End Sub

    ''' <summary>
    ''' Editing takes priority over viewing, and nothing happens when both buttons are disabled. The
    ''' enabled state set by procSetUpButtons therefore decides what a double click may do.
    ''' </summary>
    Private Sub BandedGridViewJobs_DoubleClick(sender As Object, e As EventArgs) Handles BandedGridViewJobs.DoubleClick
        If cbtEditJob.Enabled Then
            procEditJob()
        ElseIf cbtViewJob.Enabled Then
            procViewJob()
        End If

    End Sub
    ''' <summary>
    ''' Keeps the focused job's stamp and component number in step with the grid, mirrors the
    ''' selection to an open components manager, then stores the selection and refreshes the
    ''' buttons.
    ''' </summary>
    Private Sub BandedGridViewJobs_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles BandedGridViewJobs.FocusedRowChanged
        Dim I As Integer

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Integer.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
            SelectedJobComponentNumber = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ComponentNumber
        Else
            SelectedJobItemStamp = ""
            SelectedJobComponentNumber = ""
        End If
        ' Skipped while flagLoadingData is set, so refilling the grid does not drive the other
        ' window. The components manager is found by its caption, the vessel name plus " -
        ' components manager", and the DirectCast takes any form with that caption to be a
        ' frmComponentsManager.
        If Not flagLoadingData Then
            For I = 0 To Application.OpenForms.Count - 1
                If Application.OpenForms(I).Text = Vessel.VesselName & " - components manager" Then
                    DirectCast(Application.OpenForms(I), frmComponentsManager).RemoteSelectComponent(SelectedJobComponentNumber)
                    ' Focus is returned to this form after the remote selection, so the user can
                    ' keep moving through the jobs.
                    Focus()
                End If
            Next
        End If

        ' Written after the components manager has been updated, then procSetUpButtons recomputes
        ' the buttons for the new row.
        frmZALVINIA.ZALVINIA.Frames("MEGATE" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp

        procSetUpButtons()

    End Sub
#End Region

#Region "Buttons Events handling"

    ''' <summary>
    ''' Checking groups the jobs by DeviceTitle at the top level (GroupIndex 0); unchecking removes
    ''' that grouping (GroupIndex -1).
    ''' </summary>
    Private Sub chkGroupByDevice_CheckedChanged(sender As Object, e As EventArgs) Handles chkGroupByDevice.CheckedChanged
        Select Case chkGroupByDevice.Checked
            Case True
                BandedGridViewJobs.Columns("DeviceTitle").GroupIndex = 0
            Case False
                BandedGridViewJobs.Columns("DeviceTitle").GroupIndex = -1

        End Select
    End Sub


    ''' <summary>
    ''' Menu items and command buttons call the same procedures, so each action behaves the same
    ''' whichever control starts it.
    ''' </summary>
    Private Sub ViewJob_Click(sender As Object, e As EventArgs) Handles ViewJob.Click
        procViewJob()
    End Sub
    Private Sub EditJob_Click(sender As Object, e As EventArgs) Handles EditJob.Click
        procEditJob()
    End Sub
    Private Sub ReportsForSelectedJob_Click(sender As Object, e As EventArgs) Handles ReportsForSelectedJob.Click
        procReportsForSelectedJob()
    End Sub

    Private Sub cbtViewJob_Click(sender As Object, e As EventArgs) Handles cbtViewJob.Click
        procViewJob()
    End Sub
    Private Sub cbtEditJob_Click(sender As Object, e As EventArgs) Handles cbtEditJob.Click
        procEditJob()
    End Sub
    Private Sub cbtReportsForSelectedJob_Click(sender As Object, e As EventArgs) Handles cbtReportsForSelectedJob.Click
        procReportsForSelectedJob()
    End Sub

    Private Sub cbtReportsForFilteredJobs_Click(sender As Object, e As EventArgs) Handles cbtReportsForFilteredJobs.Click
        ' Header button 0 is checked and all groups are expanded before the job list is built, so
        ' jobs inside collapsed device groups are counted among the view's rows and get passed on.
        gboxX.CustomHeaderButtons(0).Properties.Checked = True
        BandedGridViewJobs.ExpandAllGroups()
        procReportsForFilteredJobs()
    End Sub
    ''' <summary>
    ''' Expanding first ensures that jobs inside collapsed device groups are included among the
    ''' filtered jobs passed to the log reports window.
    ''' </summary>
    Private Sub cbtLastReportForFilteredJobs_Click(sender As Object, e As EventArgs) Handles cbtLastReportForFilteredJobs.Click
        gboxX.CustomHeaderButtons(0).Properties.Checked = True
        BandedGridViewJobs.ExpandAllGroups()
        procLastReportForFilteredJobs()
    End Sub

    Private Sub cbtLastReportNotPassed_Click(sender As Object, e As EventArgs) Handles cbtLastReportNotPassed.Click
        gboxX.CustomHeaderButtons(0).Properties.Checked = True
        BandedGridViewJobs.ExpandAllGroups()
        procLastReportNotPassedForFilteredJobs()
    End Sub
    Private Sub cbtShowInReminder_Click(sender As Object, e As EventArgs) Handles cbtShowInReminder.Click
        gboxX.CustomHeaderButtons(0).Properties.Checked = True
        BandedGridViewJobs.ExpandAllGroups()
        procShowInReminder()
    End Sub
    ''' <summary>
    ''' Builds a full clsMAJob for each job shown in the grid. Each is loaded again by ItemStamp
    ''' through the vessel's two connection strings, so the report uses current database data rather
    ''' than the grid's list objects.
    ''' </summary>
    Private Sub cbtPrintReport_Click(sender As Object, e As EventArgs) Handles cbtPrintReport.Click

        Dim JobList As New ArrayList
        Dim i As Integer

        gboxX.CustomHeaderButtons(0).Properties.Checked = True
        BandedGridViewJobs.ExpandAllGroups()
        Dim Report As repMegatestReport


        For i = 0 To BandedGridViewJobs.RowCount - 1
            Dim idx As Int32 = BandedGridViewJobs.GetDataSourceRowIndex(CInt(i))
            If idx >= 0 Then JobList.Add(New clsMAJob((TryCast(BandedGridViewJobs.DataSource, clsMAJobList))(idx).ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True))
        Next

        ' The report also receives the current user's signature from frmZALVINIA.ZALVINIA.User.
        Report = New repMegatestReport(Vessel, JobList, frmZALVINIA.ZALVINIA.User.UserSignature)

        ' The ribbon preview lets the user print or export the report from there.
        Dim pt As New DevExpress.XtraReports.UI.ReportPrintTool(Report, False)
        pt.ShowRibbonPreview()

    End Sub
    ''' <summary>
    ''' Same as cbtPrintReport_Click except for the final True argument passed to repMegatestReport.
    ''' </summary>
    Private Sub cbtPrintChecklist_Click(sender As Object, e As EventArgs) Handles cbtPrintChecklist.Click

        Dim JobList As New ArrayList
        Dim i As Integer

        gboxX.CustomHeaderButtons(0).Properties.Checked = True
        BandedGridViewJobs.ExpandAllGroups()
        Dim Report As repMegatestReport


        For i = 0 To BandedGridViewJobs.RowCount - 1
            Dim idx As Int32 = BandedGridViewJobs.GetDataSourceRowIndex(CInt(i))
            If idx >= 0 Then JobList.Add(New clsMAJob((TryCast(BandedGridViewJobs.DataSource, clsMAJobList))(idx).ItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True))
        Next

        Report = New repMegatestReport(Vessel, JobList, frmZALVINIA.ZALVINIA.User.UserSignature, True)

        Dim pt As New DevExpress.XtraReports.UI.ReportPrintTool(Report, False)
        pt.ShowRibbonPreview()

    End Sub

    ''' <summary>
    ''' This report is built only from the vessel and the user signature, so it ignores the grid's
    ''' filter and grouping.
    ''' </summary>
    Private Sub cbtPrintTestMetods_Click(sender As Object, e As EventArgs) Handles cbtPrintTestMetods.Click

        Dim Report As repMegatestTestMetod
        Report = New repMegatestTestMetod(Vessel, frmZALVINIA.ZALVINIA.User.UserSignature)


        Dim pt As New DevExpress.XtraReports.UI.ReportPrintTool(Report, False)
        pt.ShowRibbonPreview()

    End Sub
#End Region

#Region "Groupboxes buttons - expand / collapse / help"
    ''' <summary>
    ''' Header button 0 acts as an expand/collapse toggle: checked expands all groups and unchecked
    ''' collapses them. The filtered-job handlers set it to checked, so the toggle matches the
    ''' expanded state they force.
    ''' </summary>
    Private Sub gboxX_CustomButtonChecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonChecked
        Dim idx As Integer = e.Button.Properties.VisibleIndex
        Select Case idx
            Case 0
                BandedGridViewJobs.ExpandAllGroups()
        End Select

    End Sub

    Private Sub gboxX_CustomButtonUnchecked(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonUnchecked
        Dim idx As Integer = e.Button.Properties.VisibleIndex
        Select Case idx
            Case 0
                BandedGridViewJobs.CollapseAllGroups()
        End Select

    End Sub
    ''' <summary>
    ''' Header button at visible index 1 opens this form's help. The page is picked by
    ''' HelpFilesViewer, HelpFilesLocation and HelpLanguage; a language other than English or Polish
    ''' selects no page.
    ''' </summary>
    Private Sub gboxX_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles gboxX.CustomButtonClick
        Dim idx As Integer = e.Button.Properties.VisibleIndex
        Dim Help As frmHelp

        Dim HelpFileName As String

        Dim HelpLanguage As String
        Dim HelpFileLocation As String

        Select Case idx
            Case 1
                Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
                    Case "Help viewer"
                        ' The help window goes through ManageFrame like the other windows, so the
                        ' limit of one open instance applies to it as well.
                        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                            Help = New frmHelp
                            Help.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                            Help.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                            HelpFileLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Select Case HelpFileLocation
                                Case "On-line"
                                    ' Online help falls back to the local server when the internet
                                    ' test fails. The web browser branch below makes no such test.
                                    If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                        Help.HelpFilesLocation = "Local server"
                                    Else
                                        Help.HelpFilesLocation = "On-line"
                                    End If
                                    HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                    Select Case HelpLanguage
                                        Case "English"
                                            Help.HelpFile = "9500_MegatestReport.html"
                                        Case "Polish"
                                            Help.HelpFile = "9500_MegatestReportPOL.html"
                                    End Select

                                Case "Local server"
                                    Help.HelpFilesLocation = "Local server"

                                    HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                    Select Case HelpLanguage
                                        Case "English"
                                            Help.HelpFile = "9500_MegatestReport.html"
                                        Case "Polish"
                                            Help.HelpFile = "9500_MegatestReportPOL.html"
                                    End Select
                            End Select

                            Help.Show()
                        Else
                            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Web browser"
                        HelpFileLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation

                        Select Case HelpFileLocation
                            Case "On-line"
                                HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case HelpLanguage
                                    Case "English"
                                        ' The browser opens the page built from the online help
                                        ' directory; in the local server branch, the local
                                        ' directory is joined to the file name without adding a
                                        ' separator.
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9500_MegatestReport.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9500_MegatestReportPOL.html")
                                End Select

                            Case "Local server"
                                HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                                Select Case HelpLanguage
                                    Case "English"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9500_MegatestReport.html")
                                    Case "Polish"
                                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9500_MegatestReportPOL.html")
                                End Select

                        End Select
                End Select

        End Select
    End Sub
#End Region

End Class
