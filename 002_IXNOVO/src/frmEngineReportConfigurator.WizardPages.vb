' Runs the pages of an engine report wizard, steered by the string flagNewEditMode, which the two
' check buttons set to "New" or "Edit" and which starts as "Edit" on load. Page one seeds the
' engine count editors, page two builds a new EngineReport or keeps the current one and lays out
' one engine control per main and auxiliary engine, and page three validates those controls,
' writes them back, builds or checks the report structure and binds the item grid. Page two must
' commit before page three, because page three works only on the controls page two added. Stepping
' back from page three disposes those controls so page two can rebuild them.
Partial Public Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEngineReportConfigurator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim formGraphics As Graphics = CreateGraphics()
        ' At any DPI other than 96, every listed font is rescaled by 100/DpiX. For example, a 9 pt
        ' font at 120 DPI becomes 9*100/120 = 7.5 pt. At exactly 96 DPI the fonts are left alone
        ' rather than scaled to 9.375 pt. The title, caption and group row fonts pass
        ' FontStyle.Bold again because New Font(family, size) would otherwise drop the style.
        If formGraphics.DpiX <> 96 Then
            Me.Font = New Font(Font.FontFamily, Font.Size * 100 / formGraphics.DpiX)
            wizEngineReport.Font = New Font(wizEngineReport.Font.FontFamily, wizEngineReport.Font.Size * 100 / formGraphics.DpiX)
            wizEngineReport.Appearance.ExteriorPage.Font = New Font(wizEngineReport.Appearance.ExteriorPage.Font.FontFamily, wizEngineReport.Appearance.ExteriorPage.Font.Size * 100 / formGraphics.DpiX)
            wizEngineReport.Appearance.ExteriorPageTitle.Font = New Font(wizEngineReport.Appearance.ExteriorPageTitle.Font.FontFamily, wizEngineReport.Appearance.ExteriorPageTitle.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            wizEngineReport.Appearance.Page.Font = New Font(wizEngineReport.Appearance.Page.Font.FontFamily, wizEngineReport.Appearance.Page.Font.Size * 100 / formGraphics.DpiX)
            wizEngineReport.Appearance.PageTitle.Font = New Font(wizEngineReport.Appearance.PageTitle.Font.FontFamily, wizEngineReport.Appearance.PageTitle.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)

            gboxNewEdit.AppearanceCaption.Font = New Font(gboxNewEdit.AppearanceCaption.Font.FontFamily, gboxNewEdit.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            gboxEngineNumbers.AppearanceCaption.Font = New Font(gboxEngineNumbers.AppearanceCaption.Font.FontFamily, gboxEngineNumbers.AppearanceCaption.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)

            chkbtnNewEngineReport.Font = New Font(chkbtnNewEngineReport.Font.FontFamily, chkbtnNewEngineReport.Font.Size * 100 / formGraphics.DpiX)
            chkcbtEditEngineReport.Font = New Font(chkcbtEditEngineReport.Font.FontFamily, chkcbtEditEngineReport.Font.Size * 100 / formGraphics.DpiX)
            cbtSaveERConfiguration.Font = New Font(cbtSaveERConfiguration.Font.FontFamily, cbtSaveERConfiguration.Font.Size * 100 / formGraphics.DpiX)
            cbtLoadERConfiguration.Font = New Font(cbtLoadERConfiguration.Font.FontFamily, cbtLoadERConfiguration.Font.Size * 100 / formGraphics.DpiX)
            spinMENumber.Font = New Font(spinMENumber.Font.FontFamily, spinMENumber.Font.Size * 100 / formGraphics.DpiX)
            spinAENumber.Font = New Font(spinAENumber.Font.FontFamily, spinAENumber.Font.Size * 100 / formGraphics.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / formGraphics.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / formGraphics.DpiX)

            gridEngineReportItems.Font = New Font(gridEngineReportItems.Font.FontFamily, gridEngineReportItems.Font.Size * 100 / formGraphics.DpiX)

            gviewMainView.Appearance.GroupRow.Font = New Font(gviewMainView.Appearance.GroupRow.Font.FontFamily, gviewMainView.Appearance.GroupRow.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            colEngineName.AppearanceHeader.Font = New Font(colEngineName.AppearanceHeader.Font.FontFamily, colEngineName.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colEngineName.AppearanceCell.Font = New Font(colEngineName.AppearanceCell.Font.FontFamily, colEngineName.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            colEngineBlockNumber.AppearanceHeader.Font = New Font(colEngineBlockNumber.AppearanceHeader.Font.FontFamily, colEngineBlockNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colEngineBlockNumber.AppearanceCell.Font = New Font(colEngineBlockNumber.AppearanceCell.Font.FontFamily, colEngineBlockNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            colAlterNumber.AppearanceHeader.Font = New Font(colAlterNumber.AppearanceHeader.Font.FontFamily, colAlterNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colAlterNumber.AppearanceCell.Font = New Font(colAlterNumber.AppearanceCell.Font.FontFamily, colAlterNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            colIsCommon.AppearanceHeader.Font = New Font(colIsCommon.AppearanceHeader.Font.FontFamily, colIsCommon.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colIsCommon.AppearanceCell.Font = New Font(colIsCommon.AppearanceCell.Font.FontFamily, colIsCommon.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            colComponentNumber.AppearanceHeader.Font = New Font(colComponentNumber.AppearanceHeader.Font.FontFamily, colComponentNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colComponentNumber.AppearanceCell.Font = New Font(colComponentNumber.AppearanceCell.Font.FontFamily, colComponentNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            colItemName.AppearanceHeader.Font = New Font(colItemName.AppearanceHeader.Font.FontFamily, colItemName.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colItemName.AppearanceCell.Font = New Font(colItemName.AppearanceCell.Font.FontFamily, colItemName.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
            colJobNumber.AppearanceHeader.Font = New Font(colJobNumber.AppearanceHeader.Font.FontFamily, colJobNumber.AppearanceHeader.Font.Size * 100 / formGraphics.DpiX)
            colJobNumber.AppearanceCell.Font = New Font(colJobNumber.AppearanceCell.Font.FontFamily, colJobNumber.AppearanceCell.Font.Size * 100 / formGraphics.DpiX)
        End If
        ' The Graphics object from CreateGraphics is only needed to read DpiX, so it is released
        ' here.
        formGraphics.Dispose()

        ' Edit is the default mode until a check button changes it, and every PageCommit handler
        ' branches on this value.
        flagNewEditMode = "Edit"

        ' The splash screen is closed before the buttons are prepared and the form becomes usable.
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Seeds the spin editors on page two. New mode starts at one main and one auxiliary engine.
    ''' Edit mode shows the counts stored in the current EngineReport, so EngineReport must already
    ''' be set when Edit is chosen.
    ''' </summary>
    Private Sub Page1NewEdit_PageCommit(sender As Object, e As EventArgs) Handles Page1NewEdit.PageCommit
        Select Case flagNewEditMode
            Case "New"
                spinMENumber.Value = 1
                spinAENumber.Value = 1
            Case "Edit"
                spinMENumber.Value = EngineReport.NumberMEngines
                spinAENumber.Value = EngineReport.NumberAEngines
        End Select
        ' Leaving page one sets flagCanClose to False.
        flagCanClose = False
    End Sub

    ''' <summary>
    ''' Places one ctrlEngineReportEngine per engine side by side in scrEngineConfigurationBase.
    ''' Main engines come first, then a further 5 px gap, then auxiliary engines. Despite its name,
    ''' engineCtrlTop is the running horizontal offset used for Left.
    ''' </summary>
    Private Sub Page2NumberEngines_PageCommit(sender As Object, e As EventArgs) Handles Page2NumberEngines.PageCommit
        Dim engCounter As Integer
        Dim engineCtrlTop As Integer = 5
        Dim formGraphics As Graphics = CreateGraphics()
        ' The scale factor is DpiX/96, for example 120/96 = 1.25. It enlarges the fixed top margin
        ' and the spacing step, and it does not change the controls themselves.
        Dim flagScale As Single = 1
        If formGraphics.DpiX = 96 Then
            flagScale = 1
        Else
            flagScale = formGraphics.DpiX / 96
        End If
        formGraphics.Dispose()

        Select Case flagNewEditMode

            Case "New"
                ' Only New mode builds a report, taking its counts from the spin editors rounded
                ' by CInt. The constructor takes the auxiliary count before the main count.
                EngineReport = New clsEREngineReport(CInt(spinAENumber.Value), CInt(spinMENumber.Value), Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel)
            ' Edit mode keeps the existing EngineReport as it is, so spin editor values are not
            ' applied to it here.
            Case "Edit"

        End Select

        For engCounter = 0 To EngineReport.MEngines.Count - 1
            Dim engineCtrl As New ctrlEngineReportEngine(EngineReport.MEngines.ElementAt(engCounter).Value)
            engineCtrl.Top = CInt(10 * flagScale)
            engineCtrl.Left = engineCtrlTop
            scrEngineConfigurationBase.Controls.Add(engineCtrl)
            ' Each step advances by the control width times the scale, plus 5 px, plus another 10
            ' px when scaled up. With a width of 200, the step is 205 px at 96 DPI and 250+5+10 =
            ' 265 px at 120 DPI.
            engineCtrlTop = engineCtrlTop + CInt(engineCtrl.Width * flagScale)
            engineCtrlTop = engineCtrlTop + 5
            If flagScale > 1 Then engineCtrlTop = engineCtrlTop + 10
        Next
        engineCtrlTop = engineCtrlTop + 5
        For engCounter = 0 To EngineReport.AEngines.Count - 1
            Dim engineCtrl As New ctrlEngineReportEngine(EngineReport.AEngines.ElementAt(engCounter).Value)
            engineCtrl.Top = CInt(10 * flagScale)
            engineCtrl.Left = engineCtrlTop
            scrEngineConfigurationBase.Controls.Add(engineCtrl)
            engineCtrlTop = engineCtrlTop + CInt(engineCtrl.Width * flagScale)
            engineCtrlTop = engineCtrlTop + 5
            If flagScale > 1 Then engineCtrlTop = engineCtrlTop + 10
        Next
    End Sub

    ''' <summary>
    ''' Calls ValidateControls on every engine control without stopping at the first failure. The
    ''' page is valid only if all of them pass.
    ''' </summary>
    Private Sub Page3EnginesConfigurations_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles Page3EnginesConfigurations.PageValidating
        Dim allOKsignal As Boolean = True
        For Each aContrl As Control In scrEngineConfigurationBase.Controls
            If Not TryCast(aContrl, ctrlEngineReportEngine).ValidateControls Then allOKsignal = False
        Next
        e.Valid = allOKsignal
    End Sub

    ''' <summary>
    ''' SetEngine runs first so that GenerateStructure or VerifyStructure sees the values just
    ''' entered on each engine control.
    ''' </summary>
    Private Sub Page3EnginesConfigurations_PageCommit(sender As Object, e As EventArgs) Handles Page3EnginesConfigurations.PageCommit

        For Each aContr As Control In scrEngineConfigurationBase.Controls
            TryCast(aContr, ctrlEngineReportEngine).SetEngine()
        Next

        Select Case flagNewEditMode
            Case "New"
                ' New mode generates the structure from scratch, while Edit mode verifies the
                ' existing one against the vessel. Both then bind a fresh
                ' clsEREngineReportItemsList to the grid.
                EngineReport.GenerateStructure(Vessel)
                Dim structureList As New clsEREngineReportItemsList(EngineReport)
                ' flagLoadingData is True only while the new list is bound and the view refreshed.
                ' It is reset only if neither step throws.
                flagLoadingData = True
                gridEngineReportItems.DataSource = structureList
                gridEngineReportItems.MainView.RefreshData()
                flagLoadingData = False

            Case "Edit"
                EngineReport.VerifyStructure(Vessel)
                Dim structureList As New clsEREngineReportItemsList(EngineReport)
                flagLoadingData = True
                gridEngineReportItems.DataSource = structureList
                gridEngineReportItems.MainView.RefreshData()
                flagLoadingData = False
        End Select

    End Sub

    ''' <summary>
    ''' Page two's commit adds a fresh set of engine controls every time, so stepping back from page
    ''' three must remove the old set. Without this, controls would pile up in the container.
    ''' </summary>
    Private Sub Page3EnginesConfigurations_PageRollback(sender As Object, e As EventArgs) Handles Page3EnginesConfigurations.PageRollback
        ' The controls are copied with ToList before the loop, because disposing a control removes
        ' it from its parent's Controls collection, which would change the collection while it is
        ' being enumerated.
        For Each aContr As Control In scrEngineConfigurationBase.Controls.OfType(Of Control)().ToList()
            aContr.Dispose()
        Next
        scrEngineConfigurationBase.Controls.Clear()
        scrEngineConfigurationBase.Refresh()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Checking this button selects New and unchecking it selects Edit. The Edit button handler
    ''' below does the opposite, so whichever handler runs last decides the mode.
    ''' </summary>
    Private Sub chkbtnNewEngineReport_CheckedChanged(sender As Object, e As EventArgs) Handles chkbtnNewEngineReport.CheckedChanged
        Dim checkedSig As Boolean = True
        ' The Boolean Checked state is matched against checkedSig, which holds True, so this
        ' Select Case works as an If/Else.
        Select Case TryCast(sender, DevExpress.XtraEditors.CheckButton).Checked
            Case checkedSig
                flagNewEditMode = "New"
            Case Else
                flagNewEditMode = "Edit"
        End Select
    End Sub

    ''' <summary>
    ''' Mirror of the New button handler: checked selects Edit and unchecked selects New.
    ''' </summary>
    Private Sub chkcbtEditEngineReport_CheckedChanged(sender As Object, e As EventArgs) Handles chkcbtEditEngineReport.CheckedChanged
        Dim checkedSig As Boolean = True
        Select Case TryCast(sender, DevExpress.XtraEditors.CheckButton).Checked
            Case checkedSig
                flagNewEditMode = "Edit"
            Case Else
                flagNewEditMode = "New"
        End Select
    End Sub

End Class
