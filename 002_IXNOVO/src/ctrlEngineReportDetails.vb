''' <summary>
''' Shows a floating panel of details for one engine report item, placed beside the hotspot or item
''' pad that opened it. One of two constructors stores the item, the vessel and the owner, and sets
''' the panel's position. The Load handler then rescales fonts when the screen is not at 96 DPI and
''' fills the labels; the period type letter decides which fields are shown and how the time
''' remaining is worked out. Four hyperlink handlers act on the links: three open view-mode dialogs
''' for the job, the job layout or the last report, but only when frmZALVINIA.ZALVINIA.ManageFrame
''' returns True, and the fourth asks an open components manager form to select the component.
''' </summary>
Public Class ctrlEngineReportDetails

    ' PRIVATE VARIABLES
    Private EngineReportItem As clsEREngineReportItem
    ''' <summary>
    ''' Holds "OwnerHotSpot" or "OwnerEngineReportItemPad", depending on which constructor ran; only
    ''' the matching owner field below is assigned, and the other stays Nothing.
    ''' </summary>
    Private flagOwner As String
    Private OwnerHotSpot As ctrlEngineReportHotSpot
    Private OwnerEngineReportItemPad As ctrlEngineReportItemPad

    ''' <summary>
    ''' Supplies ItemStamp for the window keys passed to ManageFrame, and VesselName for finding the
    ''' components manager form.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Used when a hotspot opens the panel. The hotspot must not be Nothing, because its Left and
    ''' Top are read to place the panel 17 units right of the hotspot's left edge, at the same top.
    ''' </summary>
    Public Sub New(relEngineReportItem As clsEREngineReportItem, relOwnerHotSpot As ctrlEngineReportHotSpot, relVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        flagOwner = "OwnerHotSpot"
        EngineReportItem = relEngineReportItem
        OwnerHotSpot = relOwnerHotSpot
        Vessel = relVessel
        Me.Left = OwnerHotSpot.Left + 17
        Me.Top = OwnerHotSpot.Top

    End Sub
    ''' <summary>
    ''' Used when an item pad opens the panel. The pad's IsSelected is set to True before anything
    ''' else is stored, and the panel is placed 82 units right of the pad's left edge, at the same
    ''' top.
    ''' </summary>
    Public Sub New(relEngineReportItem As clsEREngineReportItem, relOwnerEngineReportItemPad As ctrlEngineReportItemPad, relVessel As clsVessel)

        ' This call is required by the designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        flagOwner = "OwnerEngineReportItemPad"
        OwnerEngineReportItemPad = relOwnerEngineReportItemPad
        OwnerEngineReportItemPad.IsSelected = True
        EngineReportItem = relEngineReportItem
        Vessel = relVessel

        Me.Left = OwnerEngineReportItemPad.Left + 82
        Me.Top = OwnerEngineReportItemPad.Top

    End Sub

    Private Sub cbtClose_Click(sender As Object, e As EventArgs) Handles cbtClose.Click

        ' Disposing the control removes it from its parent's Controls collection, so the panel
        ' disappears and a new instance is needed to show it again.
        Me.Dispose()

    End Sub

    Private Sub ctrlEngineReportDetails_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Starts empty, so an unknown PeriodType leaves lblPeriodType blank.
        Dim ReportPeriodType As String = ""

        ' Change font adjustment based on DPI scaling
        Dim g As Graphics
        g = Me.CreateGraphics
        If g.DpiX <> 96 Then
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            panHeader.Appearance.Font = New Font(panHeader.Appearance.Font.FontFamily, panHeader.Appearance.Font.Size * 100 / g.DpiX)
            panRunHours.Appearance.Font = New Font(panRunHours.Appearance.Font.FontFamily, panRunHours.Appearance.Font.Size * 100 / g.DpiX)
            cbtClose.Font = New Font(cbtClose.Font.FontFamily, cbtClose.Font.Size * 100 / g.DpiX)
            ' The new Font(family, size) constructor gives a regular style, so only the controls
            ' passed FontStyle.Bold here (the four links, lblRemain and lblAlreadyGone) stay bold
            ' after scaling.
            hlinkJobCode.Font = New Font(hlinkJobCode.Font.FontFamily, hlinkJobCode.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            hlinkJobLayoutCode.Font = New Font(hlinkJobLayoutCode.Font.FontFamily, hlinkJobLayoutCode.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            hlinkLastReport.Font = New Font(hlinkLastReport.Font.FontFamily, hlinkLastReport.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            hlinkComponentNumber.Font = New Font(hlinkComponentNumber.Font.FontFamily, hlinkComponentNumber.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            lblItemName.Font = New Font(lblItemName.Font.FontFamily, lblItemName.Font.Size * 100 / g.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            lblJobTitle.Font = New Font(lblJobTitle.Font.FontFamily, lblJobTitle.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            lblPeriod.Font = New Font(lblPeriod.Font.FontFamily, lblPeriod.Font.Size * 100 / g.DpiX)
            lblPeriodType.Font = New Font(lblPeriodType.Font.FontFamily, lblPeriodType.Font.Size * 100 / g.DpiX)
            lblActualRunHoursCaption.Font = New Font(lblActualRunHoursCaption.Font.FontFamily, lblActualRunHoursCaption.Font.Size * 100 / g.DpiX)
            lblActualRunHours.Font = New Font(lblActualRunHours.Font.FontFamily, lblActualRunHours.Font.Size * 100 / g.DpiX)
            lblActualRunHoursPeriod.Font = New Font(lblActualRunHoursPeriod.Font.FontFamily, lblActualRunHoursPeriod.Font.Size * 100 / g.DpiX)
            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / g.DpiX)
            lblRunHoursAlert.Font = New Font(lblRunHoursAlert.Font.FontFamily, lblRunHoursAlert.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            LabelControl13.Font = New Font(LabelControl13.Font.FontFamily, LabelControl13.Font.Size * 100 / g.DpiX)
            lblDueDateCaption.Font = New Font(lblDueDateCaption.Font.FontFamily, lblDueDateCaption.Font.Size * 100 / g.DpiX)
            lblDueDate.Font = New Font(lblDueDate.Font.FontFamily, lblDueDate.Font.Size * 100 / g.DpiX)
            LabelControl12.Font = New Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / g.DpiX)
            lblDifferOrAdvance.Font = New Font(lblDifferOrAdvance.Font.FontFamily, lblDifferOrAdvance.Font.Size * 100 / g.DpiX)
            lblDifferOrAvancePeriod.Font = New Font(lblDifferOrAvancePeriod.Font.FontFamily, lblDifferOrAvancePeriod.Font.Size * 100 / g.DpiX)
            LabelControl15.Font = New Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100 / g.DpiX)
            lblRemain.Font = New Font(lblRemain.Font.FontFamily, lblRemain.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            lblRemainPeriod.Font = New Font(lblRemainPeriod.Font.FontFamily, lblRemainPeriod.Font.Size * 100 / g.DpiX)
            LabelControl16.Font = New Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100 / g.DpiX)
            lblAlreadyGone.Font = New Font(lblAlreadyGone.Font.FontFamily, lblAlreadyGone.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            LabelControl10.Font = New Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
        End If
        ' The Graphics from CreateGraphics is needed only to read DpiX, and is released here.
        g.Dispose()

        With EngineReportItem

            lblItemName.Text = .ItemName
            hlinkJobCode.Text = .JobNumber
            hlinkJobLayoutCode.Text = .JobLayoutNumber
            lblJobTitle.Text = .JobTitle
            lblPeriod.Text = .Period.ToString
            ' If the letter is not H, D, W, M or Y, neither Select matches. The run hours, date
            ' and remaining labels then keep their designer values, while the component number
            ' below is still set.
            Select Case .PeriodType
                Case "H"
                    ReportPeriodType = "Hours"
                Case "D"
                    ReportPeriodType = "Days"
                Case "W"
                    ReportPeriodType = "Weeks"
                Case "M"
                    ReportPeriodType = "Months"
                Case "Y"
                    ReportPeriodType = "Years"
            End Select
            lblPeriodType.Text = ReportPeriodType

            ' Only "H" keeps panRunHours visible and hides the due date. Every calendar case hides
            ' panRunHours and shows the due date instead.
            Select Case .PeriodType

                Case "H"
                    lblActualRunHours.Text = .ActualRunHours.ToString
                    lblRunHoursAlert.Text = .RunHoursAlert.ToString
                    ' When the job has never been reported, "-" is shown; hlinkLastReport_OpenLink
                    ' checks for this text and then opens nothing.
                    If .IsJobReported Then
                        hlinkLastReport.Text = .LastReportRunHours.ToString
                    Else
                        hlinkLastReport.Text = "-"
                    End If
                    lblDueDateCaption.Visible = False
                    lblDueDate.Visible = False
                    lblDifferOrAdvance.Text = .DifferAdvance.ToString
                    lblDifferOrAvancePeriod.Text = ReportPeriodType
                    ' Remaining hours = last report run hours + period + differ/advance − actual
                    ' run hours. For example, 1000 + 500 + 20 − 1400 = 120. This value is not
                    ' clamped, so an item past its hours shows a negative number.
                    lblRemain.Text = (.LastReportRunHours + .Period + .DifferAdvance - .ActualRunHours).ToString
                    lblRemainPeriod.Text = ReportPeriodType
                    lblAlreadyGone.Text = .PercentGone.ToString

                Case "D"
                    panRunHours.Visible = False
                    If .IsJobReported Then
                        hlinkLastReport.Text = .LastReportDueDate.ToShortDateString
                    Else
                        hlinkLastReport.Text = "-"
                    End If
                    lblDueDate.Text = .DueDate.ToShortDateString
                    lblDifferOrAdvance.Text = .DifferAdvance.ToString
                    lblDifferOrAvancePeriod.Text = ReportPeriodType
                    ' Remaining days = last report due date + Period days + DifferAdvance days −
                    ' today, clamped to 0 once that date has passed. For example, with Period 30,
                    ' DifferAdvance 0 and the last report due 20 days ago, the result is 10.
                    If (.LastReportDueDate.AddDays(.Period).AddDays(.DifferAdvance) - Date.Today).Days < 0 Then
                        lblRemain.Text = "0"
                    Else
                        lblRemain.Text = (.LastReportDueDate.AddDays(.Period).AddDays(.DifferAdvance) - Date.Today).Days.ToString
                    End If
                    ' In every calendar case the remaining time is given in days, whatever unit
                    ' the period itself uses.
                    lblRemainPeriod.Text = "Days"
                    lblAlreadyGone.Text = .PercentGone.ToString

                Case "W"
                    panRunHours.Visible = False
                    If .IsJobReported Then
                        hlinkLastReport.Text = .LastReportDueDate.ToShortDateString
                    Else
                        hlinkLastReport.Text = "-"
                    End If
                    lblDueDate.Text = .DueDate.ToShortDateString
                    lblDifferOrAdvance.Text = .DifferAdvance.ToString
                    lblDifferOrAvancePeriod.Text = ReportPeriodType
                    ' Weeks are turned into days at 7 each, so Period 2 adds 14 days. The check is
                    ' written as ">= 0" here but clamps the same way as the Days case.
                    If (.LastReportDueDate.AddDays(.Period * 7).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        lblRemain.Text = (.LastReportDueDate.AddDays(.Period * 7).AddDays(.DifferAdvance) - Date.Today).Days.ToString
                    Else
                        lblRemain.Text = "0"
                    End If
                    lblRemainPeriod.Text = "Days"
                    lblAlreadyGone.Text = .PercentGone.ToString

                Case "M"
                    panRunHours.Visible = False
                    If .IsJobReported Then
                        hlinkLastReport.Text = .LastReportDueDate.ToShortDateString
                    Else
                        hlinkLastReport.Text = "-"
                    End If
                    lblDueDate.Text = .DueDate.ToShortDateString
                    lblDifferOrAdvance.Text = .DifferAdvance.ToString
                    lblDifferOrAvancePeriod.Text = ReportPeriodType
                    ' Months are counted as 30 days each, so Period 3 adds 90 days whatever the
                    ' real calendar months are.
                    If (.LastReportDueDate.AddDays(.Period * 30).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        lblRemain.Text = (.LastReportDueDate.AddDays(.Period * 30).AddDays(.DifferAdvance) - Date.Today).Days.ToString
                    Else
                        lblRemain.Text = "0"
                    End If
                    lblRemainPeriod.Text = "Days"
                    lblAlreadyGone.Text = .PercentGone.ToString

                Case "Y"
                    panRunHours.Visible = False
                    If .IsJobReported Then
                        hlinkLastReport.Text = .LastReportDueDate.ToShortDateString
                    Else
                        hlinkLastReport.Text = "-"
                    End If
                    lblDueDate.Text = .DueDate.ToShortDateString
                    lblDifferOrAdvance.Text = .DifferAdvance.ToString
                    lblDifferOrAvancePeriod.Text = ReportPeriodType
                    ' Years are counted as 365 days each, so Period 2 adds 730 days.
                    If (.LastReportDueDate.AddDays(.Period * 365).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        lblRemain.Text = (.LastReportDueDate.AddDays(.Period * 365).AddDays(.DifferAdvance) - Date.Today).Days.ToString
                    Else
                        lblRemain.Text = "0"
                    End If
                    lblRemainPeriod.Text = "Days"
                    lblAlreadyGone.Text = .PercentGone.ToString
            End Select
            hlinkComponentNumber.Text = .ComponentNumber

        End With

        ' Raises the panel above sibling controls, such as the owner it was placed beside.
        Me.BringToFront()

    End Sub

    Private Sub hlinkJobCode_OpenLink(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles hlinkJobCode.OpenLink

        Dim dlg As dlgJobNewEdit

        ' The window key is "JOBDLG" plus the vessel's ItemStamp. On True, the job is loaded by
        ' number from the item's two connection strings and shown in a view-mode dialog owned by
        ' this control. On False, only the message box appears and no job is loaded.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JOBDLG" & Vessel.ItemStamp, 2, "View") Then

            Dim selJob As clsMAJob = New clsMAJob(EngineReportItem.ConnectionString, EngineReportItem.VesselsConnectionString, True, True)
            selJob.LoadByNumber(EngineReportItem.JobNumber, True)
            dlg = New dlgJobNewEdit(selJob, Vessel, "View", "EngineReport")
            dlg.Show(Me)

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub hlinkJobLayoutCode_OpenLink(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles hlinkJobLayoutCode.OpenLink

        Dim dlg As dlgJobLayoutNewEdit

        ' Follows the same pattern with the key "JLAYDLG". The layout is loaded by its code name
        ' using only the item's main connection string.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JLAYDLG" & Vessel.ItemStamp, 2, "View") Then

            Dim selJobLayout As clsMAJobLayout = New clsMAJobLayout(EngineReportItem.ConnectionString)
            selJobLayout.LoadByCodeName(EngineReportItem.JobLayoutNumber)
            dlg = New dlgJobLayoutNewEdit(selJobLayout, Vessel, "View", "EngineReport")
            dlg.Show(Me)

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub hlinkLastReport_OpenLink(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles hlinkLastReport.OpenLink

        Dim dlg As dlgJobReportNewEdit
        Dim selLogReportItem As clsMALogReportItem

        ' "-" is the marker set in Load for an unreported job, so clicking then does nothing, not
        ' even showing the message box.
        If hlinkLastReport.Text <> "-" Then
            ' Uses the key "JREPDLG" and passes 1 where the job and layout links pass 2. The last
            ' report is loaded through the vessel, using the item's job number.
            If frmZALVINIA.ZALVINIA.ManageFrame("Open", "JREPDLG" & Vessel.ItemStamp, 1, "View") Then
                selLogReportItem = New clsMALogReportItem(Vessel)
                selLogReportItem.LoadLastReport(EngineReportItem.JobNumber)
                dlg = New dlgJobReportNewEdit(selLogReportItem, Vessel, "View", "EngineReport")
                dlg.Show(Me)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    Private Sub hlinkComponentNumber_OpenLink(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles hlinkComponentNumber.OpenLink

        Dim frmActiveManager As frmComponentsManager
        Dim i As Integer

        ' Checks every open form for a caption exactly equal to the vessel name followed by " -
        ' components manager". The loop does not stop at the first match, so each matching form is
        ' asked to select the component. If no form matches, nothing happens.
        For i = 0 To Application.OpenForms.Count - 1
            If Application.OpenForms(i).Text = Vessel.VesselName & " - components manager" Then
                frmActiveManager = Application.OpenForms.Item(i)
                frmActiveManager.RemoteSelectComponent(EngineReportItem.ComponentNumber)
            End If
        Next


    End Sub
End Class
