' Validates the daily report item sections CE, CO and MA, and keeps the parent form's monitoring
' list in step with what the checks find. Each field check first focuses the control and then
' focuses cbtHelp, so WinForms raises the control's Validating event before funIsInvalidField or
' funIsInvalidMessage reads the outcome. The Validating handlers at the end check numeric ranges.
' Once the CO item is completed, they add or remove monitoring entries keyed by a monitoring
' number and DRItemQueue. Every monitoring change goes through ParentForm cast to frmVessel, so
' the control must be hosted on an frmVessel, and each change is followed by GetMonitoringData to
' refresh.
Imports DevExpress.Office.Utils
Imports DevExpress.Pdf
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraReports.Expressions
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class ctrlDRItem
    Inherits UserControl

#Region " Daily Report - Monitoring Related Functions "

    ''' <summary>
    ''' Checks the fuel consumption grid and then the oil consumption grid, and stops at the first
    ''' failure, so a bad fuel grid means the oil grid is never checked. Moving focus to cbtHelp
    ''' first takes focus away from whatever control was being edited, so its validation runs before
    ''' the grid is examined.
    ''' </summary>
    Private Function funValidateControlsCEMonitoring() As Boolean

        'CE
        'Fuel Oil Consumption
        cbtHelp.Focus()
        If Not dbgItemFuelConsumptionValidated() Then Return False
        cbtHelp.Focus()
        If Not dbgItemOilConsumptionValidated() Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Unlike funValidateControlsCO, this runs every check and only clears Ret on a failure, so one
    ''' pass marks every bad control. It also records or removes the monitoring entries 1401 to 1404
    ''' for the four date pickers.
    ''' </summary>
    Private Function funValidateControlsCOMonitoring() As Boolean
        Dim Ret As Boolean = True

        'CO
        'Discharging commenced and completed
        If dtpCODisCome.Value <> CType(ParentForm, frmVessel).DailyReport.DRHeader.DateDRBegin Then
            provErrEntry.SetError(dtpCODisCome, "Discharging commenced date – improper or missing")
            ' A failed check creates monitoring 1401 for this report number and item position.
            ' AddIfNewMonitoringItem keeps a repeated validation from adding a second copy, and
            ' GetMonitoringData(False, True) refreshes the parent after the addition.
            Dim Monitoring As New clsDRMonitoring(1401, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Ret = False
        Else
            provErrEntry.SetError(dtpCODisCome, "")
            ' A passing check clears the error text and drops any 1401 entry for this item
            ' position, then refreshes with the second argument False. The same add/remove pattern
            ' follows for 1402, 1403 and 1404.
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1401, DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        If dtpCODisComp.Value <> CType(ParentForm, frmVessel).DailyReport.DRHeader.DateDRBegin Then
            provErrEntry.SetError(dtpCODisComp, "Discharging completed date – improper or missing")
            Dim Monitoring As New clsDRMonitoring(1402, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Ret = False
        Else
            provErrEntry.SetError(dtpCODisComp, "")
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1402, DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        'Loading commenced and completed
        If dtpCOLoadCome.Value <> CType(ParentForm, frmVessel).DailyReport.DRHeader.DateDRBegin Then
            provErrEntry.SetError(dtpCOLoadCome, "Loading commenced date – improper or missing")
            Dim Monitoring As New clsDRMonitoring(1403, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Ret = False
        Else
            provErrEntry.SetError(dtpCOLoadCome, "")
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1403, DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        If dtpCOLoadComp.Value <> CType(ParentForm, frmVessel).DailyReport.DRHeader.DateDRBegin Then
            provErrEntry.SetError(dtpCOLoadComp, "Loading completed date – improper or missing")
            Dim Monitoring As New clsDRMonitoring(1404, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
            CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
            CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Ret = False
        Else
            provErrEntry.SetError(dtpCOLoadComp, "")
            CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1404, DRItemQueue)
            CType(ParentForm, frmVessel).GetMonitoringData(False, False)
        End If
        'Discharging commenced and completed - time
        txtCODisComeHour.Focus()
        cbtHelp.Focus()
        ' A failure only sets Ret to False and the checks go on. The focus-then-cbtHelp step
        ' before each check is what makes the text box's own Validating handler run.
        If funIsInvalidField(txtCODisComeHour) Then Ret = False

        txtCODisCompHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODisCompHour) Then Ret = False

        'Loading commenced and completed - time
        txtCOLoadComeHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOLoadComeHour) Then Ret = False

        txtCOLoadCompHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOLoadCompHour) Then Ret = False
        'Garbage
        txtCOGarbage.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOGarbage) Then Ret = False
        'Total F.W. received
        txtCOFW.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFW) Then Ret = False

        txtCOFWOnBoard.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFWOnBoard) Then Ret = False
        'Total cargo on board
        txtCOTotalCargoOnBoard.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOTotalCargoOnBoard) Then Ret = False

        ' Total cargo on board must pass both the field check and funIsInvalidMessage. In this
        ' version water density, free DWT, free volume and both drafts also get the message check,
        ' which funValidateControlsCO leaves out for those fields.
        If funIsInvalidMessage(txtCOTotalCargoOnBoard) Then Ret = False
        'DWT carried
        txtCODWTCarried.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODWTCarried) Then Ret = False
        If funIsInvalidMessage(txtCODWTCarried) Then Ret = False
        'Water density
        txtCOWaterDensity.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOWaterDensity) Then Ret = False
        If funIsInvalidMessage(txtCOWaterDensity) Then Ret = False
        'Free DWT
        txtCOFreeDWT.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFreeDWT) Then Ret = False
        If funIsInvalidMessage(txtCOFreeDWT) Then Ret = False
        'Free Volume
        txtCOFreeVolume.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFreeVolume) Then Ret = False
        If funIsInvalidMessage(txtCOFreeVolume) Then Ret = False
        'Draft at departure
        txtCODraftAFT.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODraftAFT) Then Ret = False
        If funIsInvalidMessage(txtCODraftAFT) Then Ret = False
        txtCODraftFWD.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODraftFWD) Then Ret = False
        If funIsInvalidMessage(txtCODraftFWD) Then Ret = False

        'Cargo discharged grid
        cbtHelp.Focus()
        ' The cargo grids are checked last. A failure here only clears Ret, so every earlier field
        ' has already been validated and marked.
        If Not dbgItemCargoDischargedValidated() Then Ret = False
        'Cargo loaded grid
        cbtHelp.Focus()
        If Not dbgItemCargoLoadedValidated() Then Ret = False

        Return Ret
    End Function
    ''' <summary>
    ''' Validates the MA section in screen order and returns False at the first failing control, so
    ''' only the earliest problem is reported. Focus ends on cbtHelp in every case.
    ''' </summary>
    Private Function funValidateControlsMA() As Boolean
        'Owner voyage No.
        txtMAOwnerVoyageDayNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAOwnerVoyageDayNo) Then Return False
        'Charterer voyage No.
        txtMAChartererVoyageDayNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAChartererVoyageDayNo) Then Return False
        'Time zone <Zona czasowa>
        cmbMATimeZone.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMATimeZone) Then Return False
        If funIsInvalidMessage(cmbMATimeZone) Then Return False
        'Daily shift from	18:00	    to	06:00	<Wacht od (LT)     do (LT)>
        txtMAFromUTC.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAFromUTC) Then Return False
        ' A From time whose text is exactly "  :" (no digits around the colon) is rejected with a
        ' message box, but only while the MA item is being edited and is not yet completed. A
        ' completed item skips this extra check.
        If DRMAItemIsEdited AndAlso Not DRItemMAIsCompleted AndAlso txtMAFromUTC.Text = "  :" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper From(LT) time", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        txtMAToUTC.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAToUTC) Then Return False
        ' Applies the same unfilled-time rule to the To time, under the same edited and
        ' not-completed condition.
        If DRMAItemIsEdited AndAlso Not DRItemMAIsCompleted AndAlso txtMAToUTC.Text = "  :" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper To(LT) time", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        'Weather (general)	    good	    <Pogoda (ogólnie)    dobra>
        cmbMAWeatherGeneral.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAWeatherGeneral) Then Return False
        'Wind direction	        northwards	<Wiatr z kierunku    strona>
        cmbMAWindDirection.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAWindDirection) Then Return False
        'Wind Force	            7	        <Sila >
        cmbMAWindForce.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAWindForce) Then Return False
        'Hull direction
        cmbMAHullDirection.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAHullDirection) Then Return False
        'Sea state	            3	        <Stan morza          3     >
        cmbMASeaState.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMASeaState) Then Return False
        'Voyage distance	6.40	        <Przebyta odleglosc  6.40  >
        txtMAEOSP.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAEOSP) Then Return False
        txtMACOSP.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMACOSP) Then Return False
        'Berthed	            19:30	    <Do: stania		   19:30  >
        txtMABerthed.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMABerthed) Then Return False
        'Unberthed	               	    <Z: stania	          	  >
        txtMAUnberthed.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAUnberthed) Then Return False
        'Distance	            6.20	    <Odleglos            6.20  >
        txtMADistance.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADistance) Then Return False

        'Number of recorders	2	        <liczba rejestratorow 2    >
        txtMANOR.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMANOR) Then Return False
        'Number of pilots	    3	        <liczba pilotow       3    >
        txtMAPilotsNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAPilotsNo) Then Return False
        'Number of tugs	        2	        <liczba holownikow    2    >
        txtMATugsNo.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMATugsNo) Then Return False

        'Next port	            KRAGUJEVAC	<Nastepny port	  KRAGUJEVAC>
        cmbMANextPort.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMANextPort) Then Return False
        ' Next port, port or local, and anchor operation each need both the field check and the
        ' message check to pass.
        If funIsInvalidMessage(cmbMANextPort) Then Return False
        'Port or local	        P	        <port czy akwen  P         >
        cmbMAPortsLocal.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAPortsLocal) Then Return False
        If funIsInvalidMessage(cmbMAPortsLocal) Then Return False
        'Anchor operation	<Operacja kotwiczna>
        cmbMAAnchorOperation.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(cmbMAAnchorOperation) Then Return False
        If funIsInvalidMessage(cmbMAAnchorOperation) Then Return False
        'Anchor (m3)	            82	    <Kotwica (m3)     82     >
        txtMAAnchor.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMAAnchor) Then Return False

        'Draft at arrival	    AFT     2.20m   FWD     2.23m	<Zanurzenie przy przyjsciu    DZ     2.20m    DR     2.23m>
        txtMADraftAFT.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADraftAFT) Then Return False
        txtMADraftFWD.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADraftFWD) Then Return False

        'Distance to next port	950	    <Odleglosc od nast. portu 950>
        txtMADistanceNextPort.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtMADistanceNextPort) Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Runs the same grid checks as funValidateControlsCEMonitoring, in the same order and with the
    ''' same early return.
    ''' </summary>
    Private Function funValidateControlsCE() As Boolean

        'CE
        'Fuel Oil Consumption
        cbtHelp.Focus()
        If Not dbgItemFuelConsumptionValidated() Then Return False
        cbtHelp.Focus()
        If Not dbgItemOilConsumptionValidated() Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Validates the CO fields and grids, returning False at the first failure. Unlike
    ''' funValidateControlsCOMonitoring, it neither compares the date pickers with the report start
    ''' nor touches the monitoring list.
    ''' </summary>
    Private Function funValidateControlsCO() As Boolean
        'CO
        'Discharging commenced
        txtCODisComeHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODisComeHour) Then Return False
        'Discharging completed
        txtCODisCompHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODisCompHour) Then Return False
        'Loading commenced
        txtCOLoadComeHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOLoadComeHour) Then Return False
        'Loading completed
        txtCOLoadCompHour.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOLoadCompHour) Then Return False
        'Garbage
        txtCOGarbage.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOGarbage) Then Return False
        'Total F.W. received
        txtCOFW.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFW) Then Return False
        'F.W. on board
        txtCOFWOnBoard.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFWOnBoard) Then Return False
        'Total cargo on board
        txtCOTotalCargoOnBoard.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOTotalCargoOnBoard) Then Return False
        ' In this version only total cargo on board and DWT carried get the message check; the
        ' later fields get the field check alone.
        If funIsInvalidMessage(txtCOTotalCargoOnBoard) Then Return False
        'DWT carried
        txtCODWTCarried.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODWTCarried) Then Return False
        If funIsInvalidMessage(txtCODWTCarried) Then Return False
        'Water density
        txtCOWaterDensity.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOWaterDensity) Then Return False
        'Free DWT
        txtCOFreeDWT.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFreeDWT) Then Return False
        'Free Volume
        txtCOFreeVolume.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCOFreeVolume) Then Return False
        'Draft at departure
        txtCODraftAFT.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODraftAFT) Then Return False
        txtCODraftFWD.Focus()
        cbtHelp.Focus()
        If funIsInvalidField(txtCODraftFWD) Then Return False
        'Cargo discharged grid
        cbtHelp.Focus()
        If Not dbgItemCargoDischargedValidated() Then Return False
        'Cargo loaded grid
        cbtHelp.Focus()
        If Not dbgItemCargoLoadedValidated() Then Return False

        Return True
    End Function

#End Region

#Region " Validating Controls "

    ''' <summary>
    ''' Shared Validating handler for six plain numeric text boxes, including the tug and pilot
    ''' counts, fresh water, garbage and distance to next port. The sender is cast to TextBox, so
    ''' only TextBox controls may be wired here, and the number check is handed to
    ''' procValidateTxtNumber together with the event's Cancel flag.
    ''' </summary>
    Private Sub txtNumericValidation(sender As Object, e As CancelEventArgs) Handles _
        txtMATugsNo.Validating, txtMAPilotsNo.Validating, txtCOFW.Validating, _
        txtCOGarbage.Validating, txtCOFWOnBoard.Validating, txtMADistanceNextPort.Validating
        Dim txtBoxCurrent As TextBox = CType(sender, TextBox)

        procValidateTxtNumber(txtBoxCurrent, e.Cancel)
    End Sub
    Private Sub txtCOWaterDensity_Validating(sender As Object, e As CancelEventArgs) Handles txtCOWaterDensity.Validating
        Dim txtBoxCurrent As TextBox = CType(sender, TextBox)

        ' The range bounds are passed as strings. The outcome is read back through provErrEntry,
        ' where a non-empty error text means the value failed.
        procValidateTxtNumericInRange(txtBoxCurrent, e.Cancel, "1", "1,060")

        ' Monitoring 1433 is kept in step only once the CO item is completed; before that, only
        ' the error text reflects the check.
        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtBoxCurrent) <> "" Then
                Dim Monitoring As New clsDRMonitoring(1433, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1433, DRItemQueue)
                CType(ParentForm, frmVessel).GetMonitoringData(False, False)
            End If
        End If
    End Sub
    Private Sub txtCODWTCarried_Validating(sender As Object, e As CancelEventArgs) Handles txtCODWTCarried.Validating
        Dim txtBoxCurrent As TextBox = CType(sender, TextBox)

        ' DWT carried must lie between 0 and 25000 by the range helper before any comparison with
        ' cargo is made.
        procValidateTxtNumericInRange(txtBoxCurrent, e.Cancel, "0", "25000")

        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtBoxCurrent) <> "" Then
                ' A range failure records monitoring 1431. The DWT-versus-cargo comparison below
                ' is then skipped, so any existing 1432 entry is left as it is.
                Dim Monitoring As New clsDRMonitoring(1431, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                'Remove monitoring for < 0 DWT
                CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1431, DRItemQueue)
                'Remove monitoring for DWT is higher than cargo
                CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1432, DRItemQueue)
                ' Both 1431 and 1432 are removed before the cargo comparison, so 1432 is rebuilt
                ' from scratch on every validation instead of surviving from an earlier value.
                CType(ParentForm, frmVessel).GetMonitoringData(False, False)

                ' The DWT-versus-cargo rule applies only while the item is being edited, the
                ' vessel is not a timetable vessel, and the item type is "Port".
                If _DRItemIsEdited AndAlso Not (CType(ParentForm, frmVessel).Vessel.VesselStatus.IsTimetableVessel) AndAlso _DRIType = "Port" Then
                    ' Both texts must parse as numbers. The plain And evaluates both IsNumeric
                    ' calls, which is harmless here, and the later Single conversions follow the
                    ' current culture's number format.
                    If IsNumeric(txtBoxCurrent.Text) And IsNumeric(txtCOTotalCargoOnBoard.Text) Then
                        If CType(txtCOTotalCargoOnBoard.Text, Single) > 0 Then
                            ' DWT must be strictly greater than cargo. For example, cargo 12000
                            ' with DWT 12000 satisfies cargo >= DWT, so 1432 is recorded and the
                            ' error is shown. Cargo 12000 with DWT 15000 falls to the Else branch.
                            If CType(txtCOTotalCargoOnBoard.Text, Single) >= CType(txtBoxCurrent.Text, Single) Then
                                Dim Monitoring As New clsDRMonitoring(1432, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
                                provErrEntry.SetError(txtBoxCurrent, "DWT carried [t] – required greater than cargo on board")
                            Else
                                'Remove monitoring for DWT is higher than cargo
                                CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1432, DRItemQueue)
                                CType(ParentForm, frmVessel).GetMonitoringData(False, False)
                                ' Only this handler's own comparison message is cleared. An error
                                ' text set by the range helper for some other reason is left in
                                ' place.
                                If provErrEntry.GetError(txtBoxCurrent) = "DWT carried [t] – required greater than cargo on board" Then
                                    provErrEntry.SetError(txtBoxCurrent, "")
                                End If
                            End If
                        Else
                            ' When cargo on board is 0 or less, DWT carried is reset to "0" and no
                            ' comparison is made.
                            txtBoxCurrent.Text = "0"
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub txtCOTotalCargoOnBoard_Validating(sender As Object, e As CancelEventArgs) Handles txtCOTotalCargoOnBoard.Validating
        Dim txtBoxCurrent As TextBox = CType(sender, TextBox)

        ' Cargo on board must lie between 0 and 20000. A range failure is recorded as monitoring
        ' 1419 once CO is completed.
        procValidateTxtNumericInRange(txtBoxCurrent, e.Cancel, "0", "20000")

        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtBoxCurrent) <> "" Then
                Dim Monitoring As New clsDRMonitoring(1419, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                'Remove monitoring for >= 0 Cargo on board
                CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1419, DRItemQueue)
                CType(ParentForm, frmVessel).GetMonitoringData(False, False)

                ' The zero-cargo rule runs for edited "Port" items. Unlike the DWT and free DWT
                ' handlers, there is no timetable vessel condition here.
                If _DRItemIsEdited AndAlso _DRIType = "Port" Then
                    If IsNumeric(txtBoxCurrent.Text) Then
                        If CType(txtBoxCurrent.Text, Single) = 0 Then
                            'Werid monitoring solution
                            Dim Cargo0MonitoringSolved As Boolean = False
                            Dim Cargo0MonitoringDefined As Boolean = False
                            Dim intCount As Integer
                            ' Searches the monitoring list for an entry 2402 belonging to this
                            ' item position. With an empty list the loop body never runs, so the
                            ' entry counts as undefined and unsolved.
                            For intCount = 0 To CType(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).MonitoringNumber = 2402 And CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).DRElementNumber = DRItemQueue Then
                                    Cargo0MonitoringDefined = True
                                    If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).MonitoringSolved Then
                                        Cargo0MonitoringSolved = True
                                    Else
                                        Cargo0MonitoringSolved = False
                                    End If
                                    Exit For
                                End If
                            Next
                            ' The notice goes through provMessage, not provErrEntry. It stays
                            ' until the matching 2402 entry is marked solved. For example, the
                            ' first time 0 is entered there is no 2402 entry, so the notice is
                            ' shown and the entry is added; a later validation after the entry is
                            ' solved clears the notice.
                            If Not Cargo0MonitoringSolved Then
                                provMessage.SetError(txtBoxCurrent, "Cargo on board [t] – required or 0")
                            Else
                                provMessage.SetError(txtBoxCurrent, "")
                            End If
                            ' A 2402 entry is added only when none exists for this position, so
                            ' revalidating a zero value never duplicates it or resets its solved
                            ' state.
                            If Not Cargo0MonitoringDefined Then
                                Dim Monitoring As New clsDRMonitoring(2402, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            'Remove monitoring for Cargo on board != 0
                            Dim intCount As Integer
                            ' When cargo is non-zero, any 2402 entry for this position is
                            ' withdrawn. The loop exits right after the removal, so it never goes
                            ' on indexing a list that has just shrunk.
                            For intCount = 0 To CType(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).MonitoringNumber = 2402 And CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).DRElementNumber = DRItemQueue Then
                                    ' An entry still marked IsNew is only dropped from the list.
                                    ' An existing one first gets UpdateDelete(False, "") and is
                                    ' then removed, so each kind of entry is withdrawn its own
                                    ' way.
                                    If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).IsNew Then
                                        CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2402, DRItemQueue)
                                        CType(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).UpdateDelete(False, "")
                                        CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2402, DRItemQueue)
                                        CType(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    Exit For
                                End If
                            Next
                            ' The zero-cargo notice is cleared whether or not a 2402 entry was
                            ' found.
                            provMessage.SetError(txtBoxCurrent, "")
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txtCOFreeDWT_Validating(sender As Object, e As CancelEventArgs) Handles txtCOFreeDWT.Validating
        Dim txtBoxCurrent As TextBox = CType(sender, TextBox)

        ' Free DWT must lie between 0 and 25000. A range failure is recorded as monitoring 1421
        ' once CO is completed.
        procValidateTxtNumericInRange(txtBoxCurrent, e.Cancel, "0", "25000")

        If _DRItemCOIsCompleted Then
            If provErrEntry.GetError(txtBoxCurrent) <> "" Then
                Dim Monitoring As New clsDRMonitoring(1421, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
            Else
                'Remove monitoring for < 0 Free DWT
                CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(1421, DRItemQueue)
                CType(ParentForm, frmVessel).GetMonitoringData(False, False)
                ' The zero free DWT rule needs a non-timetable vessel and an edited "Port" item.
                ' It mirrors the zero-cargo handling but uses monitoring number 2403.
                If Not (CType(ParentForm, frmVessel).Vessel.VesselStatus.IsTimetableVessel) AndAlso _DRItemIsEdited AndAlso _DRIType = "Port" Then
                    If IsNumeric(txtBoxCurrent.Text) Then
                        If CType(txtBoxCurrent.Text, Single) = 0 Then
                            'Werid monitoring solution
                            Dim FreeDWT0MonitoringSolved As Boolean = False
                            Dim FreeDWT0MonitoringDefined As Boolean = False
                            Dim intCount As Integer
                            ' Looks for entry 2403 at this item position. Finding it marks it as
                            ' defined, and its MonitoringSolved flag decides whether the notice is
                            ' shown.
                            For intCount = 0 To CType(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).MonitoringNumber = 2403 And CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).DRElementNumber = DRItemQueue Then
                                    FreeDWT0MonitoringDefined = True
                                    If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).MonitoringSolved Then
                                        FreeDWT0MonitoringSolved = True
                                    Else
                                        FreeDWT0MonitoringSolved = False
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not FreeDWT0MonitoringSolved Then
                                provMessage.SetError(txtBoxCurrent, "Free DWT [t] – required or 0")
                            Else
                                provMessage.SetError(txtBoxCurrent, "")
                            End If
                            ' Adds 2403 only if it is absent, so its solved state carries over
                            ' between validations.
                            If Not FreeDWT0MonitoringDefined Then
                                Dim Monitoring As New clsDRMonitoring(2403, CType(ParentForm, frmVessel).DailyReport.DRHeader.Number, DRItemQueue, "Starszy Oficer", _DRDatabaseConnectionString)
                                CType(ParentForm, frmVessel).MonitoringDailyReport.AddIfNewMonitoringItem(Monitoring)
                                CType(ParentForm, frmVessel).GetMonitoringData(False, True)
                            End If
                        Else
                            'Remove monitoring for FreeDWT != 0
                            Dim intCount As Integer
                            ' A non-zero free DWT withdraws entry 2403 the same way as for cargo:
                            ' new entries are only dropped, while existing ones go through
                            ' UpdateDelete first. The loop exits after the first match.
                            For intCount = 0 To CType(ParentForm, frmVessel).MonitoringDailyReport.Count - 1
                                If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).MonitoringNumber = 2403 And CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).DRElementNumber = DRItemQueue Then
                                    If CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).IsNew Then
                                        CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2403, DRItemQueue)
                                        CType(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    Else
                                        CType(ParentForm, frmVessel).MonitoringDailyReport.Item(intCount).UpdateDelete(False, "")
                                        CType(ParentForm, frmVessel).MonitoringDailyReport.RemoveMonitoringItem(2403, DRItemQueue)
                                        CType(ParentForm, frmVessel).GetMonitoringData(False, False)
                                    End If
                                    Exit For
                                End If
                            Next
                            provMessage.SetError(txtBoxCurrent, "")
                        End If
                    End If
                End If
            End If
        End If

    End Sub

#End Region

End Class
