' Loads one vessel's settings into this options dialog and adapts the dialog to the screen's DPI.
' On load, the form's fonts are rescaled unless DpiX is 96, the title is set, and the controls are
' filled by procRefreshData. procSetUpButtons then disables the admin-only buttons.
' procRefreshData raises flagLoadingData while it copies the Vessel engine devices, status,
' summary and superintendent values into the editors, and it calls procRefreshGrid to rebuild the
' fuel, oil and cargo grids. Because procRefreshData is Public, the dialog can be refreshed again
' after it is open, and each refresh rebuilds the grids from scratch.
Imports DevExpress.XtraEditors
Partial Public Class dlgVesselOptions
    Inherits DevExpress.XtraEditors.XtraForm

    '----------------------------------------------------------------------------------------  
    Private Sub dlgVesselOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Graphics object is created only to read the screen's horizontal DPI, and it is
        ' disposed once all the fonts have been built.
        Dim graphics As Graphics = Me.CreateGraphics
        ' At exactly 96 DPI the designer fonts are kept and only the border style changes. Any
        ' other DPI goes through the rescaling branch.
        If graphics.DpiX = 96F Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Each font size is multiplied by 100/DpiX. For example, a 9 pt font at 120 DPI
            ' becomes 9*100/120 = 7.5 pt, and at 144 DPI it becomes 6.25 pt. Every line below uses
            ' the same formula, each on the control's own current size.
            Me.Font = New Font(Me.Font.FontFamily, ((Me.Font.Size * 100) / graphics.DpiX))
            ' lblHeader is the only control rebuilt with FontStyle.Bold. Every other line uses the
            ' two-argument Font constructor, so those fonts come out Regular whatever style they
            ' had before.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, ((lblHeader.Font.Size * 100) / graphics.DpiX), FontStyle.Bold)
            ' Each listed control gets an explicit new font built from its current family and
            ' size. A control that should scale the same way needs its own line in this branch.
            cbtConvertTo40.Font = New Font(cbtConvertTo40.Font.FontFamily, ((cbtConvertTo40.Font.Size * 100) / graphics.DpiX))
            cbtConvertTo52.Font = New Font(cbtConvertTo52.Font.FontFamily, ((cbtConvertTo52.Font.Size * 100) / graphics.DpiX))
            cbtSolve40Problems.Font = New Font(cbtSolve40Problems.Font.FontFamily, ((cbtSolve40Problems.Font.Size * 100) / graphics.DpiX))
            cbtImportSparePartsFromFile.Font = New Font(cbtImportSparePartsFromFile.Font.FontFamily, ((cbtImportSparePartsFromFile.Font.Size * 100) / graphics.DpiX))
            cbtImportAutomationFromFile.Font = New Font(cbtImportAutomationFromFile.Font.FontFamily, ((cbtImportAutomationFromFile.Font.Size * 100) / graphics.DpiX))
            cbtResetJobs.Font = New Font(cbtResetJobs.Font.FontFamily, ((cbtResetJobs.Font.Size * 100) / graphics.DpiX))
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, ((cbtOK.Font.Size * 100) / graphics.DpiX))
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, ((cbtCancel.Font.Size * 100) / graphics.DpiX))
            cmbAENumber.Font = New Font(cmbAENumber.Font.FontFamily, ((cmbAENumber.Font.Size * 100) / graphics.DpiX))
            cmbMENumber.Font = New Font(cmbMENumber.Font.FontFamily, ((cmbMENumber.Font.Size * 100) / graphics.DpiX))
            spinAEFOHConsumption.Font = New Font(spinAEFOHConsumption.Font.FontFamily, ((spinAEFOHConsumption.Font.Size * 100) / graphics.DpiX))
            spinAEPowerGeneration.Font = New Font(spinAEPowerGeneration.Font.FontFamily, ((spinAEPowerGeneration.Font.Size * 100) / graphics.DpiX))
            spinBFOHConsumption.Font = New Font(spinBFOHConsumption.Font.FontFamily, ((spinBFOHConsumption.Font.Size * 100) / graphics.DpiX))
            spinDistanceDeviation.Font = New Font(spinDistanceDeviation.Font.FontFamily, ((spinDistanceDeviation.Font.Size * 100) / graphics.DpiX))
            spinRevolutions.Font = New Font(spinRevolutions.Font.FontFamily, ((spinRevolutions.Font.Size * 100) / graphics.DpiX))
            spinSGPowerGeneration.Font = New Font(spinSGPowerGeneration.Font.FontFamily, ((spinSGPowerGeneration.Font.Size * 100) / graphics.DpiX))
            spinStandardDistance.Font = New Font(spinStandardDistance.Font.FontFamily, ((spinStandardDistance.Font.Size * 100) / graphics.DpiX))
            spinStandardTime.Font = New Font(spinStandardTime.Font.FontFamily, ((spinStandardTime.Font.Size * 100) / graphics.DpiX))
            spinTimeDeviation.Font = New Font(spinTimeDeviation.Font.FontFamily, ((spinTimeDeviation.Font.Size * 100) / graphics.DpiX))
            chkBoiler.Font = New Font(chkBoiler.Font.FontFamily, ((chkBoiler.Font.Size * 100) / graphics.DpiX))
            chkIncinerator.Font = New Font(chkIncinerator.Font.FontFamily, ((chkIncinerator.Font.Size * 100) / graphics.DpiX))
            chkIsFreeVolumeRequired.Font = New Font(chkIsFreeVolumeRequired.Font.FontFamily, ((chkIsFreeVolumeRequired.Font.Size * 100) / graphics.DpiX))
            chkIsFuelIndexRequired.Font = New Font(chkIsFuelIndexRequired.Font.FontFamily, ((chkIsFuelIndexRequired.Font.Size * 100) / graphics.DpiX))
            chkIsRevolutionsRequired.Font = New Font(chkIsRevolutionsRequired.Font.FontFamily, ((chkIsRevolutionsRequired.Font.Size * 100) / graphics.DpiX))
            chkIsSlipRequired.Font = New Font(chkIsSlipRequired.Font.FontFamily, ((chkIsSlipRequired.Font.Size * 100) / graphics.DpiX))
            chkIsTimetableVessel.Font = New Font(chkIsTimetableVessel.Font.FontFamily, ((chkIsTimetableVessel.Font.Size * 100) / graphics.DpiX))
            chkShaftGenerator.Font = New Font(chkShaftGenerator.Font.FontFamily, ((chkShaftGenerator.Font.Size * 100) / graphics.DpiX))
            ' LabelControl1 through LabelControl11 are scaled one by one, in the same way as the
            ' buttons and editors above.
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, ((LabelControl1.Font.Size * 100) / graphics.DpiX))
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, ((LabelControl2.Font.Size * 100) / graphics.DpiX))
            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, ((LabelControl3.Font.Size * 100) / graphics.DpiX))
            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, ((LabelControl4.Font.Size * 100) / graphics.DpiX))
            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, ((LabelControl5.Font.Size * 100) / graphics.DpiX))
            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, ((LabelControl6.Font.Size * 100) / graphics.DpiX))
            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, ((LabelControl7.Font.Size * 100) / graphics.DpiX))
            LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, ((LabelControl8.Font.Size * 100) / graphics.DpiX))
            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, ((LabelControl9.Font.Size * 100) / graphics.DpiX))
            LabelControl10.Font = New Font(LabelControl10.Font.FontFamily, ((LabelControl10.Font.Size * 100) / graphics.DpiX))
            LabelControl11.Font = New Font(LabelControl11.Font.FontFamily, ((LabelControl11.Font.Size * 100) / graphics.DpiX))
            ' The FixedDialog border is set in both branches, so the dialog is not resizable at
            ' any DPI.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' Disposing here releases the Graphics object from CreateGraphics, which is no longer
        ' needed once DpiX has been read for every font.
        graphics.Dispose()
        ' flagCanClose is reset to False on every load, before any data is shown.
        flagCanClose = False
        Me.Text = Vessel.VesselName & " - options"
        ' Data is loaded before the buttons are set up. procSetUpButtons only disables buttons, so
        ' their enabled state otherwise comes from the designer.
        procRefreshData()
        procSetUpButtons()
    End Sub
    '----------------------------------------------------------------------------------------  
    Private Sub procSetUpButtons()
        ' AccessLevel is compared as the string "9". For any other value, the four conversion and
        ' import buttons are disabled. For "9" they are left exactly as they are.
        If frmZALVINIA.ZALVINIA.User.AccessLevel <> "9" Then
            cbtConvertTo40.Enabled = False
            cbtSolve40Problems.Enabled = False
            cbtImportSparePartsFromFile.Enabled = False
            cbtImportAutomationFromFile.Enabled = False
        End If
    End Sub
    '----------------------------------------------------------------------------------------  
    Public Sub procRefreshData()
        ' A new address list is built on every refresh from the vessel's connection string. The
        ' same instance is bound below to both superintendent lookups.
        Dim tObjJobRequestsAddresses As New clsMAAddressList("TechnicalManager", Vessel.DatabaseConnectionString)
        ' flagLoadingData is raised here and lowered only at the end of this method, so it
        ' brackets every control assignment below, including the grid rebuild.
        flagLoadingData = True
        ' The engine counts are shown as text in the combos through ToString, for example a count
        ' of 2 appears as "2".
        cmbMENumber.Text = Vessel.VesselEngineDevices.MEnginesNumber.ToString
        cmbAENumber.Text = Vessel.VesselEngineDevices.AEnginesNumber.ToString
        chkBoiler.Checked = Vessel.VesselEngineDevices.BoilerInUse
        chkIncinerator.Checked = Vessel.VesselEngineDevices.IncineratorInUse
        chkShaftGenerator.Checked = Vessel.VesselEngineDevices.ShaftGeneratorInUse
        ' The fuel, oil and cargo grids are rebuilt while flagLoadingData is still True.
        procRefreshGrid()
        chkIsTimetableVessel.Checked = Vessel.VesselStatus.IsTimetableVessel
        spinAEFOHConsumption.Value = Vessel.VesselStatus.AEHFOConsumption
        spinAEPowerGeneration.Value = Vessel.VesselStatus.AEHPowerGeneration
        spinBFOHConsumption.Value = Vessel.VesselStatus.BHFOConsumption
        spinDistanceDeviation.Value = Vessel.VesselStatus.StandardDistancePercent
        spinRevolutions.Value = Vessel.VesselStatus.StandardRevolutions
        spinSGPowerGeneration.Value = Vessel.VesselStatus.SGHPowerGeneration
        spinStandardDistance.Value = Vessel.VesselStatus.StandardDistance
        spinStandardTime.Value = Vessel.VesselStatus.StandardTime
        spinTimeDeviation.Value = Vessel.VesselStatus.StandardTimePercent
        chkIsRevolutionsRequired.Checked = Vessel.VesselStatus.IsStandardRevolutions
        chkIsFuelIndexRequired.Checked = Vessel.VesselStatus.IsStandardFuelIndex
        chkIsSlipRequired.Checked = Vessel.VesselStatus.IsStandardSlip
        chkIsFreeVolumeRequired.Checked = Vessel.VesselStatus.IsStandardFreeVolume
        ' Both lookup editors share one data source object, so they offer the same list of
        ' addresses.
        cmbgridSuperintendent.Properties.DataSource = tObjJobRequestsAddresses
        cmbgridSuperintendent.Refresh()
        cmbgridElectricSuperintendent.Properties.DataSource = tObjJobRequestsAddresses
        cmbgridElectricSuperintendent.Refresh()
        chkIsSummary.Checked = Vessel.VesselStatus.IsSummary
        ' The summary week count and both dates are assigned through EditValue rather than Value
        ' or Text.
        spinSummaryValue.EditValue = Vessel.VesselStatus.SummaryWeeksNumber
        cmbSummaryWeekDay.Text = Vessel.VesselStatus.SummaryWeekDay
        dtpSummaryLastDate.EditValue = Vessel.VesselStatus.SummaryGeneratedDate
        dtpSummaryNextDate.EditValue = Vessel.VesselStatus.SummaryDueDate
        ' The stamps are assigned as EditValue only after both lookups have their DataSource, so
        ' each stamp is set once the list it refers to is in place.
        cmbgridSuperintendent.EditValue = Vessel.VesselStatus.TechSuperintendentItemStamp
        txtSuperintendentEMail.Text = Vessel.VesselStatus.TechSuperintendentMail
        cmbgridElectricSuperintendent.EditValue = Vessel.VesselStatus.ElectSuperintendentItemStamp
        txtElectricSuperintendentEMail.Text = Vessel.VesselStatus.ElectSuperintendentMail
        chkNoticeVesselSummary.Checked = Vessel.VesselStatus.SummaryNoticeVessel
        chkEncloseJobsReportsSummary.Checked = Vessel.VesselStatus.IsSummaryReports
        chkEncloseWOSummary.Checked = Vessel.VesselStatus.IsSummaryWO
        chkEncloseROSummary.Checked = Vessel.VesselStatus.IsSummaryRO
        ' The flag is lowered only after the last summary checkbox has been set.
        flagLoadingData = False
    End Sub
    '----------------------------------------------------------------------------------------  
    Private Sub procRefreshGrid()
        ' item holds the current collection key and is reused by all three loops below.
        Dim item As String = ""
        Dim rowIndex As Integer
        With Vessel
            ' Each of the three blocks follows the same rule. A non-empty collection enables its
            ' group box and refills its grid, and an empty one clears the grid and disables the
            ' box. The fuel count alone decides whether gboxEnginesDetails is enabled.
            If .VesselFuels.FuelsCollection.Count <> 0 Then
                gboxEnginesDetails.Enabled = True
                ' Clearing before filling stops rows from piling up when procRefreshData is called
                ' again on an open dialog.
                dbgFuelMatrix.Rows.Clear()
                For ii As Integer = 0 To .VesselFuels.FuelsCollection.Count - 1
                    ' The key is fetched by position with ElementAt and then used to index the
                    ' collection, so rows appear in the collection's enumeration order. For
                    ' example, with three fuels, ii runs 0 to 2 and adds three rows.
                    item = .VesselFuels.FuelsCollection.ElementAt((ii)).Key
                    ' Rows.Add returns the index of the new row, and that index is used to fill
                    ' its cells.
                    rowIndex = dbgFuelMatrix.Rows.Add(New DataGridViewRow)
                    ' Cells are addressed by column name. These strings must match the grid's
                    ' column names, or the assignment fails at run time.
                    dbgFuelMatrix.Rows(rowIndex).Cells("ItemStamp").Value = .VesselFuels.FuelsCollection(item).ItemStamp
                    dbgFuelMatrix.Rows(rowIndex).Cells("FuelName").Value = .VesselFuels.FuelsCollection(item).FuelName
                    dbgFuelMatrix.Rows(rowIndex).Cells("MERefers").Value = .VesselFuels.FuelsCollection(item).MERefers
                    dbgFuelMatrix.Rows(rowIndex).Cells("AERefers").Value = .VesselFuels.FuelsCollection(item).AERefers
                    dbgFuelMatrix.Rows(rowIndex).Cells("BoilerRefers").Value = .VesselFuels.FuelsCollection(item).BoilerRefers
                    dbgFuelMatrix.Rows(rowIndex).Cells("IncineratorRefers").Value = .VesselFuels.FuelsCollection(item).IncineratorRefers
                    dbgFuelMatrix.Rows(rowIndex).Cells("OtherRefers").Value = .VesselFuels.FuelsCollection(item).OtherRefers
                    ' CF is the only value here converted with ToString before it is stored. The
                    ' other cells receive the property values as they are.
                    dbgFuelMatrix.Rows(rowIndex).Cells("CoalCoeficient").Value = .VesselFuels.FuelsCollection(item).CF.ToString
                Next
            Else
                ' The grid is cleared even when the collection is empty, so rows from an earlier
                ' refresh do not remain.
                dbgFuelMatrix.Rows.Clear()
                gboxEnginesDetails.Enabled = False
            End If
            ' The oil grid follows the fuel pattern, but it keys its stamp column as "Stamp"
            ' rather than "ItemStamp".
            If .VesselOils.OilsCollection.Count <> 0 Then
                gboxOils.Enabled = True
                dbgOilsMatrix.Rows.Clear()
                For ii As Integer = 0 To .VesselOils.OilsCollection.Count - 1
                    item = .VesselOils.OilsCollection.ElementAt((ii)).Key
                    rowIndex = dbgOilsMatrix.Rows.Add(New DataGridViewRow)
                    ' The stamp goes into the column named "Stamp", which is distinct from the
                    ' fuel grid's "ItemStamp" column.
                    dbgOilsMatrix.Rows(rowIndex).Cells("Stamp").Value = .VesselOils.OilsCollection(item).ItemStamp
                    dbgOilsMatrix.Rows(rowIndex).Cells("OilName").Value = .VesselOils.OilsCollection(item).OilName
                    dbgOilsMatrix.Rows(rowIndex).Cells("Refers").Value = .VesselOils.OilsCollection(item).Refers
                    dbgOilsMatrix.Rows(rowIndex).Cells("OilDescription").Value = .VesselOils.OilsCollection(item).OilDescription
                Next
            Else
                dbgOilsMatrix.Rows.Clear()
                gboxOils.Enabled = False
            End If
            ' The cargo grid follows the same pattern, with column names prefixed "Cargo".
            If .VesselCargoes.CargoesCollection.Count <> 0 Then
                gboxCargoes.Enabled = True
                dbgCargoesMatrix.Rows.Clear()
                For ii As Integer = 0 To .VesselCargoes.CargoesCollection.Count - 1
                    item = .VesselCargoes.CargoesCollection.ElementAt((ii)).Key
                    rowIndex = dbgCargoesMatrix.Rows.Add(New DataGridViewRow)
                    dbgCargoesMatrix.Rows(rowIndex).Cells("CargoStamp").Value = .VesselCargoes.CargoesCollection(item).ItemStamp
                    dbgCargoesMatrix.Rows(rowIndex).Cells("CargoName").Value = .VesselCargoes.CargoesCollection(item).CargoName
                    dbgCargoesMatrix.Rows(rowIndex).Cells("CargoUnit").Value = .VesselCargoes.CargoesCollection(item).CargoUnit
                    ' The cargo Refers value goes into the "CargoRefers" column, unlike the oil
                    ' grid, which uses a plain "Refers" column.
                    dbgCargoesMatrix.Rows(rowIndex).Cells("CargoRefers").Value = .VesselCargoes.CargoesCollection(item).Refers
                    dbgCargoesMatrix.Rows(rowIndex).Cells("CargoComments").Value = .VesselCargoes.CargoesCollection(item).Comments
                Next
            Else
                ' An empty cargo collection clears the grid and disables gboxCargoes, in the same
                ' way as the fuel and oil cases.
                dbgCargoesMatrix.Rows.Clear()
                gboxCargoes.Enabled = False
            End If
        End With
    End Sub
End Class
