' Lets the user choose vessels and passage filters, load the matching passage points into a grid,
' average them into result tables, save the settings and results to each chosen vessel's database,
' reopen saved settings, show a report and export to a compressed file. It is compiled only when
' VERSION_DX equals 23. Data flows from the checked names in cmbVessels into VesselsOptimized,
' then into a clsOPTIPoints built by procRefreshTable, then through CalculateOptimizationRezult
' into OPTIPointsAveraged and the results dialog. A refresh must come before Calculate, because
' Calculate reads OPTIPointsToAverage and reports "no data" while it is Nothing. flagCanClose is
' shared by the close prompt, save and export: a successful save sets it, while refresh, calculate
' and open clear it.
#If (VERSION_DX = 23) Then
Public Class dlgOptimizer

#Region "Declarations"

    ''' <summary>
    ''' True lets the form close without the "Close without save ?" prompt. It is set by a
    ''' successful save or a confirmed close, and export is refused while it is False.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Cleared before the vessel selection dialog opens in "OpenResults" mode and read after the
    ''' dialog closes. No code in this file sets it to a name, so a non-empty value has to come from
    ''' outside this file while the dialog is open.
    ''' </summary>
    Public flagSelectedVessel As String = ""
    ''' <summary>
    ''' Works like flagSelectedVessel, but for the "OpenReport" mode of the selection dialog.
    ''' </summary>
    Public flagReportedVessel As String = ""
    ''' <summary>
    ''' Replaced in the constructor by the caller's list. Its values supply VesselName for the combo
    ''' and DatabaseConnectionString for checking and loading saved settings.
    ''' </summary>
    Private VesselsToOptimization As New SortedList(Of String, clsVessel)
    ''' <summary>
    ''' Rebuilt on each save from the connection strings of the checked vessels. One settings save
    ''' and one Tm save are made per entry.
    ''' </summary>
    Private OPTITmsConnectionStrings As New ArrayList
    ''' <summary>
    ''' Starts empty. A new refresh replaces it with a fresh instance, and opening results replaces
    ''' it with one loaded from a vessel's database. Its IsEmpty value decides which results dialog
    ''' Calculate shows and whether export is allowed.
    ''' </summary>
    Public OPTISettings As New clsOPTISettings
    ''' <summary>
    ''' Read by save and export but not assigned anywhere in this file. When it is Nothing, the
    ''' exception is caught and reported as having no data.
    ''' </summary>
    Public OPTITms As clsOPTITms
    ''' <summary>
    ''' Names of the checked vessels. It is rebuilt from the combo's current checks on every refresh
    ''' and on every save.
    ''' </summary>
    Private VesselsOptimized As New ArrayList
    ''' <summary>
    ''' Nothing until the first successful refresh. Each refresh replaces it with the points loaded
    ''' for the current filters.
    ''' </summary>
    Private OPTIPointsToAverage As clsOPTIPoints
    ''' <summary>
    ''' Averaged points taken from OPTIPointsToAverage after each calculation. Its count is saved as
    ''' AveragedPassages.
    ''' </summary>
    Public OPTIPointsAveraged As New ArrayList
    ''' <summary>
    ''' Reset on each refresh to a header plus the single-passage count. Each calculation appends
    ''' one line, so two calculations without a refresh leave two "averaged" lines in it.
    ''' </summary>
    Private AdditionalInfo As String

#End Region

#Region "Form events procedures"

    ''' <summary>
    ''' Keeps the caller's vessel list, fills the vessel combo from it, and puts default texts into
    ''' the filter combos. These texts are parsed later with CInt, CSng and StrToSng, so they must
    ''' stay numeric.
    ''' </summary>
    Public Sub New(ByVal VesselsToOptimize As SortedList(Of String, clsVessel))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        VesselsToOptimization = VesselsToOptimize
        OPTIPointsAveraged.Clear()
        procRefreshCmbVessels()

        ' Defaults are: 6 minimum passage hours, weather factor 0, draft and trim averaging ranges
        ' of 20, and minimum mid draft 0.
        cmbMinimumPassageHours.Text = "6"
        cmbMaximumWeatherFactor.Text = "0"
        cmbDraftRangeToAverage.Text = "20"
        cmbTrimRangeToAverage.Text = "20"
        cmbMinimumMidDraft.Text = "0"

        ' The mid-draft choices and the start date come from loaded points, so these two controls
        ' stay disabled until procRefreshTable enables them.
        cmbMinimumMidDraft.Enabled = False
        dtpDateFrom.Enabled = False

    End Sub

    Private Sub dlgOptimizer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Runs after the form has already closed, so the value returned by ManageFrame only
        ' updates the flag and cannot stop the close.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "Optimizer", 1, "View")

    End Sub

    ''' <summary>
    ''' Prompts only while flagCanClose is False. Yes sets the flag and allows the close, while No
    ''' cancels it and keeps the dialog open.
    ''' </summary>
    Private Sub dlgOptimizer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            If DevExpress.XtraEditors.XtraMessageBox.Show("Close without save ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                flagCanClose = True
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rescales fonts when the screen is not at 96 DPI by multiplying each size by 100 / DpiX. For
    ''' example, at 120 DPI a 10 pt font becomes 10 × 100 / 120 ≈ 8.33 pt, while at 96 DPI the
    ''' branch is skipped and nothing changes. Fonts built without a style argument come out
    ''' regular, so only those that pass a FontStyle stay bold or underlined.
    ''' </summary>
    Private Sub dlgOptimizer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Graphics object is needed only to read DpiX and is disposed once all fonts are set.
        Dim formGraphics As Graphics = Me.CreateGraphics()

        If formGraphics.DpiX <> 96.0F Then

            Me.Font = New Font(Me.Font.FontFamily, _
                               Me.Font.Size * 100.0F / formGraphics.DpiX)

            ' Set the font and size of all Buttons

            cbtRefreshTable.Font = New Font(cbtRefreshTable.Font.FontFamily, _
                                cbtRefreshTable.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cbtPrintTable.Font = New Font(cbtPrintTable.Font.FontFamily, _
                                cbtPrintTable.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cbtCalculate.Font = New Font(cbtCalculate.Font.FontFamily, _
                                cbtCalculate.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cbtOpenResults.Font = New Font(cbtOpenResults.Font.FontFamily, _
                                cbtOpenResults.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cbtSaveData.Font = New Font(cbtSaveData.Font.FontFamily, _
                                cbtSaveData.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cbtExportOptimizationResults.Font = New Font(cbtExportOptimizationResults.Font.FontFamily, _
                                cbtExportOptimizationResults.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cbtOptimizationReport.Font = New Font(cbtOptimizationReport.Font.FontFamily, _
                                cbtOptimizationReport.Font.Size * _
                                100.0F / formGraphics.DpiX)


            chkbtnViewExpand.Font = New Font(chkbtnViewExpand.Font.FontFamily, _
                                chkbtnViewExpand.Font.Size * _
                                100.0F / formGraphics.DpiX)

            dtpDateFrom.Font = New Font(dtpDateFrom.Font.FontFamily, _
                                dtpDateFrom.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cmbVessels.Font = New Font(cmbVessels.Font.FontFamily, _
                                cmbVessels.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cmbMinimumPassageHours.Font = New Font(cmbMinimumPassageHours.Font.FontFamily, _
                                cmbMinimumPassageHours.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cmbMaximumWeatherFactor.Font = New Font(cmbMaximumWeatherFactor.Font.FontFamily, _
                                cmbMaximumWeatherFactor.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cmbMinimumMidDraft.Font = New Font(cmbMinimumMidDraft.Font.FontFamily, _
                                cmbMinimumMidDraft.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cmbDraftRangeToAverage.Font = New Font(cmbDraftRangeToAverage.Font.FontFamily, _
                                cmbDraftRangeToAverage.Font.Size * _
                                100.0F / formGraphics.DpiX)

            cmbTrimRangeToAverage.Font = New Font(cmbTrimRangeToAverage.Font.FontFamily, _
                                cmbTrimRangeToAverage.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, _
                                LabelControl1.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, _
                                LabelControl2.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl3.Font = New Font(LabelControl3.Font.FontFamily, _
                                LabelControl3.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl4.Font = New Font(LabelControl4.Font.FontFamily, _
                                LabelControl4.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl5.Font = New Font(LabelControl5.Font.FontFamily, _
                                LabelControl5.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl6.Font = New Font(LabelControl6.Font.FontFamily, _
                                LabelControl6.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl7.Font = New Font(LabelControl7.Font.FontFamily, _
                                LabelControl7.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl8.Font = New Font(LabelControl8.Font.FontFamily, _
                                LabelControl8.Font.Size * _
                                100.0F / formGraphics.DpiX)

            LabelControl9.Font = New Font(LabelControl9.Font.FontFamily, _
                                LabelControl9.Font.Size * _
                                100.0F / formGraphics.DpiX)

            gridOptimizer.Font = New Font(gridOptimizer.Font.FontFamily, _
                                gridOptimizer.Font.Size * _
                                100.0F / formGraphics.DpiX)

            ' Group row captions are rebuilt explicitly as bold.
            gridOptimizerMainView.Appearance.GroupRow.Font = New Font(gridOptimizerMainView.Appearance.GroupRow.Font.FontFamily, _
                                gridOptimizerMainView.Appearance.GroupRow.Font.Size * _
                                100.0F / formGraphics.DpiX, FontStyle.Bold)

            colVesselName.AppearanceHeader.Font = New Font(colVesselName.AppearanceHeader.Font.FontFamily, _
                                colVesselName.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colVesselName.AppearanceCell.Font = New Font(colVesselName.AppearanceCell.Font.FontFamily, _
                                colVesselName.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colDateHourFrom.AppearanceHeader.Font = New Font(colDateHourFrom.AppearanceHeader.Font.FontFamily, _
                                colDateHourFrom.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colDateHourFrom.AppearanceCell.Font = New Font(colDateHourFrom.AppearanceCell.Font.FontFamily, _
                                colDateHourFrom.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colDateHourTo.AppearanceHeader.Font = New Font(colDateHourTo.AppearanceHeader.Font.FontFamily, _
                                colDateHourTo.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            ' The DateHourTo cells keep a bold font after scaling, unlike the other date column.
            colDateHourTo.AppearanceCell.Font = New Font(colDateHourTo.AppearanceCell.Font.FontFamily, _
                                colDateHourTo.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX, FontStyle.Bold)

            colTm.AppearanceHeader.Font = New Font(colTm.AppearanceHeader.Font.FontFamily, _
                                colTm.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colTm.AppearanceCell.Font = New Font(colTm.AppearanceCell.Font.FontFamily, _
                                colTm.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)


            colTrim.AppearanceHeader.Font = New Font(colTrim.AppearanceHeader.Font.FontFamily, _
                                colTrim.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colTrim.AppearanceCell.Font = New Font(colTrim.AppearanceCell.Font.FontFamily, _
                                colTrim.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colSpeed.AppearanceHeader.Font = New Font(colSpeed.AppearanceHeader.Font.FontFamily, _
                                colSpeed.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colSpeed.AppearanceCell.Font = New Font(colSpeed.AppearanceCell.Font.FontFamily, _
                                colSpeed.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colHours.AppearanceHeader.Font = New Font(colHours.AppearanceHeader.Font.FontFamily, _
                                colHours.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colHours.AppearanceCell.Font = New Font(colHours.AppearanceCell.Font.FontFamily, _
                                colHours.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colDistance.AppearanceHeader.Font = New Font(colDistance.AppearanceHeader.Font.FontFamily, _
                                colDistance.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colDistance.AppearanceCell.Font = New Font(colDistance.AppearanceCell.Font.FontFamily, _
                                colDistance.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colWeatherFactor.AppearanceHeader.Font = New Font(colWeatherFactor.AppearanceHeader.Font.FontFamily, _
                                colWeatherFactor.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colWeatherFactor.AppearanceCell.Font = New Font(colWeatherFactor.AppearanceCell.Font.FontFamily, _
                                colWeatherFactor.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colEnginesNo.AppearanceHeader.Font = New Font(colEnginesNo.AppearanceHeader.Font.FontFamily, _
                                colEnginesNo.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            ' The engine-number cells and the ME hours fuel cells (next block) are rebuilt
            ' explicitly as underlined.
            colEnginesNo.AppearanceCell.Font = New Font(colEnginesNo.AppearanceCell.Font.FontFamily, _
                                colEnginesNo.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX, FontStyle.Underline)

            colFuelConsumedMEHours.AppearanceHeader.Font = New Font(colFuelConsumedMEHours.AppearanceHeader.Font.FontFamily, _
                                colFuelConsumedMEHours.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colFuelConsumedMEHours.AppearanceCell.Font = New Font(colFuelConsumedMEHours.AppearanceCell.Font.FontFamily, _
                                colFuelConsumedMEHours.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX, FontStyle.Underline)

            colFuelConsumedME1NM.AppearanceHeader.Font = New Font(colFuelConsumedME1NM.AppearanceHeader.Font.FontFamily, _
                                colFuelConsumedME1NM.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colFuelConsumedME1NM.AppearanceCell.Font = New Font(colFuelConsumedME1NM.AppearanceCell.Font.FontFamily, _
                                colFuelConsumedME1NM.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colFuelSurveyCorrectionMEHours.AppearanceHeader.Font = New Font(colFuelSurveyCorrectionMEHours.AppearanceHeader.Font.FontFamily, _
                                colFuelSurveyCorrectionMEHours.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colFuelSurveyCorrectionMEHours.AppearanceCell.Font = New Font(colFuelSurveyCorrectionMEHours.AppearanceCell.Font.FontFamily, _
                                colFuelSurveyCorrectionMEHours.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colFuelSurveyCorrectionME1NM.AppearanceHeader.Font = New Font(colFuelSurveyCorrectionME1NM.AppearanceHeader.Font.FontFamily, _
                                colFuelSurveyCorrectionME1NM.AppearanceHeader.Font.Size * _
                                100.0F / formGraphics.DpiX)

            colFuelSurveyCorrectionME1NM.AppearanceCell.Font = New Font(colFuelSurveyCorrectionME1NM.AppearanceCell.Font.FontFamily, _
                                colFuelSurveyCorrectionME1NM.AppearanceCell.Font.Size * _
                                100.0F / formGraphics.DpiX)



        End If

        formGraphics.Dispose()

        ' Loading counts as unsaved work, so closing straight away still prompts.
        flagCanClose = False

    End Sub

    ''' <summary>
    ''' Lists vessel names in the SortedList's key order. Each item's value is the name text, which
    ''' save and refresh read back with Value.ToString and which opening results uses to look up
    ''' items.
    ''' </summary>
    Private Sub procRefreshCmbVessels()
        cmbVessels.Properties.Items.Clear()
        For i = 0 To VesselsToOptimization.Count - 1
            cmbVessels.Properties.Items.Add(VesselsToOptimization.ElementAt(i).Value.VesselName)
        Next
    End Sub


    ''' <summary>
    ''' Adds "0" plus every distinct point Tm formatted to two decimals, so a Tm of 5.5 adds "5.50",
    ''' once. Items are never removed, so choices from earlier refreshes stay in the list. The date
    ''' becomes the first point's DateHourFrom, or today when there are no points.
    ''' OPTIPointsToAverage must be set before this runs.
    ''' </summary>
    Private Sub pocRefreshCmbMinimiumMidDraftsDate()
        If cmbMinimumMidDraft.Properties.Items.Contains("0") = False Then cmbMinimumMidDraft.Properties.Items.Add("0")
        For i = 0 To OPTIPointsToAverage.OPTIPoints.Count - 1
            If cmbMinimumMidDraft.Properties.Items.Contains(FormatNumber(TryCast(OPTIPointsToAverage.OPTIPoints.Item(i), clsOPTIPoint).Tm, 2)) = False Then cmbMinimumMidDraft.Properties.Items.Add(FormatNumber(TryCast(OPTIPointsToAverage.OPTIPoints.Item(i), clsOPTIPoint).Tm, 2))
        Next

        ' The date is taken from item 0 in list order, not from a search for the earliest date.
        If OPTIPointsToAverage.OPTIPoints.Count <> 0 Then
            dtpDateFrom.DateTime = TryCast(OPTIPointsToAverage.OPTIPoints.Item(0), clsOPTIPoint).DateHourFrom
        Else
            dtpDateFrom.DateTime = DateTime.Today
        End If
    End Sub

#End Region

#Region "View control right side menu"

    Private Sub cbtRefreshTable_Click(ByVal sender As Object, _
                                      ByVal e As EventArgs) _
     Handles cbtRefreshTable.Click


        ' True starts a new calculation, which replaces OPTISettings with an empty instance before
        ' the points are loaded.
        procRefreshTable(True)

    End Sub

    Private Sub cbtCalculate_Click(ByVal sender As Object, _
                               ByVal e As EventArgs) _
Handles cbtCalculate.Click

        procCalculateResults()

    End Sub

    ''' <summary>
    ''' Saves the current filter settings and OPTITms to the database of every checked vessel. Any
    ''' exception goes to the catch block, including one from a Nothing OPTITms or
    ''' OPTIPointsToAverage or a non-numeric combo text passed to CInt, and all of them are reported
    ''' as "There is no data to save".
    ''' </summary>
    Private Sub cbtSaveData_Click(ByVal sender As Object, _
                              ByVal e As EventArgs) _
Handles cbtSaveData.Click

        Dim j As Integer

        Try
            If OPTITms.OPTITms.Count <> 0 Then

                ' The saved vessel list comes from the combo's checks at save time, not from the
                ' list used by the last refresh.
                VesselsOptimized.Clear()

                For j = 0 To cmbVessels.Properties.Items.Count - 1
                    If cmbVessels.Properties.Items.Item(j).CheckState = CheckState.Checked Then
                        VesselsOptimized.Add(cmbVessels.Properties.Items.Item(j).Value.ToString)
                    End If
                Next j

                'Prepare list of connection strings to save

                OPTITmsConnectionStrings.Clear()

                ' Names are mapped to connection strings through frmZALVINIA.ZALVINIA.Vessels, not
                ' VesselsToOptimization. A name matching several entries adds several strings, and
                ' a name with no match adds none.
                For j = 0 To VesselsOptimized.Count - 1
                    For k = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                        If frmZALVINIA.ZALVINIA.Vessels.ElementAt(k).Value.VesselName = VesselsOptimized.Item(j).ToString Then
                            OPTITmsConnectionStrings.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(k).Value.DatabaseConnectionString)
                        End If
                    Next
                Next

                'Prepare settings for savings

                With OPTISettings
                    ' The time of day is dropped, so the saved start is midnight of the chosen
                    ' date.
                    .DateFrom = dtpDateFrom.DateTime.Date
                    .MinPassageHours = CInt(cmbMinimumPassageHours.Text)
                    .MaxWeatherFactor = StrToSng(cmbMaximumWeatherFactor.Text)
                    .IsTimetable = chkIsTimetableVessel.Checked
                    .MinTm = StrToSng(cmbMinimumMidDraft.Text)
                    .DraftToAverage = CInt(cmbDraftRangeToAverage.Text)
                    .TrimToAverage = CInt(cmbTrimRangeToAverage.Text)
                    ' The counts come from the last refresh and the last calculation.
                    .SinglePassages = OPTIPointsToAverage.OPTIPoints.Count
                    .AveragedPassages = OPTIPointsAveraged.Count
                    .VesselsOptimized = VesselsOptimized
                End With

                'Save data for each connection string

                Dim i As Integer = 0
                For j = 0 To OPTITmsConnectionStrings.Count - 1
                    ' Success is judged by counting returns. Each connection string must add
                    ' exactly 1 from each UpdateNew call, so three vessels need i = 6. With no
                    ' connection strings, nothing is saved and success is not reported.
                    i += OPTISettings.UpdateNew(OPTITmsConnectionStrings.Item(j).ToString, False)
                    i += OPTITms.UpdateNew(OPTITmsConnectionStrings.Item(j).ToString)
                Next

                'Prepare result message

                If OPTITmsConnectionStrings.Count <> 0 And i = OPTITmsConnectionStrings.Count * 2 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Data successfully saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    flagCanClose = True
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Data NOT successfully saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("There is no data to save", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There is no data to save", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Offers only vessels whose database already holds non-empty optimizer settings, checking each
    ''' vessel by loading its settings. For the chosen vessel it restores the vessel checks and
    ''' filter controls from the saved settings, then refreshes and calculates with those settings
    ''' kept.
    ''' </summary>
    Private Sub cbtOpenResults_Click(ByVal sender As Object, _
                          ByVal e As EventArgs) _
Handles cbtOpenResults.Click

        Dim VesselsWithDatabase As New ArrayList
        flagSelectedVessel = ""

        'Check for vessels with database - admit vessel to optimization

        For i = 0 To VesselsToOptimization.Count - 1

            Dim VesselSettings As New clsOPTISettings(VesselsToOptimization.ElementAt(i).Value.DatabaseConnectionString)

            If VesselSettings.IsEmpty = False Then
                VesselsWithDatabase.Add(VesselsToOptimization.ElementAt(i).Value.VesselName)
            End If

        Next

        'Display a form to select the vessel to be open and read OPTIsettings from database

        Dim dlg As Form = New dlgOptimizerSelectVessel(VesselsWithDatabase, "OpenResults")
        ' Shown modally with this form as owner, so flagSelectedVessel is read only after the
        ' selection dialog has closed.
        dlg.Owner = Me
        dlg.ShowDialog()

        'Open settings for the selected vessel

        If flagSelectedVessel <> "" Then

            ' Reset the list of vessels to be optimization

            VesselsOptimized.Clear()

            ' All checks are cleared first, so only the vessels stored in the saved settings end
            ' up checked.
            For j = 0 To cmbVessels.Properties.Items.Count - 1
                cmbVessels.Properties.Items.Item(j).CheckState = CheckState.Unchecked
            Next j

            ' The first vessel whose name matches supplies the settings, and Exit For ends the
            ' search there.
            For i = 0 To VesselsToOptimization.Count - 1
                If VesselsToOptimization.ElementAt(i).Value.VesselName = flagSelectedVessel Then

                    OPTISettings = New clsOPTISettings(VesselsToOptimization.ElementAt(i).Value.DatabaseConnectionString)

                    ' Fill the optimizer screen with the settings for the selected vessel.

                    With OPTISettings

                        'vessels

                        For j = 0 To .VesselsOptimized.Count - 1
                            ' Combo items are found by the saved name text, so a saved name has to
                            ' match a name added by procRefreshCmbVessels.
                            cmbVessels.Properties.Items(.VesselsOptimized(j).ToString).CheckState = CheckState.Checked
                        Next j

                        'pasage from

                        dtpDateFrom.DateTime = .DateFrom

                        'rotation hours

                        cmbMinimumPassageHours.Text = .MinPassageHours.ToString

                        'mid draft

                        If cmbMinimumMidDraft.Properties.Items.Contains(FormatNumber(.MinTm, 2)) = False Then
                            ' The saved minimum Tm is added to the choices if missing, so the text
                            ' set next matches an item, for example "4.00".
                            cmbMinimumMidDraft.Properties.Items.Add(FormatNumber(.MinTm, 2))
                        End If

                        cmbMinimumMidDraft.Text = FormatNumber(.MinTm, 2)

                        'weather factor

                        cmbMaximumWeatherFactor.Text = .MaxWeatherFactor.ToString

                        'draft to average

                        cmbDraftRangeToAverage.Text = .DraftToAverage.ToString

                        'trim to average

                        cmbTrimRangeToAverage.Text = .TrimToAverage.ToString

                        'is timetable

                        chkIsTimetableVessel.Checked = .IsTimetable

                    End With

                    Exit For

                End If

            Next i

            'Refresh optimization tables for the selected vessel

            procRefreshTable(False)

            'Calculate average optimization table

            procCalculateResults()

            ' Reopened results count as unsaved, so export stays refused until they are saved
            ' again.
            flagCanClose = False

        End If

    End Sub

    Private Sub chkbtnViewExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkbtnViewExpand.CheckedChanged

        If chkbtnViewExpand.Checked = False Then
            ' Unchecked collapses every grid group and checked expands them all.
            gridOptimizerMainView.CollapseAllGroups()
        Else
            gridOptimizerMainView.ExpandAllGroups()
        End If

    End Sub

    ''' <summary>
    ''' Builds the grid's print document, fits it to one page wide and shows a preview using the
    ''' main form's look and feel. The cursor shows waiting meanwhile and is restored afterwards.
    ''' </summary>
    Private Sub cbtPrintTable_Click(ByVal sender As Object, _
                          ByVal e As EventArgs) _
Handles cbtPrintTable.Click

        Dim formerCursorShape As Windows.Forms.Cursor = Cursor.Current

        Cursor.Current = Cursors.WaitCursor

        ' generate the report document
        PrintableComponentOptimizer.CreateDocument()

        ' sets the report document to be auto fit at print
        PrintableComponentOptimizer.PrintingSystem.Document.AutoFitToPagesWidth = 1

        ' show the report designer surface
        PrintableComponentOptimizer.ShowRibbonPreview(frmZALVINIA.DefaultLookAndFeelZALVINIA.LookAndFeel)

        Cursor.Current = formerCursorShape

    End Sub

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Reloads the passage points from the checked vessels and the filter texts. It needs at least
    ''' one checked vessel and a numeric minimum passage hours value, and nothing else is validated
    ''' here. IsNewCalculation True discards loaded settings, while False keeps them so their DateTo
    ''' stays the upper date bound.
    ''' </summary>
    Private Sub procRefreshTable(ByVal IsNewCalculation As Boolean)

        'get vessels vessel selected

        VesselsOptimized.Clear()

        Dim j As Integer
        For j = 0 To cmbVessels.Properties.Items.Count - 1
            If cmbVessels.Properties.Items.Item(j).CheckState = CheckState.Checked Then
                VesselsOptimized.Add(cmbVessels.Properties.Items.Item(j).Value.ToString)
            End If
        Next j

        'check if all neccessary data is selected

        If VesselsOptimized.Count <> 0 And IsNumeric(cmbMinimumPassageHours.Text) Then

            'Refresh optimization data only

            If IsNewCalculation = True Then
                OPTISettings = New clsOPTISettings()
            End If

            'Prepare for any changes of min Tm

            OPTIPointsToAverage = New clsOPTIPoints(VesselsOptimized, CSng(cmbMinimumPassageHours.Text), cmbMaximumWeatherFactor.Text, cmbMinimumMidDraft.Text, chkIsTimetableVessel.Checked, dtpDateFrom.DateTime.Date, OPTISettings.DateTo)
            ' The grid is bound straight to the points list, so it shows exactly what Calculate
            ' will average.
            gridOptimizer.DataSource = OPTIPointsToAverage.OPTIPoints
            gridOptimizer.MainView.RefreshData()
            ' The chosen mid draft is saved because rebuilding the choices can change the text. If
            ' restoring it throws, the text falls back to "0".
            Dim _MinTmTmp As String = cmbMinimumMidDraft.Text
            dtpDateFrom.Enabled = True
            cmbMinimumMidDraft.Enabled = True
            pocRefreshCmbMinimiumMidDraftsDate()
            Try
                cmbMinimumMidDraft.Text = _MinTmTmp
            Catch ex As Exception
                cmbMinimumMidDraft.Text = "0"
            End Try

            'Prepare additional info

            AdditionalInfo = "Informacje dodatkowe:" & vbLf & vbLf & _
                                 "Pojedyncze przeloty do uśrednienia: " & OPTIPointsToAverage.OPTIPoints.Count.ToString

            ' Freshly loaded points are unsaved, so closing prompts again and export is refused.
            flagCanClose = False
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper entry data. At list one vessel, minimum passage hours, minimum mid draft - must be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Averages the loaded points using the draft and trim range texts, shows the ranges in the
    ''' labels, and opens the results dialog. A new calculation (empty settings) gets
    ''' AdditionalInfo, while opened results get the saved vessels and comments. Any exception is
    ''' reported as "There is no data to optimization", including one from a missing refresh or one
    ''' raised inside the results dialog.
    ''' </summary>
    Private Sub procCalculateResults()

        Try
            If OPTIPointsToAverage.OPTIPoints.Count <> 0 Then

                OPTIPointsToAverage.CalculateOptimizationRezult(cmbDraftRangeToAverage.Text, cmbTrimRangeToAverage.Text)
                OPTIPointsAveraged = OPTIPointsToAverage.AveragedPoints
                lblTmRange.Text = OPTIPointsToAverage.TmRangeLbl
                lblTrimRange.Text = OPTIPointsToAverage.TrimRangeLbl

                ' Appended rather than reset, so each extra calculation after a refresh adds
                ' another line.
                AdditionalInfo += vbLf & "Uśrednionych przelotów: " & OPTIPointsAveraged.Count.ToString

                If OPTISettings.IsEmpty = True Then
                    Dim dlg As Form = New dlgOptimizerGraphTable(OPTIPointsAveraged, AdditionalInfo)
                    dlg.Text = "Energy Efficiency Optimizer Results - " & cmbVessels.Text
                    dlg.Owner = Me
                    dlg.ShowDialog()
                Else
                    Dim dlg As Form = New dlgOptimizerGraphTable(OPTIPointsAveraged, OPTISettings.VesselsOptimized, OPTISettings.Comments)
                    dlg.Text = "Energy Efficiency Optimizer Results - " & cmbVessels.Text
                    dlg.Owner = Me
                    dlg.ShowDialog()
                End If

                flagCanClose = False
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("There is no data to optimization", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There is no data to optimization", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

#End Region

#Region "Open optimization report"

    ''' <summary>
    ''' Offers only vessels whose database holds non-empty settings, then builds repOPTIReport for
    ''' the chosen vessel and the current user's signature and shows it in a preview. Nothing
    ''' happens if the selection dialog leaves flagReportedVessel empty.
    ''' </summary>
    Private Sub cbtOptimizationReport_Click(ByVal sender As Object, _
                          ByVal e As EventArgs) Handles cbtOptimizationReport.Click

        Dim VesselsWithDatabase As New ArrayList
        flagReportedVessel = ""

        'Check for vessels with database - admit vessel to optimization

        For i = 0 To VesselsToOptimization.Count - 1

            Dim VesselSettings As New clsOPTISettings(VesselsToOptimization.ElementAt(i).Value.DatabaseConnectionString)

            If VesselSettings.IsEmpty = False Then
                VesselsWithDatabase.Add(VesselsToOptimization.ElementAt(i).Value.VesselName)
            End If

        Next

        'Display a form to select the vessel to be open.

        Dim dlg As Form = New dlgOptimizerSelectVessel(VesselsWithDatabase, "OpenReport")
        dlg.Owner = Me
        dlg.ShowDialog()

        'Open report for vessel to be reported

        If flagReportedVessel <> "" Then


            Dim _report = New repOPTIReport(flagReportedVessel, frmZALVINIA.ZALVINIA.User.UserSignature)

            Dim _printTool As New DevExpress.XtraReports.UI.ReportPrintTool(_report, False)

            _printTool.ShowRibbonPreview()

        End If


    End Sub

#End Region

#Region "Export settings data to file"

    ''' <summary>
    ''' Exports only when OPTITms is non-empty, the settings are non-empty and flagCanClose is True,
    ''' which a successful save guarantees. The file is a GZip-compressed BinaryWriter stream: one
    ''' OPTISetup section, then one OPTIData section per Tm in list order, then an end marker.
    ''' Failures before the file dialog are reported as having no data, and failures while writing
    ''' are reported as an unsuccessful export.
    ''' </summary>
    Private Sub cbtExportOptimizationResults_Click(ByVal sender As Object, _
                                           ByVal e As EventArgs) Handles cbtExportOptimizationResults.Click

        Dim FileName As String = ""

        Try
            'Check if there is data to export

            If OPTITms.OPTITms.Count <> 0 And OPTISettings.IsEmpty = False Then

                'check if data is saved to database

                If flagCanClose = True Then

                    'Open export file 

                    dlgExportResults.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    If dlgExportResults.ShowDialog = Windows.Forms.DialogResult.OK Then

                        FileName = dlgExportResults.FileName

                        'Save data to the opened file

                        Try

                            ' Closing the BinaryWriter closes the GZip stream and the file beneath
                            ' it, which flushes the compressed data. The success message appears
                            ' only after that close.
                            Dim fs As New System.IO.FileStream(FileName, System.IO.FileMode.Create)
                            Dim gzs As New System.IO.Compression.GZipStream(fs, System.IO.Compression.CompressionMode.Compress)
                            Dim bw As New System.IO.BinaryWriter(gzs)
                            ' Each section opens with Chr(135) twice plus its name, followed by
                            ' Chr(135), Chr(134) and "N". Every field is then written as Chr(134)
                            ' twice plus the field name, followed by its value. Strings carry a
                            ' length prefix, while other values are written in their own binary
                            ' width with no type tag, so a reader must read each value with the
                            ' matching type.
                            bw.Write(Chr(135) & Chr(135) & "OPTISetup")
                            bw.Write(Chr(135) & Chr(134) & "N")

                            bw.Write(Chr(134) & Chr(134) & "ItemStamp")
                            bw.Write(OPTISettings.ItemStamp)

                            bw.Write(Chr(134) & Chr(134) & "DateCreated")
                            ' Dates are written as text with ToString, so their format follows the
                            ' culture of the machine that exports them.
                            bw.Write(OPTISettings.DateCreated.ToString)

                            bw.Write(Chr(134) & Chr(134) & "DateFrom")
                            bw.Write(OPTISettings.DateFrom.ToString)

                            bw.Write(Chr(134) & Chr(134) & "DateTo")
                            bw.Write(OPTISettings.DateTo.ToString)

                            bw.Write(Chr(134) & Chr(134) & "MinPassageHours")
                            bw.Write(OPTISettings.MinPassageHours)

                            bw.Write(Chr(134) & Chr(134) & "MaxWeatherFactor")
                            bw.Write(OPTISettings.MaxWeatherFactor)

                            bw.Write(Chr(134) & Chr(134) & "MinTm")
                            bw.Write(OPTISettings.MinTm)

                            bw.Write(Chr(134) & Chr(134) & "DraftToAverage")
                            bw.Write(OPTISettings.DraftToAverage)

                            bw.Write(Chr(134) & Chr(134) & "TrimToAverage")
                            bw.Write(OPTISettings.TrimToAverage)

                            bw.Write(Chr(134) & Chr(134) & "IsTimetable")
                            bw.Write(OPTISettings.IsTimetable)

                            bw.Write(Chr(134) & Chr(134) & "SinglePassages")
                            bw.Write(OPTISettings.SinglePassages)

                            bw.Write(Chr(134) & Chr(134) & "AveragedPassages")
                            bw.Write(OPTISettings.AveragedPassages)

                            bw.Write(Chr(134) & Chr(134) & "Vessels")
                            bw.Write(OPTISettings.Vessels)

                            bw.Write(Chr(134) & Chr(134) & "Comments")
                            bw.Write(OPTISettings.Comments)

                            ' Three Chr(135) close a section. The same closer ends each OPTIData
                            ' section below.
                            bw.Write(Chr(135) & Chr(135) & Chr(135))


                            ' Each Tm entry becomes its own OPTIData section with the same layout
                            ' of name and value pairs.
                            For i = 0 To OPTITms.OPTITms.Count - 1

                                'single passages data

                                bw.Write(Chr(135) & Chr(135) & "OPTIData")
                                bw.Write(Chr(135) & Chr(134) & "N")

                                bw.Write(Chr(134) & Chr(134) & "ItemStamp")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).ItemStamp)

                                bw.Write(Chr(134) & Chr(134) & "TmIntegrated")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).TmIntegrated)

                                bw.Write(Chr(134) & Chr(134) & "TmRangeFrom")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).TmRangeFrom)

                                bw.Write(Chr(134) & Chr(134) & "TmRangeTo")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).TmRangeTo)

                                bw.Write(Chr(134) & Chr(134) & "TmRangeDescription")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).TmRangeDescription)

                                bw.Write(Chr(134) & Chr(134) & "Trim")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).Trim)

                                bw.Write(Chr(134) & Chr(134) & "Comments")
                                bw.Write(TryCast(OPTITms.OPTITms.Item(i), clsOPTITm).Comments)

                                bw.Write(Chr(135) & Chr(135) & Chr(135))

                            Next

                            ' Four Chr(135) in a row end the whole file, after the last OPTIData
                            ' section.
                            bw.Write(Chr(135) & Chr(135) & Chr(135) & Chr(135))

                            bw.Close()
                            DevExpress.XtraEditors.XtraMessageBox.Show("Optimization data successfully exported to file", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("Optimization data NOT successfully exported to file", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        End Try

                    End If

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Optimization results not saved. Save optimization results.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("There is no optimization data to export.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There is no optimization data to export.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


    End Sub

#End Region

End Class
#End If
