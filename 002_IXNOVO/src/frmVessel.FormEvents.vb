' Runs the vessel window's lifecycle and its two entry points into daily-report editing. On load
' it shrinks fonts for non-96 DPI screens and restores the saved size. It then loads the report
' list, the years, the CII gauge data and the monitoring rows, and sets up the buttons last.
' Closing depends on flagCanClose: when it is False the user must confirm, and either way
' DailyReport is disposed and the graphic layer unloaded before the main window is told to close
' this frame. New and Edit both replace the shared DailyReport with a fresh clsDR, rebuild the
' graphic layer in flagIsDRLoaded and switch to the edit layout.
Imports DevExpress.XtraEditors
Imports ZALVINIA_Classes

Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Parts of the circular CII gauge: background layer, scale, needle, required and targeted
    ''' markers, and text labels, declared WithEvents so handlers in the class can bind to them.
    ''' </summary>
    Private WithEvents ArcScaleBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents scaleCII As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleNeedleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Private WithEvents markerCIIRequired As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent
    Private WithEvents markerCIITargeted As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleMarkerComponent
    Private WithEvents LabelComponent1 As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents LabelComponent2 As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents LabelComponent3 As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents LabelComponent4 As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents LabelComponent5 As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RequiredCII As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents TargetedCII As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIICommunicate As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIIDateFrom As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIIDateTo As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIICommunicateInternal As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RateB As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RateC As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RateD As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents RateE As DevExpress.XtraGauges.Win.Base.LabelComponent
    Private WithEvents CIIApplyCorrectionFactorsCommunicate As DevExpress.XtraGauges.Win.Base.LabelComponent

    ''' <summary>
    ''' Repaints the main window whenever focus leaves this form, so it shows changes made here.
    ''' </summary>
    Private Sub frmVessel_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Call My.Forms.frmZALVINIA.Refresh()
    End Sub

    Private Sub frmVessel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after the close has gone through, so the size saved is the final one.
        Call SaveFormSize(Me, Nothing)

        ' The frame key is "DR" plus the vessel's ItemStamp and must match the key the frame was
        ' opened with.
        Call My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Close", "DR" & Vessel.ItemStamp, 1, "View")
    End Sub

    Private Sub frmVessel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' flagCanClose is set True on load, so only a later change to False makes closing ask for
        ' confirmation.
        If flagCanClose = False Then
            If XtraMessageBox.Show("Close without update ?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ' Yes path: the report's own DisposeMe runs before Dispose, then a forced
                ' collection frees the released objects before the graphic layer is unloaded.
                DailyReport.DisposeMe()
                DailyReport.Dispose()
                GC.Collect()
                Call funUnloadGraphicLayer()
                ' The flag is raised so the form counts as closable from now on.
                flagCanClose = True
                e.Cancel = False
            Else
                ' No keeps the form open with the report untouched.
                e.Cancel = True
            End If
        Else
            ' Any error during disposal is swallowed so that closing still completes.
            Try
                DailyReport.DisposeMe()
                DailyReport.Dispose()
            Catch ex As Exception
            End Try
            GC.Collect()
            Call funUnloadGraphicLayer()
        End If
    End Sub

    Private Sub frmVessel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Graphics object is used only to read the screen DPI and is disposed right after the
        ' rescaling.
        Dim grx As Graphics = Me.CreateGraphics
        ' At 96 DPI nothing changes. Group captions and controls are scaled by 100/DpiX, while the
        ' menu and status bar use 96/DpiX; at 120 DPI a 10 pt caption becomes about 8.33 pt and a
        ' 10 pt menu 8 pt.
        If grx.DpiX <> 96 Then
            ' Both group captions are rebuilt in bold; the other controls get the new size without
            ' a style argument.
            Me.gboxSearchResults.AppearanceCaption.Font = New Font(Me.gboxSearchResults.AppearanceCaption.Font.FontFamily, Me.gboxSearchResults.AppearanceCaption.Font.Size * 100 / grx.DpiX, FontStyle.Bold)
            Me.gboxSearch.AppearanceCaption.Font = New Font(Me.gboxSearch.AppearanceCaption.Font.FontFamily, Me.gboxSearch.AppearanceCaption.Font.Size * 100 / grx.DpiX, FontStyle.Bold)
            Me.mnuDailyReport.Font = New Font(Me.mnuDailyReport.Font.FontFamily, Me.mnuDailyReport.Font.Size * 96 / grx.DpiX)
            Me.sbarDailyReport.Font = New Font(Me.sbarDailyReport.Font.FontFamily, Me.sbarDailyReport.Font.Size * 96 / grx.DpiX)
            Me.cbtSearchByDRNumber.Font = New Font(Me.cbtSearchByDRNumber.Font.FontFamily, Me.cbtSearchByDRNumber.Font.Size * 100 / grx.DpiX)
            Me.cbtSerachByOwnerVoyNo.Font = New Font(Me.cbtSerachByOwnerVoyNo.Font.FontFamily, Me.cbtSerachByOwnerVoyNo.Font.Size * 100 / grx.DpiX)
            Me.cbtSearchByChartererVoyNo.Font = New Font(Me.cbtSearchByChartererVoyNo.Font.FontFamily, Me.cbtSearchByChartererVoyNo.Font.Size * 100 / grx.DpiX)
            Me.cbtSearchByDate.Font = New Font(Me.cbtSearchByDate.Font.FontFamily, Me.cbtSearchByDate.Font.Size * 100 / grx.DpiX)
            Me.cbtShowAllReports.Font = New Font(Me.cbtShowAllReports.Font.FontFamily, Me.cbtShowAllReports.Font.Size * 100 / grx.DpiX)
            Me.cbtSearchByAll.Font = New Font(Me.cbtSearchByAll.Font.FontFamily, Me.cbtSearchByAll.Font.Size * 100 / grx.DpiX)
            Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / grx.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / grx.DpiX)
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / grx.DpiX)
            Me.LabelControl4.Font = New Font(Me.LabelControl4.Font.FontFamily, Me.LabelControl4.Font.Size * 100 / grx.DpiX)
            Me.LabelControl5.Font = New Font(Me.LabelControl5.Font.FontFamily, Me.LabelControl5.Font.Size * 100 / grx.DpiX)
            Me.txtDRNumber.Font = New Font(Me.txtDRNumber.Font.FontFamily, Me.txtDRNumber.Font.Size * 100 / grx.DpiX)
            Me.txtOwnerVoyNumber.Font = New Font(Me.txtOwnerVoyNumber.Font.FontFamily, Me.txtOwnerVoyNumber.Font.Size * 100 / grx.DpiX)
            Me.txtChartererVoyNumber.Font = New Font(Me.txtChartererVoyNumber.Font.FontFamily, Me.txtChartererVoyNumber.Font.Size * 100 / grx.DpiX)
            Me.dtpFromDate.Font = New Font(Me.dtpFromDate.Font.FontFamily, Me.dtpFromDate.Font.Size * 100 / grx.DpiX)
            Me.dtpToDate.Font = New Font(Me.dtpToDate.Font.FontFamily, Me.dtpToDate.Font.Size * 100 / grx.DpiX)
            ' Grid columns scale header and cell fonts separately, since each has its own
            ' appearance.
            Me.gridMonitoring.Font = New Font(Me.gridMonitoring.Font.FontFamily, Me.gridMonitoring.Font.Size * 100 / grx.DpiX)
            Me.mycolMonitoringPicture.AppearanceHeader.Font = New Font(Me.mycolMonitoringPicture.AppearanceHeader.Font.FontFamily, Me.mycolMonitoringPicture.AppearanceHeader.Font.Size * 100 / grx.DpiX)
            Me.mycolMonitoringPicture.AppearanceCell.Font = New Font(Me.mycolMonitoringPicture.AppearanceCell.Font.FontFamily, Me.mycolMonitoringPicture.AppearanceCell.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringNumber.AppearanceHeader.Font = New Font(Me.colMonitoringNumber.AppearanceHeader.Font.FontFamily, Me.colMonitoringNumber.AppearanceHeader.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringNumber.AppearanceCell.Font = New Font(Me.colMonitoringNumber.AppearanceCell.Font.FontFamily, Me.colMonitoringNumber.AppearanceCell.Font.Size * 100 / grx.DpiX)
            Me.mycolElementNumber.AppearanceHeader.Font = New Font(Me.mycolElementNumber.AppearanceHeader.Font.FontFamily, Me.mycolElementNumber.AppearanceHeader.Font.Size * 100 / grx.DpiX)
            Me.mycolElementNumber.AppearanceCell.Font = New Font(Me.mycolElementNumber.AppearanceCell.Font.FontFamily, Me.mycolElementNumber.AppearanceCell.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringDetails.AppearanceHeader.Font = New Font(Me.colMonitoringDetails.AppearanceHeader.Font.FontFamily, Me.colMonitoringDetails.AppearanceHeader.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringDetails.AppearanceCell.Font = New Font(Me.colMonitoringDetails.AppearanceCell.Font.FontFamily, Me.colMonitoringDetails.AppearanceCell.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringIncharged.AppearanceHeader.Font = New Font(Me.colMonitoringIncharged.AppearanceHeader.Font.FontFamily, Me.colMonitoringIncharged.AppearanceHeader.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringIncharged.AppearanceCell.Font = New Font(Me.colMonitoringIncharged.AppearanceCell.Font.FontFamily, Me.colMonitoringIncharged.AppearanceCell.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringSolved.AppearanceHeader.Font = New Font(Me.colMonitoringSolved.AppearanceHeader.Font.FontFamily, Me.colMonitoringSolved.AppearanceHeader.Font.Size * 100 / grx.DpiX)
            Me.colMonitoringSolved.AppearanceCell.Font = New Font(Me.colMonitoringSolved.AppearanceCell.Font.FontFamily, Me.colMonitoringSolved.AppearanceCell.Font.Size * 100 / grx.DpiX)
        End If
        grx.Dispose()

        ' The saved window size is restored before any data is loaded.
        Call GetFormSize(Me, False)
        ' Nothing has been edited yet, so closing straight after load does not prompt.
        flagCanClose = True

        ' Data loads in a fixed order (report list, years, CII for flagCIIYear, monitoring rows),
        ' and buttons are set only after all of it is in place.
        Me.procRefreshData(False)
        Call Me.procGetYears()

        Call procRefreshCIIData(flagCIIYear)
        Call GetMonitoringData(False, False)

        Call procSetUpButtons()
    End Sub

    Private Sub mnuNewDR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewDR.Click
        ' A new empty report built from the vessel prefix, timetable flag and connection string,
        ' marked as edited from the start.
        DailyReport = New clsDR(Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString)
        DailyReport.IsEdited = True

        ' The first assignment is overwritten at once, so flagIsDRLoaded ends up holding the
        ' header-load result.
        flagIsDRLoaded = funUnloadGraphicLayer()
        flagIsDRLoaded = funLoadGraphicDRHeader()
        Call procFixGraphicLayerEdit()

        Call procSetUpButtons()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        Dim tmpItemStamp As String
        Dim RowSelected As Boolean = True

        ' Set before any check, so it stays True even when editing is refused below.
        flagIsDREditied = True

        ' With a report on screen it is reloaded and checked against the edit date; without one
        ' only the system date is checked.
        If flagIsDRLoaded Then
            tmpItemStamp = DailyReport.DRHeader.ItemStamp

            ' Rebuilds the report from the database by its item stamp, honouring
            ' regvalDRDisplayDeletedDR, so edits start from stored data, not the in-memory copy.
            DailyReport = New clsDR(tmpItemStamp, Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString, regvalDRDisplayDeletedDR, False)
            DailyReport.UploadGhosts(False)
            flagIsDRLoaded = funUnloadGraphicLayer()
            flagIsDRLoaded = funLoadGraphicDR()
            Call GetMonitoringData(True, False)

            ' Any item selection from the previous view no longer applies to the reloaded report.
            flagIsDRItemSelected = False
            flagDRItemStampSelected = ""

            Call procSetUpButtons()

            ' RowSelected is always True, so a non-deleted report enables Edit and a deleted one
            ' disables it.
            Select Case DailyReport.IsDeleted
                Case False
                    Me.mnuEdit.Enabled = True
                Case RowSelected
                    Me.mnuEdit.Enabled = False

            End Select


            ' A report ending on or after MinEditDate is editable by anyone. Older ones need
            ' access level "9"; otherwise only the message is shown and the edit layout is not
            ' applied.
            If DailyReport.DRHeader.DateDREnd >= Vessel.MinEditDate Then
                DailyReport.IsEdited = True

                Call procFixGraphicLayerEdit()
                Call GetMonitoringData(True, False)
                Call procSetUpButtons()

            Else
                If My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                    DailyReport.IsEdited = True

                    Call procFixGraphicLayerEdit()
                    Call GetMonitoringData(True, False)
                    Call procSetUpButtons()

                Else
                    XtraMessageBox.Show("Daily Report out of scope of available edition date. To make any changes - administrator access required.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If
            End If
        Else
            ' Editing without a loaded report is allowed only once today has reached
            ' ValidityEditDate.
            If Today >= Vessel.ValidityEditDate Then
                Call procFixGraphicLayerEdit()
                Call GetMonitoringData(False, False)
                Call procSetUpButtons()

            Else
                XtraMessageBox.Show("Improper system date or Daily Report with further date created.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End If

        Try
            ' Scrolls flagVScroll into view and focuses it; a failure here is ignored so it cannot
            ' stop editing.
            Me.scrolDailyReport.ScrollControlIntoView(flagVScroll)
            Me.flagVScroll.Select()

        Catch ex As Exception
        End Try

    End Sub
End Class
