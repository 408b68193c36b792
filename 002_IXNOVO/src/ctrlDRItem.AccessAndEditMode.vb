' Switches the item's three panel groups, MA, CE and CO, between a read-only view and an editable
' one, and fills the editing controls from the labels that show the stored values. procSetUpAccess
' hides or disables the controls tagged "E" in one group, sets that group's edited flag and swaps
' its status image. procShiftFromVtoE copies label text into the matching inputs, choosing the
' fields by the user's access level and login prefix. DRIsLoadingData is the state shared with the
' procSetUncompleted methods: they clear a group's completed check after a user change, but never
' while procShiftFromVtoE is copying.
Partial Public Class ctrlDRItem
    Inherits System.Windows.Forms.UserControl

#Region "Private methods"
    ''' <summary>
    ''' flagPanel picks the group ("MA", "CE" or "CO") and strStatusAccess picks the direction
    ''' ("Denied" or "Granted"). Any other value of either falls through every Case and changes
    ''' nothing. Both directions touch the same controls, so calling "Granted" after "Denied" for a
    ''' group undoes what "Denied" did.
    ''' </summary>
    Private Sub procSetUpAccess(ByVal flagPanel As String, ByVal strStatusAccess As String)

        Select Case strStatusAccess
            Case "Denied" 'This is ReadOnly
                Select Case flagPanel
                    Case "MA"
                        ' Only the direct children of each container are visited, so a tagged
                        ' control nested inside another child panel is not reached. In this group
                        ' the tagged controls are hidden, while those in the documents flow panel
                        ' are only disabled.
                        For Each ctl As Control In gboxMAGeneral.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        For Each ctl As Control In gboxMAWeather.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        For Each ctl As Control In gboxMAOperational.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        ' Panel1 and Panel2 are treated the same way as the MA group boxes.
                        For Each ctl As Control In Panel1.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        For Each ctl As Control In Panel2.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        For Each ctl As Control In panMANextPort.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        For Each ctl As Control In flpanMADocuments.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = False
                        Next
                        ' Only the comment box's inner text body is hidden, not the whole control.
                        ' The completed check is hidden too, so its state cannot be changed while
                        ' the group is read-only.
                        txtMAItemComments.TEXTBODY.Visible = False
                        tlpanChkMACompleted.Visible = False
                        ' Disabling the body panel also blocks input to every control inside it,
                        ' including untagged ones that stayed visible.
                        panItemBodyMA.Enabled = False
                        ' The edited flag set to False and image index 1 mark the group as locked;
                        ' the Granted branch sets True and index 3.
                        DRMAItemIsEdited = False
                        tlpanpicDRItemMAEnablePicture.Image = imlStatusDX.Images(1)
                    Case "CE"
                        ' Fuel and oil consumption are made read-only by their own methods before
                        ' the tagged controls are handled.
                        Call procSetFuelConsumptionReadOnly()
                        Call procSetOilConsumptionReadOnly()
                        For Each ctl As Control In flpanDelivery.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = False
                        Next
                        ' Unlike in the MA and CO groups, the tagged controls in the CE body are
                        ' disabled rather than hidden, so they stay on screen.
                        For Each ctl As Control In panItemBodyCE.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = False
                        Next
                        txtCEItemComments.TEXTBODY.Visible = False
                        tlpanChkCECompleted.Visible = False
                        panItemBodyCE.Enabled = False
                        DRCEItemIsEdited = False
                        tlpanpicDRItemCEEnablePicture.Image = imlStatusDX.Images(1)
                    Case "CO"
                        Call procSetCargoDischargedReadOnly()
                        Call procSetCargoLoadedReadOnly()
                        For Each ctl As Control In panItemBodyCO.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = False
                        Next
                        For Each ctl As Control In flpanStoppages.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = False
                        Next
                        txtCOItemComments.TEXTBODY.Visible = False
                        tlpanChkCOCompleted.Visible = False
                        ' Only a "Port" item has its CO body disabled, its edited flag cleared and
                        ' its image changed. For other types the cargo methods and tagged controls
                        ' above are still locked, but DRCOItemIsEdited and the image keep whatever
                        ' they held.
                        If Me.DRIType = "Port" Then
                            panItemBodyCO.Enabled = False
                            DRCOItemIsEdited = False
                            tlpanpicDRItemCOEnablePicture.Image = imlStatusDX.Images(1)
                        End If
                End Select

            ' Mirrors the Denied branch: each control it hid or disabled is shown or enabled
            ' again, and the group's edited flag becomes True.
            Case "Granted"
                Select Case flagPanel
                    Case "MA"
                        For Each ctl As Control In gboxMAGeneral.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In gboxMAWeather.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In gboxMAOperational.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In Panel1.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In Panel2.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In panMANextPort.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In flpanMADocuments.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = True
                        Next
                        txtMAItemComments.TEXTBODY.Visible = True
                        tlpanChkMACompleted.Visible = True
                        panItemBodyMA.Enabled = True
                        DRMAItemIsEdited = True
                        tlpanpicDRItemMAEnablePicture.Image = imlStatusDX.Images(3)
                    Case "CE"
                        Call procSetFuelConsumptionNotReadOnly()
                        Call procSetOilConsumptionNotReadOnly()
                        For Each ctl As Control In flpanDelivery.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = True
                        Next
                        For Each ctl As Control In panItemBodyCE.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = True
                        Next
                        txtCEItemComments.TEXTBODY.Visible = True
                        tlpanChkCECompleted.Visible = True
                        panItemBodyCE.Enabled = True
                        DRCEItemIsEdited = True
                        tlpanpicDRItemCEEnablePicture.Image = imlStatusDX.Images(3)
                    Case "CO"
                        Call procSetCargoDischargedNotReadOnly()
                        Call procSetCargoLoadedNotReadOnly()
                        ' Tagged CO body controls are made visible again, matching the Denied
                        ' branch that hid them; tagged controls in the stoppages panel are enabled
                        ' again.
                        For Each ctl As Control In panItemBodyCO.Controls
                            If ctl.Tag Is "E" Then ctl.Visible = True
                        Next
                        For Each ctl As Control In flpanStoppages.Controls
                            If ctl.Tag Is "E" Then ctl.Enabled = True
                        Next
                        txtCOItemComments.TEXTBODY.Visible = True
                        tlpanChkCOCompleted.Visible = True
                        ' As in the Denied branch, the CO body, edited flag and image change only
                        ' for a "Port" item.
                        If Me.DRIType = "Port" Then
                            panItemBodyCO.Enabled = True
                            DRCOItemIsEdited = True
                            tlpanpicDRItemCOEnablePicture.Image = imlStatusDX.Images(3)
                        End If
                End Select
        End Select

    End Sub


#End Region

#Region "Public procedures"

#End Region

#Region "propoerty"

    ''' <summary>
    ''' Clears the MA completed check when the data changes. It does nothing while DRIsLoadingData
    ''' is set, so values filled in by code such as procShiftFromVtoE keep the check as loaded. It
    ''' also does nothing while DRItemIsEdited is False; it tests that item-wide flag, not the
    ''' per-group flags set by procSetUpAccess.
    ''' </summary>
    Private Sub procSetUncompletedMA()
        If Not DRIsLoadingData Then
            If Me.DRItemIsEdited Then
                tlpanChkMACompleted.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the CE completed check.
    ''' </summary>
    Private Sub procSetUncompletedCE()
        If Not DRIsLoadingData Then
            If Me.DRItemIsEdited Then
                tlpanChkCECompleted.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the CO completed check.
    ''' </summary>
    Private Sub procSetUncompletedCO()
        If Not DRIsLoadingData Then
            If Me.DRItemIsEdited Then
                tlpanChkCOCompleted.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the values shown in the read-only labels into the editing controls, so editing starts
    ''' from the values on display.
    ''' </summary>
    Private Sub procShiftFromVtoE()

        Dim AccessLevel As Integer

        ' Set before any copy so that changes caused by the assignments below count as loading,
        ' not as user edits; the procSetUncompleted methods return at once while it is True.
        Me.DRIsLoadingData = True
        Try
        ' The level comes from the user object held by the ZALVINIA member of the default
        ' frmZALVINIA form.
        AccessLevel = My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel

        ' Above 5 the user gets every MA and CO field, whatever the login; for example, level 6
        ' copies both lists. No CE fields are copied at any level.
        If AccessLevel > 5 Then
            ' Picker values are assigned from label text by implicit string-to-date conversion,
            ' which follows the current culture. Text that does not convert raises an exception,
            ' and the fields after it stay uncopied.
            Me.dtpMADateBegin.Value = lblMADateBegin.Text
            Me.dtpMADateEnd.Value = lblMADateEnd.Text
            Me.cmbMATimeZone.Text = lblMATimeZone.Text
            Me.txtMAFromUTC.Text = lblMAFromUTC.Text
            Me.txtMAToUTC.Text = lblMAToUTC.Text
            Me.txtMAOwnerVoyageDayNo.Text = lblMAOwnerVoyageDayNo.Text
            Me.txtMAChartererVoyageDayNo.Text = lblMAChartererVoyageDayNo.Text

            Me.cmbMAWeatherGeneral.Text = lblMAWeatherGeneral.Text
            Me.cmbMAWindDirection.Text = lblMAWindDirection.Text
            Me.cmbMAWindForce.Text = lblMAWindForce.Text
            Me.cmbMAHullDirection.Text = lblMAHullDirection.Text
            Me.cmbMASeaState.Text = lblMASeaState.Text

            Me.txtMAEOSP.Text = lblMAEOSP.Text
            Me.txtMACOSP.Text = lblMACOSP.Text
            Me.txtMABerthed.Text = lblMABerthed.Text
            Me.txtMAUnberthed.Text = lblMAUnberthed.Text
            Me.txtMADistance.Text = lblMADistance.Text
            Me.txtMANOR.Text = lblMANOR.Text
            Me.txtMAPilotsNo.Text = lblMAPilotsNo.Text
            Me.txtMATugsNo.Text = lblMATugsNo.Text

            ' The ports combo receives the label text as its EditValue rather than its Text.
            Me.cmbMAPortsLocal.EditValue = lblMAPorts.Text
            Me.cmbMAAnchorOperation.Text = lblMAAnchorOperation.Text
            Me.txtMAAnchor.Text = lblMAAnchor.Text

            Me.txtMADraftAFT.Text = lblMADraftAFT.Text
            Me.txtMADraftFWD.Text = lblMADraftFWD.Text
            Me.cmbMANextPort.Text = lblMANextPort.Text
            Me.dtpMAETANextPort.Value = lblMAETANextPort.Text
            Me.txtMADistanceNextPort.Text = lblMADistanceNextPort.Text

            ' The CO dates, hours, garbage, water, cargo, deadweight and draft fields follow, in
            ' the same order as the low-level CO branch.
            Me.dtpCODisCome.Value = lblCODisCome.Text
            Me.dtpCODisComp.Value = lblCODisComp.Text
            Me.dtpCOLoadCome.Value = lblCOLoadCome.Text
            Me.dtpCOLoadComp.Value = lblCOLoadComp.Text
            Me.txtCODisComeHour.Text = lblCODisComeHour.Text
            Me.txtCODisCompHour.Text = lblCODisCompHour.Text
            Me.txtCOLoadComeHour.Text = lblCOLoadComeHour.Text
            Me.txtCOLoadCompHour.Text = lblCOLoadCompHour.Text

            Me.txtCOGarbage.Text = lblCOGarbage.Text
            Me.txtCOFW.Text = lblCOFW.Text
            Me.txtCOFWOnBoard.Text = lblCOFWOnBoard.Text
            Me.txtCOTotalCargoOnBoard.Text = lblCOTotalCargoOnBoard.Text

            Me.txtCODWTCarried.Text = lblCODWTCarried.Text
            Me.txtCOWaterDensity.Text = lblCOWaterDensity.Text

            Me.txtCOFreeDWT.Text = lblCOFreeDWT.Text
            Me.txtCOFreeVolume.Text = lblCOFreeVolume.Text
            Me.txtCODraftAFT.Text = lblCODraftAFT.Text
            Me.txtCODraftFWD.Text = lblCODraftFWD.Text
        ElseIf AccessLevel <= 5 Then
            ' The first two characters of the login pick the group: a level-3 user whose login
            ' starts with "CO" gets only the CO fields. A "CE" login, or one with any other
            ' prefix, copies nothing. A login shorter than two characters makes Substring throw,
            ' leaving every field uncopied.
            Select Case My.Forms.frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                Case "MA"
                    ' Same MA list as in the high-level branch, in the same order.
                    Me.dtpMADateBegin.Value = lblMADateBegin.Text
                    Me.dtpMADateEnd.Value = lblMADateEnd.Text
                    Me.cmbMATimeZone.Text = lblMATimeZone.Text
                    Me.txtMAFromUTC.Text = lblMAFromUTC.Text
                    Me.txtMAToUTC.Text = lblMAToUTC.Text
                    Me.txtMAOwnerVoyageDayNo.Text = lblMAOwnerVoyageDayNo.Text
                    Me.txtMAChartererVoyageDayNo.Text = lblMAChartererVoyageDayNo.Text

                    Me.cmbMAWeatherGeneral.Text = lblMAWeatherGeneral.Text
                    Me.cmbMAWindDirection.Text = lblMAWindDirection.Text
                    Me.cmbMAWindForce.Text = lblMAWindForce.Text
                    Me.cmbMAHullDirection.Text = lblMAHullDirection.Text
                    Me.cmbMASeaState.Text = lblMASeaState.Text

                    Me.txtMAEOSP.Text = lblMAEOSP.Text
                    Me.txtMACOSP.Text = lblMACOSP.Text
                    Me.txtMABerthed.Text = lblMABerthed.Text
                    Me.txtMAUnberthed.Text = lblMAUnberthed.Text
                    Me.txtMADistance.Text = lblMADistance.Text
                    Me.txtMANOR.Text = lblMANOR.Text
                    Me.txtMAPilotsNo.Text = lblMAPilotsNo.Text
                    Me.txtMATugsNo.Text = lblMATugsNo.Text

                    Me.cmbMAPortsLocal.EditValue = lblMAPorts.Text
                    Me.cmbMAAnchorOperation.Text = lblMAAnchorOperation.Text
                    Me.txtMAAnchor.Text = lblMAAnchor.Text

                    Me.txtMADraftAFT.Text = lblMADraftAFT.Text
                    Me.txtMADraftFWD.Text = lblMADraftFWD.Text
                    Me.cmbMANextPort.Text = lblMANextPort.Text
                    Me.dtpMAETANextPort.Value = lblMAETANextPort.Text
                    Me.txtMADistanceNextPort.Text = lblMADistanceNextPort.Text

                ' No CE inputs are filled here, so the CE controls keep their current values.
                Case "CE"

                Case "CO"
                    ' Same CO list as in the high-level branch.
                    Me.dtpCODisCome.Value = lblCODisCome.Text
                    Me.dtpCODisComp.Value = lblCODisComp.Text
                    Me.dtpCOLoadCome.Value = lblCOLoadCome.Text
                    Me.dtpCOLoadComp.Value = lblCOLoadComp.Text
                    Me.txtCODisComeHour.Text = lblCODisComeHour.Text
                    Me.txtCODisCompHour.Text = lblCODisCompHour.Text
                    Me.txtCOLoadComeHour.Text = lblCOLoadComeHour.Text
                    Me.txtCOLoadCompHour.Text = lblCOLoadCompHour.Text

                    Me.txtCOGarbage.Text = lblCOGarbage.Text
                    Me.txtCOFW.Text = lblCOFW.Text
                    Me.txtCOFWOnBoard.Text = lblCOFWOnBoard.Text
                    Me.txtCOTotalCargoOnBoard.Text = lblCOTotalCargoOnBoard.Text

                    Me.txtCODWTCarried.Text = lblCODWTCarried.Text
                    Me.txtCOWaterDensity.Text = lblCOWaterDensity.Text

                    Me.txtCOFreeDWT.Text = lblCOFreeDWT.Text
                    Me.txtCOFreeVolume.Text = lblCOFreeVolume.Text
                    Me.txtCODraftAFT.Text = lblCODraftAFT.Text
                    Me.txtCODraftFWD.Text = lblCODraftFWD.Text
            End Select
        End If

        Finally
            ' Runs whether or not every copy above succeeds, so DRIsLoadingData is always
            ' cleared.
            Me.DRIsLoadingData = False
        End Try

    End Sub


#End Region

End Class
