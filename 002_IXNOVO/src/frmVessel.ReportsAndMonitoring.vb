' Partial class of the vessel form that handles the report and monitoring menus and the monitoring
' grid. Menu handlers pass the vessel's item stamp, connection string or whole Vessel object to
' report dialogs and wait for them to close, except for the calendar and far-changes log, which
' open as owned, non-modal windows. The monitoring grid reads its rows from MonitoringDailyReport
' by data source index, and edits in the grid are written back to the item whose stamp is held in
' flagSelectedMonitoringItemStamp. The undelete, export and convert commands rebuild or copy the
' current DailyReport and keep the engineering report records in step with it. While
' flagLoadingData is True, grid and combo events skip all work, so loaders must set it around bulk
' updates.
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraVerticalGrid.Rows
Imports VB = Microsoft.VisualBasic
Imports IXNOVO.Constants.General
Imports IXNOVO.Styles
Imports IXNOVO.modGeneralProcedures
Imports DevExpress.XtraSplashScreen
Imports OpenPop
Imports OpenPop.Mime
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler.Xml

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    Private flagBottomLine As Integer = 10

    'GUI options'
    Private flagMonitoringExpanded As Boolean = False

    ''' <summary>
    ''' Public flags shared with the rest of the form; flagLoadingData in particular stops the
    ''' cell-value and CII-year handlers from reacting while data is being filled in.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagLoadingData As Boolean = False
    Public flagIsDREditied As Boolean = False
    Public flagIsDRLoaded As Boolean = False
    Public flagIsDRHeaderSelected As Boolean = False
    Public flagIsDRItemSelected As Boolean = False
    Public flagIsDRReadyToSync As Boolean = False
    ''' <summary>
    ''' Starts with an empty path collection until the vessel is loaded; its ItemStamp, IMO number
    ''' and connection string feed every report dialog opened below.
    ''' </summary>
    Public Vessel As New clsVessel(New clsVesselPathCollection)
    ''' <summary>
    ''' Backing list for the monitoring grid; grid handlers turn row handles into list indices with
    ''' GetDataSourceRowIndex, so indices into this list must match the grid's data source order.
    ''' </summary>
    Public MonitoringDailyReport As New clsDRMonitoringList
    Private tempWaitFormManager As New DevExpress.XtraSplashScreen.SplashScreenManager
    ''' <summary>
    ''' Both bounds start at the moment the form is created, giving an empty range until something
    ''' else sets them.
    ''' </summary>
    Public datInitialDateTime As DateTime = DateTime.Now
    Public datFinalDateTime As DateTime = DateTime.Now

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub mnuOilsOperations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOilsOperations.Click

        Dim IsFrameOpened As Boolean

        ' ManageFrame returns whether another window under this key may open; the key joins the
        ' vessel IMO number with "OilsOperations", so each vessel counts its own windows.
        IsFrameOpened = frmZALVINIA.ZALVINIA.ManageFrame("Open", Me.Vessel.VesselIMONo + "OilsOperations", 1, "View")

        ' For the first open instance with no saved selection, a blank "dbgOperations" entry is
        ' seeded so the operations form always finds a key for its grid.
        If frmZALVINIA.ZALVINIA.Frames(Me.Vessel.VesselIMONo + "OilsOperations").OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames(Me.Vessel.VesselIMONo + "OilsOperations").ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames(Me.Vessel.VesselIMONo + "OilsOperations").ItemSelectedKeys.Add("dbgOperations", New modCls.clsItemSelectedKey("dbgOperations", "", False))
            End If
        End If

        If IsFrameOpened = True Then
            With New frmOilsOperations
                .flgVesselItemStamp = Me.Vessel.ItemStamp
                .ShowDialog()
            End With
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub mnuEngineeringReport_Click(sender As Object, e As EventArgs) Handles mnuEngineeringReport.Click

        With New dlgDREngineeringReport
            .flgVesselItemStamp = Vessel.ItemStamp
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        Dim tmpfrmHelp As frmHelp

        ' HelpFilesViewer chooses between the built-in help form and the system browser; any other
        ' value opens nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    tmpfrmHelp = New frmHelp
                    tmpfrmHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    tmpfrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Only the built-in viewer falls back to the local server when there
                            ' is no internet connection; the browser branch below does not test
                            ' the connection.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then  'No Internet connection'
                                tmpfrmHelp.HelpFilesLocation = "Local server"
                            Else
                                tmpfrmHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish pick a page; any other language leaves
                            ' HelpFile unset before the form is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    tmpfrmHelp.HelpFile = "3100_DailyReportMenu.html"
                                Case "Polish"
                                    tmpfrmHelp.HelpFile = "3100_DailyReportMenuPOL.html"
                            End Select
                        Case "Local server"
                            tmpfrmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    tmpfrmHelp.HelpFile = "3100_DailyReportMenu.html"
                                Case "Polish"
                                    tmpfrmHelp.HelpFile = "3100_DailyReportMenuPOL.html"
                            End Select
                    End Select

                    tmpfrmHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/3100_DailyReportMenu.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/3100_DailyReportMenuPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3100_DailyReportMenu.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3100_DailyReportMenuPOL.html")
                        End Select
                End Select
        End Select


    End Sub

    Private Sub mnuOperatingReport_Click(sender As Object, e As EventArgs) Handles mnuOperatingReport.Click

        With New dlgDROperatingReport
            .flgVesselItemStamp = Vessel.ItemStamp
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub mnuUndeleteDR_Click(sender As Object, e As EventArgs) Handles mnuUndeleteDR.Click

        Dim tmpitemstamp As String

        If XtraMessageBox.Show("Undelete Daily Report ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            ' The stamp is saved first because DailyReport is replaced by a freshly loaded object
            ' further down.
            tmpitemstamp = DailyReport.DRHeader.ItemStamp

            ' The controls are copied to an array, the panel is cleared and only then each one is
            ' disposed, so no control is disposed while it is still in the collection being
            ' walked.
            Dim oDRControls(scrolDailyReport.Controls.Count - 1) As Control
            scrolDailyReport.Controls.CopyTo(oDRControls, 0)
            scrolDailyReport.Controls.Clear() 'Clear source data'
            For Each oDRControl As Control In oDRControls
                oDRControl.Dispose()
            Next
            DailyReport.DRHeader.IsDeleted = False 'Unset IsDeleted flag on DR object'
            DailyReport.UnDelete() 'Undelete DR object in database'

            ' The report is reloaded from the database under the saved stamp, so the form shows
            ' the stored state and not the object just edited.
            DailyReport = New clsDR(tmpitemstamp, Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString, regvalDRDisplayDeletedDR, False) 'Reload DR object'


            'Versio4'
            If Vessel.VesselStatus.DBMainVersion >= 4 Then

                'Create Engineering Report object'
                Dim tmpEngineeringReportHeader As New cls_EngineeringReportReportItem(DailyReport)

                'Undelete DR object in eng. database'
                tmpEngineeringReportHeader.UpdateUnDelete(False, "")

                ' With database version 4 or above, the engineering report header and each of its
                ' detail items are undeleted too, keeping the engineering data in step with the
                ' daily report.
                For ii = 0 To DailyReport.DRItems.DRItemsCollection.Count - 1
                    Dim tmpEngineeringReportDetailItem As New cls_EngineeringReportDetailItem(DailyReport.DRItems.DRItemsCollection.ElementAt(ii).Value, DailyReport.DRHeader.Status)
                    tmpEngineeringReportDetailItem.UpdateUnDelete(False, "")
                Next

            End If

            ' Refreshes the main data first and then the CII figures for the year currently chosen
            ' in the combo.
            procRefreshData(True)
            procRefreshCIIData(flagCIIYear)

        End If

    End Sub

    Private Sub mnuCalendarNew_Click(sender As Object, e As EventArgs) Handles mnuCalendarNew.Click

        Dim OldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' The calendar is owned by this form and shown non-modally, so it stays above this form
        ' and closes along with it.
        Dim tmpfrmCalendar As New frmDRCalendar(Vessel.DatabaseConnectionString, Vessel.ItemStamp)
        AddOwnedForm(tmpfrmCalendar)
        tmpfrmCalendar.Show()

        Cursor.Current = OldCursor

    End Sub

    Private Sub mnuGraphReports_Click(sender As Object, e As EventArgs) Handles mnuGraphReports.Click

        Dim OldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Modal dialogs are disposed right after ShowDialog returns; the wait cursor stays until
        ' then.
        With New dlgDRGraphReport
            .flgVesselItemStamp = Vessel.ItemStamp
            .ShowDialog()
            .Dispose()
        End With

        Cursor.Current = OldCursor

    End Sub


    Private Sub mnuMRVReport_Click(sender As Object, e As EventArgs) Handles mnuMRVReport.Click

        Dim OldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim tempD As New dlgMRVReport(Me.Vessel)
        tempD.ShowDialog()
        tempD.Dispose()

        Cursor.Current = OldCursor

    End Sub

    Private Sub mnuETSReport_Click(sender As Object, e As EventArgs) Handles mnuETSReport.Click

        Dim OldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim tempD As New dlgETSReport(Me.Vessel)
        tempD.ShowDialog()
        tempD.Dispose()

        Cursor.Current = OldCursor

    End Sub

    Private Sub mnuFarChangesLog_Click(sender As Object, e As EventArgs) Handles mnuFarChangesLog.Click

        Dim OldCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Owned, non-modal log window; it gets the stamp and the connection string before Show so
        ' it can load data while opening.
        Dim tmpdlgLog As New dlgDRFarChanges
        AddOwnedForm(tmpdlgLog)
        tmpdlgLog.flgVesselItemStamp = Me.Vessel.ItemStamp
        tmpdlgLog.ConnectionString = Me.Vessel.DatabaseConnectionString

        tmpdlgLog.Show()

        Cursor.Current = OldCursor

    End Sub

    Private Sub mnuOptimizer_Click(sender As Object, e As EventArgs) Handles mnuOptimizer.Click

        Dim tmdlgOptimizerSelectDraft As New dlgOptimizerSelectDraft(Vessel.DatabaseConnectionString, Vessel.ItemStamp)
        tmdlgOptimizerSelectDraft.ShowDialog()
        tmdlgOptimizerSelectDraft.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the new check value to the first monitoring item whose stamp matches the focused row,
    ''' so the list reflects the grid without a rebind.
    ''' </summary>
    Private Sub BandedGridViewMonitoring_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles BandedGridViewMonitoring.CellValueChanged

        If flagLoadingData = False Then

            For ii As Integer = 0 To MonitoringDailyReport.Count - 1
                If MonitoringDailyReport.Item(ii).ItemStamp = flagSelectedMonitoringItemStamp Then
                    MonitoringDailyReport.Item(ii).MonitoringSolved = e.Value
                    Exit For
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Performs the same write-back while the value is still being edited, so the list already
    ''' holds the new value before the edit is committed.
    ''' </summary>
    Private Sub BandedGridViewMonitoring_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles BandedGridViewMonitoring.CellValueChanging

        If flagLoadingData = False Then

            For ii As Integer = 0 To MonitoringDailyReport.Count - 1
                If MonitoringDailyReport.Item(ii).ItemStamp = flagSelectedMonitoringItemStamp Then
                    MonitoringDailyReport.Item(ii).MonitoringSolved = e.Value
                    Exit For
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Editor rules for the "MonitoringSolved" column: calendar events ("E") and "I" rows get a
    ''' bare read-only RepositoryItem in place of the check box, and "M" rows keep their check
    ''' editor, which is editable only when the user's Position equals the item's
    ''' MonitoringIncharged or is "Administrator". Any other type leaves the editor as it is.
    ''' </summary>
    Private Sub BandedGridViewMonitoring_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles BandedGridViewMonitoring.CustomRowCellEdit

        If e.Column.FieldName = "MonitoringSolved" AndAlso BandedGridViewMonitoring.IsDataRow(e.RowHandle) Then

            ' The row handle is turned into a list index because sorting or grouping makes handles
            ' differ from positions in MonitoringDailyReport.
            Dim tmp_obj As clsDRMonitoring = MonitoringDailyReport.Item(BandedGridViewMonitoring.GetDataSourceRowIndex(e.RowHandle))

            Dim tmp_repositoryitem As New DevExpress.XtraEditors.Repository.RepositoryItem

            Select Case tmp_obj.MonitoringType
                Case "E" 'Calendar Event'
                    e.RepositoryItem = tmp_repositoryitem
                    e.RepositoryItem.ReadOnly = True
                Case "M"
                    If frmZALVINIA.ZALVINIA.User.Position = tmp_obj.MonitoringIncharged Or frmZALVINIA.ZALVINIA.User.Position = "Administrator" Then 'Allow Edit'
                        CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit).ReadOnly = False
                    Else 'Disable Edit'
                        CType(e.RepositoryItem, DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit).ReadOnly = True
                    End If
                Case "I"
                    e.RepositoryItem = tmp_repositoryitem
                    e.RepositoryItem.ReadOnly = True
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Fills three unbound columns from the list row: an image from IMLTV by type, a sort key and
    ''' an element label.
    ''' </summary>
    Private Sub BandedGridViewMonitoring_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles BandedGridViewMonitoring.CustomUnboundColumnData

        Dim tmp_obj As clsDRMonitoring = MonitoringDailyReport.Item(e.ListSourceRowIndex)

        If e.Column.FieldName = "mycolMonitoringPicture" And e.IsGetData = True Then
            Select Case tmp_obj.MonitoringType
                Case "E"
                    e.Value = IMLTV.Images.Item(10)
                Case "M"
                    e.Value = IMLTV.Images.Item(11)
                Case "I"
                    e.Value = IMLTV.Images.Item(12)
            End Select
        End If

        ' The letters A, B and C make a sort on this column order rows as events, then "M" rows,
        ' then "I" rows.
        If e.Column.FieldName = "mycolMonitoringSort" And e.IsGetData = True Then
            Select Case tmp_obj.MonitoringType
                Case "E"
                    e.Value = "A"
                Case "M"
                    e.Value = "B"
                Case "I"
                    e.Value = "C"
            End Select
        End If

        ' Element number 0 marks the report header; for example, 3 shows as "Element 3".
        If e.Column.FieldName = "mycolElementNumber" And e.IsGetData = True Then
            If tmp_obj.DRElementNumber = 0 Then
                e.Value = "Header"
            Else
                e.Value = "Element " & tmp_obj.DRElementNumber.ToString
            End If
        End If

    End Sub

    Private Sub BandedGridViewMonitoring_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles BandedGridViewMonitoring.FocusedRowChanged

        ' Integer.MinValue is the grid's invalid row handle, meaning nothing is focused, so the
        ' selection is cleared; if the lookup throws, the previous stamp is kept.
        If BandedGridViewMonitoring.FocusedRowHandle <> Integer.MinValue Then
            Try
                flagSelectedMonitoringItemStamp = MonitoringDailyReport.Item(BandedGridViewMonitoring.GetFocusedDataSourceRowIndex).ItemStamp
            Catch ex As Exception

            End Try
        Else
            flagSelectedMonitoringItemStamp = ""
        End If

    End Sub

    ''' <summary>
    ''' Clicking a monitoring row scrolls the daily report panel to the matching control and
    ''' remembers it in flagVScroll, stopping at the first match.
    ''' </summary>
    Private Sub BandedGridViewMonitoring_RowClick(sender As Object, e As RowClickEventArgs) Handles BandedGridViewMonitoring.RowClick

        flagSelectedMonitoringItemStamp = MonitoringDailyReport.Item(BandedGridViewMonitoring.GetFocusedDataSourceRowIndex).ItemStamp

        Dim tmp_DRElementNumber As Integer = MonitoringDailyReport.Item(BandedGridViewMonitoring.GetFocusedDataSourceRowIndex).DRElementNumber
        Dim tmp_control As Windows.Forms.Control

        Select Case tmp_DRElementNumber
            Case 0 'Header'
                For Each tmp_control In scrolDailyReport.Controls
                    ' The header control is found by its Tag "DR" and item controls by "DRI"; an
                    ' item matches when its DRItemQueue equals the row's element number.
                    If tmp_control.Tag Is "DR" Then
                        scrolDailyReport.ScrollControlIntoView(CType(tmp_control, ctrlDRHeader))
                        flagVScroll = CType(tmp_control, ctrlDRHeader)
                        Exit Sub
                    End If
                Next
            Case Else
                For Each tmp_control In scrolDailyReport.Controls
                    If tmp_control.Tag Is "DRI" Then
                        If CType(tmp_control, ctrlDRItem).DRItemQueue = MonitoringDailyReport.Item(BandedGridViewMonitoring.GetFocusedDataSourceRowIndex).DRElementNumber Then
                            scrolDailyReport.ScrollControlIntoView(CType(tmp_control, ctrlDRItem))
                            flagVScroll = CType(tmp_control, ctrlDRItem)
                            Exit Sub
                        End If
                    End If
                Next
        End Select

    End Sub

    Private Sub sbaritemMonitoring_Click(sender As Object, e As EventArgs) Handles sbaritemMonitoring.Click

        ' Collapsing only hides the monitoring panel, while expanding reloads the monitoring data
        ' before the panel is shown, so it never displays stale rows.
        Select Case flagMonitoringExpanded
            Case True
                splitDailyReport.PanelVisibility = SplitPanelVisibility.Panel1
                flagMonitoringExpanded = False
            Case False
                GetMonitoringData(True, True)
                splitDailyReport.PanelVisibility = SplitPanelVisibility.Both
                flagMonitoringExpanded = True
        End Select


    End Sub

    Private Sub BandedGridViewMonitoring_RowCountChanged(sender As Object, e As EventArgs) Handles BandedGridViewMonitoring.RowCountChanged

        ' Sizes the monitoring panel to the row count: up to 4 rows gives 147, 5 to 10 rows gives
        ' 59 plus 22 per row (5 rows gives 169, 10 gives 279), and more rows stay at 279 and
        ' scroll. The formula gives 147 at 4 rows, so the steps join without a jump.
        If MonitoringDailyReport.Count <= 4 Then
            splitDailyReport.SplitterPosition = 147
        ElseIf MonitoringDailyReport.Count <= 10 Then
            splitDailyReport.SplitterPosition = 59 + (MonitoringDailyReport.Count * 22)
        Else
            splitDailyReport.SplitterPosition = 279
        End If

    End Sub

    Private Sub mnuExportDailyReport_Click(sender As Object, e As EventArgs) Handles mnuExportDailyReport.Click

        If XtraMessageBox.Show("Export selected Daily Report ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            Try

                ' A separate copy of the current report is loaded from the database under the same
                ' stamp and exported as new, leaving the on-screen object untouched; any exception
                ' shows the failure message.
                Dim tmpDailyReportClone As New clsDR(DailyReport.DRHeader.ItemStamp, DailyReport.VesselPrefix, DailyReport.IsTimetableVessel, DailyReport.ConnectionString, True, True)

                tmpDailyReportClone.ExportAsNew()
                XtraMessageBox.Show("Selected Daily Report succesfully exported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                XtraMessageBox.Show("Selected Daily Report not succesfully exported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub


    Private Sub mnuConvertDailyReport_Click(sender As Object, e As EventArgs) Handles mnuConvertDailyReport.Click

        Dim tmpcounter1 As Integer = 0
        Dim tmpcounter2 As Integer = 0
        Dim tmpcounter3 As Integer = 0

        Dim objengineeringreport As cls_EngineeringReportReportItem

        Dim objengineeringreportitem As cls_EngineeringReportDetailItem

        ' Copies the current report into the engineering report tables, header first and then each
        ' item, counting each step that returns 1.
        Dim tmpDailyReportClone As New clsDR(DailyReport.DRHeader.ItemStamp, DailyReport.VesselPrefix, DailyReport.IsTimetableVessel, DailyReport.ConnectionString, True, True)

        objengineeringreport = New cls_EngineeringReportReportItem(tmpDailyReportClone)

        ' When UpdateNew does not return 1, the header is sent again through UpdateEdit if the
        ' report is live or UpdateDelete if it is deleted; only a result of 1 counts.
        Select Case objengineeringreport.UpdateNew(False, "")
            Case 1
                tmpcounter1 = 1
            Case Else

                If tmpDailyReportClone.IsDeleted = False Then
                    Select Case objengineeringreport.UpdateEdit(False, "")
                        Case 1
                            tmpcounter1 = 1
                    End Select
                Else
                    Select Case objengineeringreport.UpdateDelete(False, "")
                        Case 1
                            tmpcounter1 = 1
                    End Select
                End If

        End Select

        For tmpcounter3 = 0 To tmpDailyReportClone.DRItems.DRItemsCollection.Count - 1

            objengineeringreportitem = New cls_EngineeringReportDetailItem(tmpDailyReportClone.DRItems.DRItemsCollection.ElementAt(tmpcounter3).Value, tmpDailyReportClone.DRHeader.Status)


            ' Each item follows the same order as the header: UpdateNew first, then UpdateEdit or
            ' UpdateDelete depending on the item's own IsDeleted flag.
            Select Case objengineeringreportitem.UpdateNew(False, "")
                Case 1
                    tmpcounter2 = tmpcounter2 + 1
                Case Else
                    If tmpDailyReportClone.DRItems.DRItemsCollection.ElementAt(tmpcounter3).Value.IsDeleted = False Then
                        Select Case objengineeringreportitem.UpdateEdit(False, "")
                            Case 1
                                tmpcounter2 = tmpcounter2 + 1
                        End Select
                    Else
                        Select Case objengineeringreportitem.UpdateDelete(False, "")
                            Case 1
                                tmpcounter2 = tmpcounter2 + 1
                        End Select
                    End If
            End Select

        Next

        ' After the loop, tmpcounter3 equals the item count, so success needs the header plus
        ' every item: with 3 items, 1 + 3 must equal 3 + 1. With no items, the header alone must
        ' succeed.
        If tmpcounter2 + tmpcounter1 = tmpcounter3 + 1 Then
            XtraMessageBox.Show("Converted succesfully.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("NOT converted succesfully.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub


    Private Sub cmbCIIYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCIIYear.SelectedIndexChanged

        ' The chosen year is stored in flagCIIYear so later refreshes, such as the one after an
        ' undelete, use the same year.
        If flagLoadingData = False Then
            flagCIIYear = cmbCIIYear.EditValue
            procRefreshCIIData(flagCIIYear)
        End If

    End Sub

    Private Sub cbtCIISymulation_Click(sender As Object, e As EventArgs) Handles cbtCIISymulation.Click

        ' The simulation dialog gets the whole vessel object and this form as owner, and is
        ' disposed once it closes.
        With New dlgCIISimulation(Me.Vessel)
            .ShowDialog(owner:=Me)
            .Dispose()
        End With

    End Sub

End Class
