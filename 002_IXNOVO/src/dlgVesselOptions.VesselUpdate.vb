' Saves the vessel options dialog in one of two ways, chosen by the string in flagOpenFrom. Opened
' from the daily report window, it copies the fuel, oil and cargo grids, the engine-device
' controls and the standards and summary controls into the shared Vessel object, and calls
' UpdateEdit on each edited part. Opened from remote management, it instead turns the grids or the
' miscellaneous controls into a '#'-delimited string. That string becomes the owner dialog's
' command script, and the matching checkbox on the owner is ticked.
Partial Public Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

#Region "Methods"

    Private Sub procVesselUpdate()

        Dim n As Integer
        ' Set before the branch, so every path leaves the flag True, including the Case Else paths
        ' that save nothing.
        flagCanClose = True

        Select Case flagOpenFrom

            Case "DailyReportWindow"

                With Vessel

                    ' Each grid row is matched to a collection entry by its FuelName cell text, so
                    ' the grid rows must line up with keys in FuelsCollection.
                    For n = 0 To dbgFuelMatrix.Rows.Count - 1
                        .VesselFuels.FuelsCollection(dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString).MERefers = dbgFuelMatrix.Rows(n).Cells("MERefers").Value
                        .VesselFuels.FuelsCollection(dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString).AERefers = dbgFuelMatrix.Rows(n).Cells("AERefers").Value
                        .VesselFuels.FuelsCollection(dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString).BoilerRefers = dbgFuelMatrix.Rows(n).Cells("BoilerRefers").Value
                        .VesselFuels.FuelsCollection(dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString).IncineratorRefers = dbgFuelMatrix.Rows(n).Cells("IncineratorRefers").Value
                        .VesselFuels.FuelsCollection(dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString).OtherRefers = dbgFuelMatrix.Rows(n).Cells("OtherRefers").Value
                        ' Each fuel is saved right after its five flags are set, so every row is
                        ' saved as its own item.
                        .VesselFuels.FuelsCollection(dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString).UpdateEdit("", False, "")
                    Next

                    ' Oils are keyed by the Stamp cell here, while the remote branch writes the
                    ' OilName cell instead.
                    For n = 0 To dbgOilsMatrix.Rows.Count - 1
                        .VesselOils.OilsCollection(dbgOilsMatrix.Rows(n).Cells("Stamp").Value.ToString).Refers = dbgOilsMatrix.Rows(n).Cells("Refers").Value
                        .VesselOils.OilsCollection(dbgOilsMatrix.Rows(n).Cells("Stamp").Value.ToString).UpdateEdit(False, "")
                    Next

                    For n = 0 To dbgCargoesMatrix.Rows.Count - 1
                        .VesselCargoes.CargoesCollection(dbgCargoesMatrix.Rows(n).Cells("CargoStamp").Value.ToString).Refers = dbgCargoesMatrix.Rows(n).Cells("CargoRefers").Value
                        ' Unlike the fuel and oil saves, the cargo save is given the vessel's
                        ' DBSystem value and True.
                        .VesselCargoes.CargoesCollection(dbgCargoesMatrix.Rows(n).Cells("CargoStamp").Value.ToString).UpdateEdit(.VesselStatus.DBSystem, True)
                    Next

                    'Update VesselEngines
                    .VesselEngineDevices.MEnginesNumber = cmbMENumber.Text
                    ' Text from the combo boxes is assigned as is, so the counts depend on what
                    ' the combo currently displays.
                    .VesselEngineDevices.AEnginesNumber = cmbAENumber.Text
                    .VesselEngineDevices.BoilerInUse = chkBoiler.Checked
                    .VesselEngineDevices.IncineratorInUse = chkIncinerator.Checked
                    .VesselEngineDevices.ShaftGeneratorInUse = chkShaftGenerator.Checked

                    .VesselEngineDevices.UpdateEdit()

                    'Update Vessel status
                    With .VesselStatus

                        .IsTimetableVessel = chkIsTimetableVessel.Checked
                        .AEHFOConsumption = spinAEFOHConsumption.Value
                        .AEHPowerGeneration = spinAEPowerGeneration.Value
                        .BHFOConsumption = spinBFOHConsumption.Value
                        .SGHPowerGeneration = spinSGPowerGeneration.Value
                        .StandardDistance = spinStandardDistance.Value
                        .StandardDistancePercent = spinDistanceDeviation.Value
                        .StandardRevolutions = spinRevolutions.Value
                        .StandardTime = spinStandardTime.Value
                        .StandardTimePercent = spinTimeDeviation.Value
                        .IsStandardRevolutions = chkIsRevolutionsRequired.Checked
                        .IsStandardFuelIndex = chkIsFuelIndexRequired.Checked
                        .IsStandardSlip = chkIsSlipRequired.Checked
                        .IsStandardFreeVolume = chkIsFreeVolumeRequired.Checked

                        .IsSummary = chkIsSummary.Checked
                        .SummaryWeeksNumber = spinSummaryValue.EditValue
                        .SummaryWeekDay = cmbSummaryWeekDay.Text
                        .SummaryGeneratedDate = dtpSummaryLastDate.EditValue
                        .TechSuperintendentItemStamp = cmbgridSuperintendent.EditValue
                        .TechSuperintendentMail = txtSuperintendentEMail.Text
                        .ElectSuperintendentItemStamp = cmbgridElectricSuperintendent.EditValue
                        .ElectSuperintendentMail = txtElectricSuperintendentEMail.Text
                        .SummaryNoticeVessel = chkNoticeVesselSummary.Checked
                        .IsSummaryReports = chkEncloseJobsReportsSummary.Checked
                        .IsSummaryWO = chkEncloseWOSummary.Checked
                        .IsSummaryRO = chkEncloseROSummary.Checked

                        ' Runs only after every summary field above is assigned, so anything it
                        ' derives uses the values just read from the dialog.
                        .SetSummaryDueDate()

                    End With

                    ' Called after the inner With block closes, so every status field, including
                    ' the summary due date, is set before the status is saved.
                    .VesselStatus.UpdateEdit()

                End With

            Case "RemoteManagement"

                Dim s As String = String.Empty  ' Initialize with an empty string

                ' The cast requires the dialog's Owner to be a dlgRemoteManagement; any other
                ' owner makes CType throw InvalidCastException.
                Select Case CType(Owner, dlgRemoteManagement).SelectedRemoteCommand

                    Case "Configure vessel - engine"

                        For n = 0 To dbgFuelMatrix.Rows.Count - 1

                            ' For each fuel there are five key#value# pairs, and the key is the
                            ' column name joined to the fuel name with no separator. A fuel named
                            ' X with MERefers set gives "MERefersX#True#". CBool turns the cell
                            ' into True or False before it is joined.
                            s &= "MERefers" & dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString & "#" & CBool(dbgFuelMatrix.Rows(n).Cells("MERefers").Value) & "#"
                            s &= "AERefers" & dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString & "#" & CBool(dbgFuelMatrix.Rows(n).Cells("AERefers").Value) & "#"
                            s &= "BoilerRefers" & dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString & "#" & CBool(dbgFuelMatrix.Rows(n).Cells("BoilerRefers").Value) & "#"
                            s &= "IncineratorRefers" & dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString & "#" & CBool(dbgFuelMatrix.Rows(n).Cells("IncineratorRefers").Value) & "#"
                            s &= "OtherRefers" & dbgFuelMatrix.Rows(n).Cells("FuelName").Value.ToString & "#" & CBool(dbgFuelMatrix.Rows(n).Cells("OtherRefers").Value) & "#"

                        Next

                        For n = 0 To dbgOilsMatrix.Rows.Count - 1

                            ' Oil entries carry no key prefix, only name#flag#. For example, an
                            ' oil named Y that is not referred gives "Y#False#". Cargo entries
                            ' below follow the same form.
                            s &= dbgOilsMatrix.Rows(n).Cells("OilName").Value.ToString & "#" & CBool(dbgOilsMatrix.Rows(n).Cells("Refers").Value) & "#"

                        Next

                        For n = 0 To dbgCargoesMatrix.Rows.Count - 1

                            s &= dbgCargoesMatrix.Rows(n).Cells("CargoName").Value.ToString & "#" & CBool(dbgCargoesMatrix.Rows(n).Cells("CargoRefers").Value) & "#"

                        Next

                        ' The built string replaces the owner's whole command script, so only the
                        ' last command prepared here survives.
                        CType(Owner, dlgRemoteManagement).RemoteCommand.CommandScriptFile = s
                        CType(Owner, dlgRemoteManagement).chkConfigureVesselEngines.Checked = True

                    Case "Configure vessel - miscellaneous"

                        ' Each setting is written as name#value#. The decimal values come from
                        ' Value.ToString, so their decimal separator follows the current culture.
                        ' The name DistanceDeviation carries the value that the daily-report
                        ' branch stores as StandardDistancePercent.
                        s += "IsTimeTableVessel" + "#" + chkIsTimetableVessel.Checked.ToString + "#"
                        s += "StandardDistance" + "#" + spinStandardDistance.Value.ToString + "#"
                        s += "StandardTime" + "#" + spinStandardTime.Value.ToString + "#"
                        s += "DistanceDeviation" + "#" + spinDistanceDeviation.Value.ToString + "#"
                        s += "TimeDeviation" + "#" + spinTimeDeviation.Value.ToString + "#"
                        s += "AEHFOConsumption" + "#" + spinAEFOHConsumption.Value.ToString + "#"
                        s += "BHFOConsumption" + "#" + spinBFOHConsumption.Value.ToString + "#"
                        s += "AEPowerGeneration" + "#" + spinAEPowerGeneration.Value.ToString + "#"
                        s += "SGPowerGeneration" + "#" + spinSGPowerGeneration.Value.ToString + "#"
                        s += "StandardRevolutions" + "#" + spinRevolutions.Value.ToString + "#"
                        s += "IsRevolutionsRequired" + "#" + chkIsRevolutionsRequired.Checked.ToString + "#"
                        s += "IsFuelIndexRequired" + "#" + chkIsFuelIndexRequired.Checked.ToString + "#"
                        s += "IsSlipRequired" + "#" + chkIsSlipRequired.Checked.ToString + "#"
                        s += "IsFreeVolumeRequired" + "#" + chkIsFreeVolumeRequired.Checked.ToString + "#"

                        CType(Owner, dlgRemoteManagement).RemoteCommand.CommandScriptFile = s
                        CType(Owner, dlgRemoteManagement).chkConfigureVesselMiscellaneous.Checked = True

                    ' Any other selected remote command leaves both the script and the owner's
                    ' checkboxes as they were.
                    Case Else

                End Select

            ' Any other opening context saves nothing and only leaves flagCanClose set.
            Case Else

        End Select

    End Sub

#End Region


End Class
