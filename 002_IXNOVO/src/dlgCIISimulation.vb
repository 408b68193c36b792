' Runs a "what-if" Carbon Intensity Indicator simulation for one vessel. The constructor builds a
' fuel list from the vessel's fuels, and grid edits, the distance box and the end-date picker
' write into that same list. Each of those edits calls RefreshCIIData, which builds a new clsDRCII
' from the list and redraws the gauge, markers and labels. flagLoadingData keeps the change
' handlers quiet while the constructor sets controls. The print button hands the current list, the
' CII result and the "before" label text to the report.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGauges.Core.Model
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class dlgCIISimulation

    ''' <summary>
    ''' Replaced on every print click, so it only holds the tool for the most recent preview.
    ''' </summary>
    Private ReportPrintTool As ReportPrintTool   'Print tools

    Private flagLoadingData As Boolean = False

    'Variables de clase
    Private Vessel As clsVessel
    Private Fuels As clsFuels
    ''' <summary>
    ''' One instance is shared by the grid, every clsDRCII built in RefreshCIIData and the printed
    ''' report, so all of them see the same quantities, distance and end date.
    ''' </summary>
    Private CIISimulationFuelList As clsDRCIISimulationFuelList
    ''' <summary>
    ''' Rebuilt by each RefreshCIIData call; earlier instances, and anything stored on them, are
    ''' dropped.
    ''' </summary>
    Private CIIAttained As clsDRCII

    Public Sub New(nVessel As clsVessel)

        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        Vessel = nVessel

        'Establecemos fecha minima para el simulation final time
        Me.dtpDateSimulation.Properties.MinValue = Date.Today
        Me.dtpDateSimulation.EditValue = Date.Today

        'Recuperamos lista de combustibles
        Fuels = New clsFuels(Vessel.DatabaseConnectionString)

        'Creamos Lista de combustibles para Simulations
        Call procGetSimulationFuelsData()

        'Refresh CII data
        Call RefreshCIIData(Date.Now.Year)


        ' Both labels start with the same figure; afterwards the change handlers update only the
        ' "after" label, so the "before" label keeps the value from when the dialog opened.
        lblCIIBeforeSymulation.Text = CIIAttained.CIIAttained.ToString
        lblCIIAfterSymulation.Text = CIIAttained.CIIAttained.ToString

        ' Add any initialization after the InitializeComponent() call.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Collects every fuel used by at least one consumer into a new simulation list, tags each with
    ''' a coarse fuel type, and binds the list to the grid.
    ''' </summary>
    Private Sub procGetSimulationFuelsData()

        CIISimulationFuelList = New clsDRCIISimulationFuelList
        For i As Integer = 0 To Fuels.FuelsCollection.Count - 1
            Dim flagAddFuel As Boolean = False
            ' The five checks act as a logical OR: a fuel with MERefers False but AERefers True is
            ' still added, and one with all five False is skipped.
            If Fuels.FuelsCollection.ElementAt(i).Value.MERefers Then
                flagAddFuel = True
            End If
            If Fuels.FuelsCollection.ElementAt(i).Value.AERefers Then
                flagAddFuel = True
            End If
            If Fuels.FuelsCollection.ElementAt(i).Value.BoilerRefers Then
                flagAddFuel = True
            End If
            If Fuels.FuelsCollection.ElementAt(i).Value.IncineratorRefers Then
                flagAddFuel = True
            End If
            If Fuels.FuelsCollection.ElementAt(i).Value.OtherRefers Then
                flagAddFuel = True
            End If
            If flagAddFuel Then
                ' Only the name and CF are copied; quantity starts at the clsDRCIISimulationFuel
                ' default.
                CIISimulationFuelList.Add(New clsDRCIISimulationFuel With {.FuelName = Fuels.FuelsCollection.ElementAt(i).Value.FuelName, _
                    .CF = Fuels.FuelsCollection.ElementAt(i).Value.CF})
            End If
        Next

        'Spreadsheet reference
        For i As Integer = 0 To CIISimulationFuelList.Count - 1
            ' Matching is on the exact fuel name: "MDO" becomes "MGO" and "LSFO 380" becomes
            ' "HFO". A name not listed here keeps whatever FuelType the new item had.
            Select Case CIISimulationFuelList.Item(i).FuelName
                Case "HSFO 180"
                    CIISimulationFuelList.Item(i).FuelType = "HFO"
                Case "HSFO 380"
                    CIISimulationFuelList.Item(i).FuelType = "HFO"
                Case "LSFO 180"
                    CIISimulationFuelList.Item(i).FuelType = "HFO"
                Case "LSFO 380"
                    CIISimulationFuelList.Item(i).FuelType = "HFO"
                Case "01LS 700"
                    CIISimulationFuelList.Item(i).FuelType = "HFO"
                Case "05LS 700"
                    CIISimulationFuelList.Item(i).FuelType = "HFO"
                Case "01LS 080"
                    CIISimulationFuelList.Item(i).FuelType = "LFO"
                Case "05LS 080"
                    CIISimulationFuelList.Item(i).FuelType = "LFO"
                Case "MGO"
                    CIISimulationFuelList.Item(i).FuelType = "MGO"
                Case "MDO"
                    CIISimulationFuelList.Item(i).FuelType = "MGO"
                Case "MDO c/b"
                    CIISimulationFuelList.Item(i).FuelType = "MGO"
            End Select
        Next

        Me.gridFuels.DataSource = CIISimulationFuelList
        gridFuels.MainView.RefreshData()

    End Sub

    ''' <summary>
    ''' The nCIIYear argument is passed straight to clsDRCII; every caller in this class passes the
    ''' current calendar year.
    ''' </summary>
    Public Sub RefreshCIIData(ByVal nCIIYear As Integer) 'Refreshng the Vessel

        'We have to simulate an actual passage


        'Executing CII Simulation
        If My.Forms.frmZALVINIA.ZALVINIA.ApplyIceClassCFactor Then
            ' The ice-class flag given to clsDRCII is True only when the global setting is on and
            ' the class is "1A Super" or "1A"; for example, "1B" gets False even with the setting
            ' on.
            Select Case Vessel.IceClass
                Case "1A Super", "1A"
                    CIIAttained = New clsDRCII(Vessel, nCIIYear, CIISimulationFuelList, My.Forms.frmZALVINIA.ZALVINIA.ExcludeOffHire, True)
                Case Else
                    CIIAttained = New clsDRCII(Vessel, nCIIYear, CIISimulationFuelList, My.Forms.frmZALVINIA.ZALVINIA.ExcludeOffHire, False)
            End Select
        Else
            CIIAttained = New clsDRCII(Vessel, nCIIYear, CIISimulationFuelList, My.Forms.frmZALVINIA.ZALVINIA.ExcludeOffHire, False)
        End If

        ' On an invalid result the gauge and markers are zeroed, and the reason text from clsDRCII
        ' goes to the internal label.
        If CIIAttained.IsValidCII Then
            CIICommunicate.Text = ""
            CIICommunicateInternal.Text = ""
            Me.scaleCII.MinValue = CIIAttained.CIIDboundaryMin
            Me.scaleCII.MaxValue = CIIAttained.CIIDboundaryMax
            Me.scaleCII.Value = CIIAttained.CIIAttained

            Me.markerCIIRequired.Value = CIIAttained.CIIRequired
            ' FormatNumber with 3 decimals turns, for example, 4.56789 into "4.568".
            Me.RequiredCII.Text = "Required CII: " & FormatNumber(CIIAttained.CIIRequired, 3)

            Me.markerCIITargeted.Value = CIIAttained.CIITargeted
            Me.TargetedCII.Text = "Targeted CII: " & FormatNumber(CIIAttained.CIITargeted, 3)
            Me.CIIDateFrom.Text = CIIAttained.DateInitial.ToShortDateString
            Me.CIIDateTo.Text = CIIAttained.DateFinalSymulated.ToShortDateString

            'Change scale range setting values
            Me.scaleCII.Ranges.Item("RangeA").StartValue = CIIAttained.CIIDboundaryMin
            ' The five named ranges are laid end to end: each one starts where the previous one
            ' ends. For example, with min 2, boundaries 3, 4, 5, 6 and max 7, the bands are A 2–3,
            ' B 3–4, C 4–5, D 5–6 and E 6–7.
            Me.scaleCII.Ranges.Item("RangeA").EndValue = CIIAttained.CIID1boundary
            Me.scaleCII.Ranges.Item("RangeB").StartValue = CIIAttained.CIID1boundary
            Me.scaleCII.Ranges.Item("RangeB").EndValue = CIIAttained.CIID2boundary
            Me.scaleCII.Ranges.Item("RangeC").StartValue = CIIAttained.CIID2boundary
            Me.scaleCII.Ranges.Item("RangeC").EndValue = CIIAttained.CIID3boundary
            Me.scaleCII.Ranges.Item("RangeD").StartValue = CIIAttained.CIID3boundary
            Me.scaleCII.Ranges.Item("RangeD").EndValue = CIIAttained.CIID4boundary
            Me.scaleCII.Ranges.Item("RangeE").StartValue = CIIAttained.CIID4boundary
            Me.scaleCII.Ranges.Item("RangeE").EndValue = CIIAttained.CIIDboundaryMax

        Else
            Me.scaleCII.Value = 0
            Me.RequiredCII.Text = ""
            Me.TargetedCII.Text = ""
            Me.markerCIIRequired.Value = 0
            Me.markerCIITargeted.Value = 0
            Me.CIIDateFrom.Text = ""
            Me.CIIDateTo.Text = ""
            Me.CIICommunicate.Text = "NOT CALCULATED"
            Me.CIICommunicateInternal.Text = CIIAttained.Communicate
        End If

    End Sub


    ''' <summary>
    ''' Only edits to the Quantity column trigger a recalculation; other columns fall through the
    ''' Select without effect.
    ''' </summary>
    Private Sub GridViewFuels_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewFuels.CellValueChanged

        If Not flagLoadingData Then

            Dim rowHandle = (e.RowHandle)
            Dim FieldName As String = e.Column.FieldName

            Select Case FieldName
                Case "Quantity"
                    ' The cell editor's value type is UInt32, the type taken here: whole kilograms.
                    CIISimulationFuelList.Item(rowHandle).Quantity = CType(e.Value, UInteger)
                    'Recalculating passage fuel kilos
                    CIISimulationFuelList.RecalculateEmisions()

                    ' The grid is rebound to the same list and refreshed so recalculated fields on
                    ' the items appear.
                    gridFuels.DataSource = CIISimulationFuelList
                    gridFuels.MainView.RefreshData()

                    'Refresh CII data
                    Call RefreshCIIData(Date.Now.Year)

                    ' Updated even when the rebuilt CII is invalid, so the label then shows
                    ' whatever CIIAttained holds in that case.
                    lblCIIAfterSymulation.Text = CIIAttained.CIIAttained.ToString
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace get through, which fits the whole-number
    ''' Quantity.
    ''' </summary>
    Private Sub RepositoryItemTextEditDecimal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RepositoryItemTextEditDecimal.KeyPress
        ' discard the keystroke if it's not a digit
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Punctuation is allowed so a decimal separator can be typed; the parse in
    ''' txtDistance_EditValueChanged rejects anything that still isn't a number.
    ''' </summary>
    Private Sub txtDistance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDistance.KeyPress

        ' discard the keystroke if it's not a digit or punctuation
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) And Not Char.IsPunctuation(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtDistance_EditValueChanged(sender As Object, e As EventArgs) Handles txtDistance.EditValueChanged
        If Not flagLoadingData Then

            Dim distanceGone As Single
            ' A blank or unparsable entry, for example "1.2.3", exits here and leaves the previous
            ' simulation distance and CII display unchanged.
            If Not Single.TryParse(Convert.ToString(txtDistance.EditValue), distanceGone) Then Exit Sub
            CIISimulationFuelList.SimulationDistanceGone = distanceGone

            'Refresh CII data
            Call RefreshCIIData(Date.Now.Year)

            lblCIIAfterSymulation.Text = CIIAttained.CIIAttained.ToString
        End If
    End Sub

    Private Sub dtpDateSimulation_DateTimeChanged(sender As Object, e As EventArgs) Handles dtpDateSimulation.DateTimeChanged
        If Not flagLoadingData Then

            ' The picker's MinValue, set in the constructor, keeps this date from going before the
            ' day the dialog opened.
            CIISimulationFuelList.SimulationFinalDate = dtpDateSimulation.DateTime

            'Refresh CII data
            Call RefreshCIIData(Date.Now.Year)

            lblCIIAfterSymulation.Text = CIIAttained.CIIAttained.ToString
        End If
    End Sub

    ''' <summary>
    ''' Each RefreshCIIData replaces CIIAttained, so text saved here does not carry over to the next
    ''' rebuilt instance.
    ''' </summary>
    Private Sub memeditCIISimulationComments_Closed(sender As Object, e As ClosedEventArgs) Handles memeditCIISimulationComments.Closed
        ' The text is stored when the memo popup closes, on the CIIAttained instance current at
        ' that moment, and again before printing.
        Me.CIIAttained.SymulationComments = Me.memeditCIISimulationComments.Text
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Chooses between the in-app help form and the system browser, then picks the page by location
    ''' and language. English and Polish are the only languages handled.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim newFrame As frmHelp

        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another window may open; when it returns False, only
                ' a message is shown.
                If My.Forms.frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    newFrame = New frmHelp
                    newFrame.HelpDirectoryOnLine = "http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    newFrame.HelpDirectoryLocal = My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' In the in-app viewer, an "On-line" setting falls back to the local
                            ' server when the connection test fails. The browser branch does no
                            ' such test.
                            If My.Forms.frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                newFrame.HelpFilesLocation = "On-line"
                            Else
                                newFrame.HelpFilesLocation = "Local server"
                            End If

                            ' For any other language, HelpFile is left unset before the form is
                            ' shown.
                            Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    newFrame.HelpFile = "3995_CIISimulation.html"
                                Case "Polish"
                                    newFrame.HelpFile = "3995_CIISimulationPOL.html"
                            End Select

                        Case "Local server"
                            newFrame.HelpFilesLocation = "Local server"
                            Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    newFrame.HelpFile = "3995_CIISimulation.html"
                                Case "Polish"
                                    newFrame.HelpFile = "3995_CIISimulationPOL.html"
                            End Select
                    End Select

                    newFrame.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            Case "Web browser"

                Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' In the browser branch, an unlisted language or location starts
                                ' nothing.
                                System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3995_CIISimulation.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3995_CIISimulationPOL.html")
                        End Select

                    Case "Local server"
                        Select Case My.Forms.frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3995_CIISimulation.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(My.Forms.frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3995_CIISimulationPOL.html")
                        End Select
                End Select
        End Select

    End Sub

    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click

        'We put an hourglass cursor
        Dim myPreviousCursor As Cursor = Cursor.Current
        ' The wait cursor covers only the report construction; it is restored before the preview
        ' opens.
        Cursor.Current = Cursors.WaitCursor

        'Report CII Simulation
        Me.CIIAttained.SymulationComments = Me.memeditCIISimulationComments.Text
        ' The report gets the gauge control itself and the "before" label text, so it reflects
        ' what the dialog shows at click time.
        Dim rep As repCIISimulation = New repCIISimulation(Vessel, CIIAttained, CIISimulationFuelList, gaugeCIIBase, lblCIIBeforeSymulation.Text)

        'We return to normal cursor
        Cursor.Current = myPreviousCursor
        'We create report printing tool  
        ReportPrintTool = New ReportPrintTool(rep, False)

        'Preview print
        ReportPrintTool.ShowRibbonPreview()

    End Sub

End Class
