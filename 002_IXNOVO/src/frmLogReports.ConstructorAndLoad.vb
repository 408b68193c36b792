' Builds the log report window for a vessel's jobs and prepares it for display. The constructor
' builds the report item list from the job list, hides grid columns according to the OpenMode
' string, and disables the search and filter controls. Load then rescales fonts on screens that
' are not 96 DPI, fills the form through procGetData and procSetUpButtons, and in "LogReports"
' mode restores saved filters and runs the all-criteria search. The wait form shown in the
' constructor is closed only at the end of Load, and flagLoadingData stays True for that whole
' span. On close, the owning dialog may be refreshed, filter defaults may be saved, and the
' window's frame entry is released.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmLogReports
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' flagLoadingData is set before InitializeComponent and cleared only as the last step of Load,
    ''' so it spans both designer setup and the first data fill. OpenMode is matched as an exact,
    ''' case-sensitive string both here and later in Load and FormClosed.
    ''' </summary>
    Sub New(ByRef relVessel As clsVessel, JobsList As ArrayList, LastReportOnly As Boolean, NotPassedOnly As Boolean, OpenMode As String)
        flagLoadingData = True
        InitializeComponent()
        GetFormSize(Me, False)
        flagCanClose = True
        ' The wait form opened here stays up through the rest of construction and the whole of
        ' Load, and frmLogReports_Load closes it.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))
        Vessel = relVessel
        ' The caption text is the same for every OpenMode; only the vessel name changes.
        Me.Text = Vessel.VesselName + " - job last report for selected jobs"
        ' The report list is built once, from the caller's JobsList, filtered by NotPassedOnly and
        ' tied to this vessel; the grid data comes from this list.
        JobReportsList = New clsMALogReportItemList(JobsList, True, NotPassedOnly, Vessel)
        ' The mode is stored so that Load can decide whether to restore registry filters, and
        ' FormClosed can decide whether to refresh the owning job dialog.
        flagOpenFrom = OpenMode
        ' Column visibility per mode: AutomationReport and MegatestReport hide details and both
        ' confirmation columns; LogReports, ComponentsManager and JobSingle hide only the
        ' component title; WorkOrder hides the component title and the confirmation columns. An
        ' OpenMode that matches no case leaves every column visible.
        Select Case OpenMode
            Case "AutomationReport"
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False
            Case "MegatestReport"
                colDetails.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False
            Case "LogReports"
                colComponentTitle.Visible = False
            Case "ComponentsManager"
                colComponentTitle.Visible = False
            Case "JobSingle"
                colComponentTitle.Visible = False
            Case "WorkOrder"
                colComponentTitle.Visible = False
                colLogConfirmName.Visible = False
                colLogConfirmPosition.Visible = False
        End Select
        ' These panels and filter commands start disabled in every OpenMode, after the column
        ' choices above have been made.
        PanelControlJobsComponents.Enabled = False
        PanelControlDates.Enabled = False
        cmbSelectedDevice.Enabled = False
        cbtSearchByDevice.Enabled = False
        PanelControlResults.Enabled = False
        PanelControlUsers.Enabled = False
        PanelControlPositions.Enabled = False
        cbtClearAllReports.Enabled = False
        cbtShowAllReports.Enabled = False
        cbtSearchByAll.Enabled = False
        chkSaveAsDefault.Enabled = False
    End Sub
    ''' <summary>
    ''' The main frmZALVINIA window is repainted each time this form loses activation.
    ''' </summary>
    Private Sub frmLogReports_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Runs only when FormClosing did not cancel the close. It refreshes the owner, optionally
    ''' saves filters, stores the window size and then releases the frame entry, in that order.
    ''' </summary>
    Private Sub frmLogReports_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' In JobSingle mode the Owner must be a dlgJobNewEdit. Any other owner type makes CType
        ' throw, and a missing owner makes the RefreshData call fail on Nothing.
        If flagOpenFrom = "JobSingle" Then
            CType(Me.Owner, dlgJobNewEdit).RefreshData()
        End If

        ' Filter defaults are written only when the user ticked the checkbox; otherwise whatever
        ' was saved earlier is kept.
        If chkSaveAsDefault.Checked = True Then
            procRegistrySave()
        End If
        SaveFormSize(Me, Nothing)
        ' The frame key is "LOGREP" joined with the vessel's ItemStamp, so it must match the key
        ' used when this window was registered for the same vessel.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOGREP" + Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmLogReports_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The close is refused while any window owned by this form is still open, so FormClosed
        ' and its save steps do not run until those child windows are closed.
        If OwnedForms.Count <> 0 Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Creates a Graphics object only to read the screen DPI, rescales fonts if needed, restores
    ''' the form size, sets the filter defaults and loads the data. The wait form is closed at the
    ''' end.
    ''' </summary>
    Private Sub frmLogReports_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim g As System.Drawing.Graphics = Me.CreateGraphics()
        Dim f As Font
        ' Only horizontal DPI is checked, and nothing is scaled at exactly 96. Most sizes are
        ' multiplied by 100/DpiX, so a 9 pt font at 120 DPI becomes 9*100/120 = 7.5 pt, and at 144
        ' DPI it becomes 6.25 pt.
        If g.DpiX <> 96 Then
            f = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / g.DpiX))
            Me.Font = f
            ' The popup menu alone uses 96/DpiX rather than 100/DpiX, so at 120 DPI a 9 pt menu
            ' font becomes 9*96/120 = 7.2 pt, slightly smaller than the 7.5 pt the other controls
            ' get.
            f = New Font(Me.popmnuJobReports.Font.FontFamily, (Me.popmnuJobReports.Font.Size * 96 / g.DpiX))
            Me.popmnuJobReports.Font = f
            f = New Font(Me.gboxCommands.Font.FontFamily, (Me.gboxCommands.Font.Size * 100 / g.DpiX))
            Me.gboxCommands.Font = f
            f = New Font(Me.gboxJobReports.Font.FontFamily, (Me.gboxJobReports.Font.Size * 100 / g.DpiX))
            Me.gboxJobReports.Font = f
            f = New Font(Me.gboxSearch.Font.FontFamily, (Me.gboxSearch.Font.Size * 100 / g.DpiX))
            Me.gboxSearch.Font = f
            f = New Font(Me.cbtEdit.Font.FontFamily, (Me.cbtEdit.Font.Size * 100 / g.DpiX))
            Me.cbtEdit.Font = f
            f = New Font(Me.cbtView.Font.FontFamily, (Me.cbtView.Font.Size * 100 / g.DpiX))
            Me.cbtView.Font = f
            f = New Font(Me.cbtDelete.Font.FontFamily, (Me.cbtDelete.Font.Size * 100 / g.DpiX))
            Me.cbtDelete.Font = f
            f = New Font(Me.cbtPrint.Font.FontFamily, (Me.cbtPrint.Font.Size * 100 / g.DpiX))
            Me.cbtPrint.Font = f
            f = New Font(Me.cbtSearchByJob.Font.FontFamily, (Me.cbtSearchByJob.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByJob.Font = f
            f = New Font(Me.cbtSearchByCriticalEquipment.Font.FontFamily, (Me.cbtSearchByCriticalEquipment.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByCriticalEquipment.Font = f
            f = New Font(Me.cbtSearchByComponent.Font.FontFamily, (Me.cbtSearchByComponent.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByComponent.Font = f
            f = New Font(Me.cbtSearchByDate.Font.FontFamily, (Me.cbtSearchByDate.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByDate.Font = f
            f = New Font(Me.cbtResetDates.Font.FontFamily, (Me.cbtResetDates.Font.Size * 100 / g.DpiX))
            Me.cbtResetDates.Font = f
            f = New Font(Me.cbtSearchByDevice.Font.FontFamily, (Me.cbtSearchByDevice.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByDevice.Font = f
            f = New Font(Me.cbtSearchByAutomation.Font.FontFamily, (Me.cbtSearchByAutomation.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByAutomation.Font = f
            f = New Font(Me.cbtSearchByUser.Font.FontFamily, (Me.cbtSearchByUser.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByUser.Font = f
            f = New Font(Me.cbtSearchByPosition.Font.FontFamily, (Me.cbtSearchByPosition.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByPosition.Font = f
            f = New Font(Me.cbtClearAllReports.Font.FontFamily, (Me.cbtClearAllReports.Font.Size * 100 / g.DpiX))
            Me.cbtClearAllReports.Font = f
            f = New Font(Me.cbtShowAllReports.Font.FontFamily, (Me.cbtShowAllReports.Font.Size * 100 / g.DpiX))
            Me.cbtShowAllReports.Font = f
            f = New Font(Me.cbtSearchByAll.Font.FontFamily, (Me.cbtSearchByAll.Font.Size * 100 / g.DpiX))
            Me.cbtSearchByAll.Font = f
            f = New Font(Me.rbtgroupAutomation.Font.FontFamily, (Me.rbtgroupAutomation.Font.Size * 100 / g.DpiX))
            Me.rbtgroupAutomation.Font = f
            f = New Font(Me.rbtgroupPositions.Font.FontFamily, (Me.rbtgroupPositions.Font.Size * 100 / g.DpiX))
            Me.rbtgroupPositions.Font = f
            f = New Font(Me.rbtgroupUsers.Font.FontFamily, (Me.rbtgroupUsers.Font.Size * 100 / g.DpiX))
            Me.rbtgroupUsers.Font = f
            f = New Font(Me.cmbchkTestResults.Font.FontFamily, (Me.cmbchkTestResults.Font.Size * 100 / g.DpiX))
            Me.cmbchkTestResults.Font = f
            f = New Font(Me.cmbPredefindDateRange.Font.FontFamily, (Me.cmbPredefindDateRange.Font.Size * 100 / g.DpiX))
            Me.cmbPredefindDateRange.Font = f
            f = New Font(Me.cmbchkUsers.Font.FontFamily, (Me.cmbchkUsers.Font.Size * 100 / g.DpiX))
            Me.cmbchkUsers.Font = f
            f = New Font(Me.cmbSelectedPosition.Font.FontFamily, (Me.cmbSelectedPosition.Font.Size * 100 / g.DpiX))
            Me.cmbSelectedPosition.Font = f
            f = New Font(Me.cmbSelectedDevice.Font.FontFamily, (Me.cmbSelectedDevice.Font.Size * 100 / g.DpiX))
            Me.cmbSelectedDevice.Font = f
            f = New Font(Me.txtJobNumber.Font.FontFamily, (Me.txtJobNumber.Font.Size * 100 / g.DpiX))
            Me.txtJobNumber.Font = f
            f = New Font(Me.txtComponentNumber.Font.FontFamily, (Me.txtComponentNumber.Font.Size * 100 / g.DpiX))
            Me.txtComponentNumber.Font = f
            f = New Font(Me.chkCriticalEquipment.Font.FontFamily, (Me.chkCriticalEquipment.Font.Size * 100 / g.DpiX))
            Me.chkCriticalEquipment.Font = f
            f = New Font(Me.chkSaveAsDefault.Font.FontFamily, (Me.chkSaveAsDefault.Font.Size * 100 / g.DpiX))
            Me.chkSaveAsDefault.Font = f
            f = New Font(Me.LabelControl1.Font.FontFamily, (Me.LabelControl1.Font.Size * 100 / g.DpiX))
            Me.LabelControl1.Font = f
            f = New Font(Me.LabelControl2.Font.FontFamily, (Me.LabelControl2.Font.Size * 100 / g.DpiX))
            Me.LabelControl2.Font = f
            f = New Font(Me.LabelControl3.Font.FontFamily, (Me.LabelControl3.Font.Size * 100 / g.DpiX))
            Me.LabelControl3.Font = f
            f = New Font(Me.LabelControl4.Font.FontFamily, (Me.LabelControl4.Font.Size * 100 / g.DpiX))
            Me.LabelControl4.Font = f
            f = New Font(Me.LabelControl5.Font.FontFamily, (Me.LabelControl5.Font.Size * 100 / g.DpiX))
            Me.LabelControl5.Font = f
            f = New Font(Me.LabelControl6.Font.FontFamily, (Me.LabelControl6.Font.Size * 100 / g.DpiX))
            Me.LabelControl6.Font = f

            ' Grid columns keep separate header and cell appearances, so each column's header font
            ' and cell font are rescaled on their own, in addition to the grid's base font.
            f = New Font(gridJobReports.Font.FontFamily, (gridJobReports.Font.Size * 100 / g.DpiX))
            gridJobReports.Font = f
            f = New Font(colJobNumber.AppearanceHeader.Font.FontFamily, (colJobNumber.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colJobNumber.AppearanceHeader.Font = f
            f = New Font(colJobNumber.AppearanceCell.Font.FontFamily, (colJobNumber.AppearanceCell.Font.Size * 100 / g.DpiX))
            colJobNumber.AppearanceCell.Font = f
            f = New Font(colJobTitle.AppearanceHeader.Font.FontFamily, (colJobTitle.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colJobTitle.AppearanceHeader.Font = f
            f = New Font(colJobTitle.AppearanceCell.Font.FontFamily, (colJobTitle.AppearanceCell.Font.Size * 100 / g.DpiX))
            colJobTitle.AppearanceCell.Font = f
            f = New Font(colComponentNumber.AppearanceHeader.Font.FontFamily, (colComponentNumber.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colComponentNumber.AppearanceHeader.Font = f
            f = New Font(colComponentNumber.AppearanceCell.Font.FontFamily, (colComponentNumber.AppearanceCell.Font.Size * 100 / g.DpiX))
            colComponentNumber.AppearanceCell.Font = f
            f = New Font(colComponentTitle.AppearanceHeader.Font.FontFamily, (colComponentTitle.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colComponentTitle.AppearanceHeader.Font = f
            f = New Font(colComponentTitle.AppearanceCell.Font.FontFamily, (colComponentTitle.AppearanceCell.Font.Size * 100 / g.DpiX))
            colComponentTitle.AppearanceCell.Font = f
            f = New Font(colDateTime.AppearanceHeader.Font.FontFamily, (colDateTime.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colDateTime.AppearanceHeader.Font = f
            f = New Font(colDateTime.AppearanceCell.Font.FontFamily, (colDateTime.AppearanceCell.Font.Size * 100 / g.DpiX))
            colDateTime.AppearanceCell.Font = f
            f = New Font(colRunHours.AppearanceHeader.Font.FontFamily, (colRunHours.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colRunHours.AppearanceHeader.Font = f
            f = New Font(colRunHours.AppearanceCell.Font.FontFamily, (colRunHours.AppearanceCell.Font.Size * 100 / g.DpiX))
            colRunHours.AppearanceCell.Font = f
            f = New Font(colDetails.AppearanceHeader.Font.FontFamily, (colDetails.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colDetails.AppearanceHeader.Font = f
            f = New Font(colDetails.AppearanceCell.Font.FontFamily, (colDetails.AppearanceCell.Font.Size * 100 / g.DpiX))
            colDetails.AppearanceCell.Font = f
            f = New Font(colLogUserName.AppearanceHeader.Font.FontFamily, (colLogUserName.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colLogUserName.AppearanceHeader.Font = f
            f = New Font(colLogUserName.AppearanceCell.Font.FontFamily, (colLogUserName.AppearanceCell.Font.Size * 100 / g.DpiX))
            colLogUserName.AppearanceCell.Font = f
            f = New Font(colLogUserPosition.AppearanceHeader.Font.FontFamily, (colLogUserPosition.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colLogUserPosition.AppearanceHeader.Font = f
            f = New Font(colLogUserPosition.AppearanceCell.Font.FontFamily, (colLogUserPosition.AppearanceCell.Font.Size * 100 / g.DpiX))
            colLogUserPosition.AppearanceCell.Font = f
            f = New Font(colLogConfirmName.AppearanceHeader.Font.FontFamily, (colLogConfirmName.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colLogConfirmName.AppearanceHeader.Font = f
            f = New Font(colLogConfirmName.AppearanceCell.Font.FontFamily, (colLogConfirmName.AppearanceCell.Font.Size * 100 / g.DpiX))
            colLogConfirmName.AppearanceCell.Font = f
            f = New Font(colLogConfirmPosition.AppearanceHeader.Font.FontFamily, (colLogConfirmPosition.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colLogConfirmPosition.AppearanceHeader.Font = f
            f = New Font(colLogConfirmPosition.AppearanceCell.Font.FontFamily, (colLogConfirmPosition.AppearanceCell.Font.Size * 100 / g.DpiX))
            colLogConfirmPosition.AppearanceCell.Font = f
            f = New Font(colWorkOrderPercent.AppearanceHeader.Font.FontFamily, (colWorkOrderPercent.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colWorkOrderPercent.AppearanceHeader.Font = f
            f = New Font(colWorkOrderPercent.AppearanceCell.Font.FontFamily, (colWorkOrderPercent.AppearanceCell.Font.Size * 100 / g.DpiX))
            colWorkOrderPercent.AppearanceCell.Font = f
            f = New Font(colAPNCode.AppearanceHeader.Font.FontFamily, (colAPNCode.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colAPNCode.AppearanceHeader.Font = f
            f = New Font(colAPNCode.AppearanceCell.Font.FontFamily, (colAPNCode.AppearanceCell.Font.Size * 100 / g.DpiX))
            colAPNCode.AppearanceCell.Font = f
            f = New Font(colAPNValue.AppearanceHeader.Font.FontFamily, (colAPNValue.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colAPNValue.AppearanceHeader.Font = f
            f = New Font(colAPNValue.AppearanceCell.Font.FontFamily, (colAPNValue.AppearanceCell.Font.Size * 100 / g.DpiX))
            colAPNValue.AppearanceCell.Font = f
            f = New Font(colAPNResult.AppearanceHeader.Font.FontFamily, (colAPNResult.AppearanceHeader.Font.Size * 100 / g.DpiX))
            colAPNResult.AppearanceHeader.Font = f
            f = New Font(colAPNResult.AppearanceCell.Font.FontFamily, (colAPNResult.AppearanceCell.Font.Size * 100 / g.DpiX))
            colAPNResult.AppearanceCell.Font = f
        End If
        ' The Graphics object was created only to read DpiX and is disposed once all fonts have
        ' been replaced.
        g.Dispose()

        ' Called a second time, after the font changes above, so the saved size is applied to the
        ' final layout rather than only to the one present during construction.
        GetFormSize(Me, False)

        ' Each radio group starts on its first option before any data is loaded, and the registry
        ' load below can change these choices.
        rbtgroupAutomation.SelectedIndex = 0
        rbtgroupPositions.SelectedIndex = 0
        rbtgroupUsers.SelectedIndex = 0
        ' procGetData runs before procSetUpButtons, so the button setup happens after the data has
        ' been fetched.
        procGetData()
        procSetUpButtons()
        ' Only LogReports mode restores the saved filter settings and immediately runs the search.
        ' Every other mode skips both steps.
        If flagOpenFrom = "LogReports" Then
            procRegistryLoad()
            ' The filter type is recorded as "AllCriteria" before GetDataReports runs, so the
            ' search uses the all-criteria path with the restored filters.
            flagLastFilter = "AllCriteria"
            GetDataReports()
        End If
        ' This closes the wait form that the constructor opened. An exception earlier in Load
        ' would leave it open.
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' Cleared last, so that every step above, including the registry load and the search,
        ' still runs with flagLoadingData set to True.
        flagLoadingData = False
    End Sub

End Class
