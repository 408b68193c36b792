' Sets up the automation report's job grid and runs the actions on the focused job. On load it
' rescales fonts when the screen is not at 96 DPI, groups the jobs by device and clears the
' loading flag. The job selection is kept in two places: the form's SelectedJobItemStamp and the
' "gridJobs" key of the frame registered as "AUTOMA" plus the vessel stamp. Most actions update
' both before opening anything. RefreshDataJobs reloads one job, rebinds the grid and refocuses
' its row through RemoteSelectJob. The view, edit and report actions each call ManageFrame first
' and open their window only when it returns True.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Partial Public Class frmAutomationReport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs its steps in a fixed order: font scaling, form sizing, button setup, grouping by
    ''' device, and then clearing flagLoadingData last, so the flag stays set until the grid
    ''' grouping is in place.
    ''' </summary>
    Private Sub frmAutomationReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' This Graphics object is used only to read the horizontal DPI, and it is disposed once
        ' all fonts are rebuilt.
        Dim Graphics As System.Drawing.Graphics = Me.CreateGraphics()

        ' At 96 DPI nothing is rescaled. At 120 DPI a 9-point font becomes 9 * 100 / 120 = 7.5
        ' points. Only DpiX is read, so the vertical DPI plays no part.
        If Graphics.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / Graphics.DpiX)
            ' The jobs popup menu uses 96 instead of 100 as the numerator, so at 120 DPI a 9-point
            ' menu font becomes 7.2 points rather than 7.5.
            Me.popmnuJobs.Font = New Font(Me.popmnuJobs.Font.FontFamily, Me.popmnuJobs.Font.Size * 96 / Graphics.DpiX)
            Me.gboxCommands.AppearanceCaption.Font = New Font(Me.gboxCommands.AppearanceCaption.Font.FontFamily, Me.gboxCommands.AppearanceCaption.Font.Size * 100 / Graphics.DpiX)
            Me.gboxX.AppearanceCaption.Font = New Font(Me.gboxX.AppearanceCaption.Font.FontFamily, Me.gboxX.AppearanceCaption.Font.Size * 100 / Graphics.DpiX)
            Me.cbtEditJob.Font = New Font(Me.cbtEditJob.Font.FontFamily, Me.cbtEditJob.Font.Size * 100 / Graphics.DpiX)
            Me.cbtViewJob.Font = New Font(Me.cbtViewJob.Font.FontFamily, Me.cbtViewJob.Font.Size * 100 / Graphics.DpiX)
            Me.cbtReportsForSelectedJob.Font = New Font(Me.cbtReportsForSelectedJob.Font.FontFamily, Me.cbtReportsForSelectedJob.Font.Size * 100 / Graphics.DpiX)
            Me.cbtReportsForFilteredJobs.Font = New Font(Me.cbtReportsForFilteredJobs.Font.FontFamily, Me.cbtReportsForFilteredJobs.Font.Size * 100 / Graphics.DpiX)
            Me.cbtLastReportForFilteredJobs.Font = New Font(Me.cbtLastReportForFilteredJobs.Font.FontFamily, Me.cbtLastReportForFilteredJobs.Font.Size * 100 / Graphics.DpiX)
            Me.cbtLastReportNotPassed.Font = New Font(Me.cbtLastReportNotPassed.Font.FontFamily, Me.cbtLastReportNotPassed.Font.Size * 100 / Graphics.DpiX)
            Me.cbtShowInReminder.Font = New Font(Me.cbtShowInReminder.Font.FontFamily, Me.cbtShowInReminder.Font.Size * 100 / Graphics.DpiX)
            Me.cbtPrintReport.Font = New Font(Me.cbtPrintReport.Font.FontFamily, Me.cbtPrintReport.Font.Size * 100 / Graphics.DpiX)
            Me.cbtPrintChecklist.Font = New Font(Me.cbtPrintChecklist.Font.FontFamily, Me.cbtPrintChecklist.Font.Size * 100 / Graphics.DpiX)
            Me.cbtPrintTestMetods.Font = New Font(Me.cbtPrintTestMetods.Font.FontFamily, Me.cbtPrintTestMetods.Font.Size * 100 / Graphics.DpiX)
            Me.cmbchkDevices.Font = New Font(Me.cmbchkDevices.Font.FontFamily, Me.cmbchkDevices.Font.Size * 100 / Graphics.DpiX)
            Me.chkGroupByDevice.Font = New Font(Me.chkGroupByDevice.Font.FontFamily, Me.chkGroupByDevice.Font.Size * 100 / Graphics.DpiX)
            Me.gridJobs.Font = New Font(Me.gridJobs.Font.FontFamily, Me.gridJobs.Font.Size * 100 / Graphics.DpiX)
            ' The band headers and the banded view's group panel, group button and group row
            ' appearances are scaled the same way as the controls.
            Me.GridBand1.AppearanceHeader.Font = New Font(GridBand1.AppearanceHeader.Font.FontFamily, GridBand1.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.gridBand2.AppearanceHeader.Font = New Font(gridBand2.AppearanceHeader.Font.FontFamily, gridBand2.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.BandedGridViewJobs.Appearance.GroupPanel.Font = New Font(Me.BandedGridViewJobs.Appearance.GroupPanel.Font.FontFamily, Me.BandedGridViewJobs.Appearance.GroupPanel.Font.Size * 100 / Graphics.DpiX)
            Me.BandedGridViewJobs.Appearance.GroupButton.Font = New Font(Me.BandedGridViewJobs.Appearance.GroupButton.Font.FontFamily, Me.BandedGridViewJobs.Appearance.GroupButton.Font.Size * 100 / Graphics.DpiX)
            ' The two-argument Font constructor used on the other lines gives a regular style. The
            ' group row is the only font here built with an explicit style, which is bold.
            Me.BandedGridViewJobs.Appearance.GroupRow.Font = New Font(Me.BandedGridViewJobs.Appearance.GroupRow.Font.FontFamily, Me.BandedGridViewJobs.Appearance.GroupRow.Font.Size * 100 / Graphics.DpiX, FontStyle.Bold)

            ' Each grid column has its header and cell appearance scaled as a pair. A column added
            ' to the grid later keeps its designer font unless it gets its own pair of lines here.
            Me.colCriticalEquipmentNumber.AppearanceHeader.Font = New Font(Me.colCriticalEquipmentNumber.AppearanceHeader.Font.FontFamily, Me.colCriticalEquipmentNumber.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colCriticalEquipmentNumber.AppearanceCell.Font = New Font(Me.colCriticalEquipmentNumber.AppearanceCell.Font.FontFamily, Me.colCriticalEquipmentNumber.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colLayoutNumber.AppearanceHeader.Font = New Font(Me.colLayoutNumber.AppearanceHeader.Font.FontFamily, Me.colLayoutNumber.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colLayoutNumber.AppearanceCell.Font = New Font(Me.colLayoutNumber.AppearanceCell.Font.FontFamily, Me.colLayoutNumber.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colNumberJob.AppearanceHeader.Font = New Font(Me.colNumberJob.AppearanceHeader.Font.FontFamily, Me.colNumberJob.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colNumberJob.AppearanceCell.Font = New Font(Me.colNumberJob.AppearanceCell.Font.FontFamily, Me.colNumberJob.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colTitleJob.AppearanceHeader.Font = New Font(Me.colTitleJob.AppearanceHeader.Font.FontFamily, Me.colTitleJob.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colTitleJob.AppearanceCell.Font = New Font(Me.colTitleJob.AppearanceCell.Font.FontFamily, Me.colTitleJob.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colComponentTitle.AppearanceHeader.Font = New Font(Me.colComponentTitle.AppearanceHeader.Font.FontFamily, Me.colComponentTitle.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colComponentTitle.AppearanceCell.Font = New Font(Me.colComponentTitle.AppearanceCell.Font.FontFamily, Me.colComponentTitle.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colComponentTitleEng.AppearanceHeader.Font = New Font(Me.colComponentTitleEng.AppearanceHeader.Font.FontFamily, Me.colComponentTitleEng.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colComponentTitleEng.AppearanceCell.Font = New Font(Me.colComponentTitleEng.AppearanceCell.Font.FontFamily, Me.colComponentTitleEng.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colComponentRemarks.AppearanceHeader.Font = New Font(Me.colComponentRemarks.AppearanceHeader.Font.FontFamily, Me.colComponentRemarks.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colComponentRemarks.AppearanceCell.Font = New Font(Me.colComponentRemarks.AppearanceCell.Font.FontFamily, Me.colComponentRemarks.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.mycolDue.AppearanceHeader.Font = New Font(Me.mycolDue.AppearanceHeader.Font.FontFamily, Me.mycolDue.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.mycolDue.AppearanceCell.Font = New Font(Me.mycolDue.AppearanceCell.Font.FontFamily, Me.mycolDue.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.mycolPercentGone.AppearanceHeader.Font = New Font(Me.mycolPercentGone.AppearanceHeader.Font.FontFamily, Me.mycolPercentGone.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.mycolPercentGone.AppearanceCell.Font = New Font(Me.mycolPercentGone.AppearanceCell.Font.FontFamily, Me.mycolPercentGone.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colAPNNumber.AppearanceHeader.Font = New Font(Me.colAPNNumber.AppearanceHeader.Font.FontFamily, Me.colAPNNumber.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colAPNNumber.AppearanceCell.Font = New Font(Me.colAPNNumber.AppearanceCell.Font.FontFamily, Me.colAPNNumber.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colAPNCode.AppearanceHeader.Font = New Font(Me.colAPNCode.AppearanceHeader.Font.FontFamily, Me.colAPNCode.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colAPNCode.AppearanceCell.Font = New Font(Me.colAPNCode.AppearanceCell.Font.FontFamily, Me.colAPNCode.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.mycolAPNValue.AppearanceHeader.Font = New Font(Me.mycolAPNValue.AppearanceHeader.Font.FontFamily, Me.mycolAPNValue.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.mycolAPNValue.AppearanceCell.Font = New Font(Me.mycolAPNValue.AppearanceCell.Font.FontFamily, Me.mycolAPNValue.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colAPNUnit.AppearanceHeader.Font = New Font(Me.colAPNUnit.AppearanceHeader.Font.FontFamily, Me.colAPNUnit.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colAPNUnit.AppearanceCell.Font = New Font(Me.colAPNUnit.AppearanceCell.Font.FontFamily, Me.colAPNUnit.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colAPNFunction.AppearanceHeader.Font = New Font(Me.colAPNFunction.AppearanceHeader.Font.FontFamily, Me.colAPNFunction.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colAPNFunction.AppearanceCell.Font = New Font(Me.colAPNFunction.AppearanceCell.Font.FontFamily, Me.colAPNFunction.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

            Me.colAPNLocation.AppearanceHeader.Font = New Font(Me.colAPNLocation.AppearanceHeader.Font.FontFamily, Me.colAPNLocation.AppearanceHeader.Font.Size * 100 / Graphics.DpiX)
            Me.colAPNLocation.AppearanceCell.Font = New Font(Me.colAPNLocation.AppearanceCell.Font.FontFamily, Me.colAPNLocation.AppearanceCell.Font.Size * 100 / Graphics.DpiX)

        End If
        Graphics.Dispose()

        Call modCom.GetFormSize(Me, False)

        Call procSetUpButtons()
        ' Grouping by DeviceTitle means grid row handles no longer match JobsList positions. This
        ' is why the job actions below read GetFocusedDataSourceRowIndex instead of the focused
        ' row handle.
        BandedGridViewJobs.Columns("DeviceTitle").GroupIndex = 0
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Reloads the job whose ItemStamp equals SelectedJob, pushes the list back into the grid,
    ''' records the stamp as the current selection and focuses the job's row.
    ''' </summary>
    Public Sub RefreshDataJobs(ByVal SelectedJob As String)
        Dim Count As Integer
        ' Only the first job with a matching stamp is reloaded. If none matches, nothing is
        ' reloaded, but the grid is still rebound and SelectedJob is still stored and looked up.
        For Count = 0 To JobsList.Count - 1
            If JobsList.Item(Count).ItemStamp = SelectedJob Then
                JobsList.Item(Count).LoadByItemStamp(JobsList.Item(Count).ItemStamp)
                Exit For
            End If
        Next
        ' The DataSource is reassigned and RefreshData is called so the grid redraws the values
        ' that LoadByItemStamp changed inside the existing list item.
        gridJobs.DataSource = JobsList

        gridJobs.MainView.RefreshData()

        SelectedJobItemStamp = SelectedJob

        ' Keeps the frame's stored "gridJobs" selection in step with the form field before the row
        ' is focused.
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        RemoteSelectJob(SelectedJobItemStamp)

    End Sub

    ''' <summary>
    ''' Focuses the grid row whose ItemStamp column shows SelectedJob. It is also called on its own
    ''' to move the selection from outside this form.
    ''' </summary>
    Public Sub RemoteSelectJob(ByVal SelectedJob As String)
        Dim rh As Integer = 0
        Dim Col As GridColumn

        Col = BandedGridViewJobs.Columns("ItemStamp")

        Try
            SelectedJobItemStamp = SelectedJob
            ' LocateByDisplayText searches from row handle 0 for a row whose ItemStamp display
            ' text equals the stamp. It returns Int32.MinValue, the grid's invalid handle, when no
            ' row matches.
            rh = BandedGridViewJobs.LocateByDisplayText(0, Col, SelectedJobItemStamp)
        Catch ex As Exception
        End Try

        ' If the lookup threw, the exception is swallowed and rh keeps its initial value 0, so row
        ' handle 0 receives the focus. A stamp that is not found leaves the focus where it was.
        If rh <> Int32.MinValue Then
            BandedGridViewJobs.FocusedRowHandle = rh
        End If
    End Sub

    ''' <summary>
    ''' Picks the progress-bar colour from the job's PercentGone. The Ifs run in order and a later
    ''' match overwrites an earlier one.
    ''' </summary>
    Private Function funSetCellProgBarColour(ByVal JobReported As clsMAJob) As System.Drawing.Color
        Dim ColorLimits As String = ""

        With JobReported
            ' Period type "H" turns orange from RunHoursAlert onwards. For example, with
            ' RunHoursAlert 80, a value of 85 gives orange and 101 gives red. Any other period
            ' type is green below 100, orange only at exactly 100 and red above 100.
            If .PeriodType = "H" Then
                If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then ColorLimits = "G"
                If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then ColorLimits = "O"
                If .PercentGone > 100 Then ColorLimits = "R"
            Else
                If .PercentGone >= 0 And .PercentGone < 100 Then ColorLimits = "G"
                If .PercentGone = 100 Then ColorLimits = "O"
                If .PercentGone > 100 Then ColorLimits = "R"
            End If
        End With

        ' A negative PercentGone leaves ColorLimits empty, so no Case matches and the function
        ' returns the default Color value, Color.Empty.
        Select Case ColorLimits
            Case "G" : Return System.Drawing.Color.Green
            Case "O" : Return System.Drawing.Color.Orange
            Case "R" : Return System.Drawing.Color.Red
        End Select
    End Function
    ''' <summary>
    ''' Opens the focused job in a view-only job dialog, after updating the stored selection and the
    ''' button states.
    ''' </summary>
    Private Sub procViewJob()

        ' GetFocusedDataSourceRowIndex gives the row's index in JobsList, which stays valid under
        ' grouping and sorting. With no usable focused row, the selection becomes the empty
        ' string.
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If

        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        procSetUpButtons()


        ' The dialog is created only when ManageFrame returns True for the "JOBDLG" frame of this
        ' vessel. Otherwise the user gets the "Can't open more windows" message.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "View") = True Then
            ' A new clsMAJob is constructed from the stamp and the vessel's connection strings,
            ' rather than reusing the JobsList item. The dialog is shown modeless and owned by
            ' this form.
            Dim JobToEdit As clsMAJob = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim dlgJobNewEditEdit As dlgJobNewEdit = New dlgJobNewEdit(JobToEdit, Vessel, "View", "AutomationReport")
            dlgJobNewEditEdit.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the component that belongs to the focused job in a view-only component dialog. This
    ''' action does not update the frame's "gridJobs" key or the buttons.
    ''' </summary>
    Private Sub procViewAutomationComponent()
        Dim vComponent As clsMAComponent
        Dim ocomponent As clsMAComponent

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
            SelectedComponentItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ComponentItemStamp
        Else
            SelectedJobItemStamp = ""
            SelectedComponentItemStamp = ""
        End If

        ' The frame request comes before the component stamp is checked. So a focused row with an
        ' empty ComponentItemStamp still goes through ManageFrame, but no dialog follows.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "COMDLG" & Vessel.ItemStamp, 1, "View") = False Then
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If SelectedComponentItemStamp <> "" Then
            vComponent = New clsMAComponent(SelectedComponentItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            ' A second component is built from the viewed component's ComponentNumberOwner and
            ' passed to the dialog along with it. This uses a different constructor overload that
            ' takes an extra False argument.
            ocomponent = New clsMAComponent(vComponent.ComponentNumberOwner, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
            Dim ComponentNewEdit As dlgComponentNewEdit = New dlgComponentNewEdit(vComponent, ocomponent, "",
                                                                                  Vessel, "View", "AutomationReport")
            ComponentNewEdit.Owner = Me
            ComponentNewEdit.Show()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as procViewJob, but in "Edit" mode: it stores the focused job's stamp, updates
    ''' the frame key and buttons, then opens the job dialog if ManageFrame allows it.
    ''' </summary>
    Private Sub procEditJob()

        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        procSetUpButtons()

        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "Edit") = True Then
            Dim JobToEdit As clsMAJob = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            Dim dlgJobNewEditEdit As dlgJobNewEdit = New dlgJobNewEdit(JobToEdit, Vessel, "Edit", "AutomationReport")
            dlgJobNewEditEdit.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the log reports window for the focused job, passing that job's JobNumber along with
    ''' the vessel.
    ''' </summary>
    Private Sub procReportsForSelectedJob()
        Dim vJob As clsMAJob
        If BandedGridViewJobs.GetFocusedDataSourceRowIndex <> Int32.MinValue Then
            SelectedJobItemStamp = JobsList(BandedGridViewJobs.GetFocusedDataSourceRowIndex()).ItemStamp
        Else
            SelectedJobItemStamp = ""
        End If
        frmZALVINIA.ZALVINIA.Frames("AUTOMA" & Vessel.ItemStamp).ItemSelectedKeys("gridJobs").ItemKey = SelectedJobItemStamp
        procSetUpButtons()
        Dim OkOpen As Boolean

        ' The open request's result is kept in OkOpen, because the frame is checked before this
        ' result is used.
        OkOpen = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGREP" & Vessel.ItemStamp, 1, "View")
        ' Whether or not the open was granted, a "LOGREP" frame that has exactly one open instance
        ' and no selection keys is given an empty "gridLR" key. This check must follow
        ' ManageFrame, since it reads OpenedInstances after the request.
        If frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGREP" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLR", New modCls.clsItemSelectedKey("gridLR", "", False))
        End If
        If OkOpen = True Then
            vJob = New clsMAJob(SelectedJobItemStamp, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, True)
            ' The job is loaded from its stamp only to obtain JobNumber. The reports window is
            ' owned by this form and shown modeless.
            Dim myLogReports As frmLogReports = New frmLogReports(Vessel, "", vJob.JobNumber, False, "AutomationReport")
            myLogReports.Owner = Me
            myLogReports.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
