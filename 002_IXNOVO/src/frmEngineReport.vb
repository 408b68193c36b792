' Shows one vessel's engine report in a window: an overview control for the whole report at the
' top and, below it, a grid of item pads for one selected main engine (ME1–ME4) or auxiliary
' engine (AE1–AE4). Load rescales fonts for screens that are not at 96 DPI. It then builds the
' overview control and the ME1 pads behind a wait form, and finally sets the button states.
' Clicking an engine button clears the pad panel and rebuilds it from that engine's component
' collections, in rows whose coordinates scale with screen DPI. flagIsEdited is the shared edit
' state: Edit, Update and Cancel change it, procSetUpView pushes it into the overview control and
' every pad, and procSetUpButtons mirrors it in the bottom buttons. Printing and help work on the
' selected engine and on settings held by the main application form.
Imports DevExpress.XtraBars.Docking2010.Customization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen

Public Class frmEngineReport

#Region "Construction"
    ''' <summary>
    ''' Report whose MEngines and AEngines collections supply every pad built here; printing reads
    ''' the same collections, and cbtUpdate saves by calling its Update.
    ''' </summary>
    Public EngineReport As clsEREngineReport
    ''' <summary>
    ''' Passed to the overview control, to every pad and to the printed report; its ItemStamp also
    ''' forms the frame key released when the window closes.
    ''' </summary>
    Dim Vessel As clsVessel
    ''' <summary>
    ''' Public, so code outside the form can read it; the constructor sets it to True and nothing in
    ''' this form changes it afterwards.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Holds edit mode: True from Edit until Update or Cancel. procSetUpView and procSetUpButtons
    ''' both read it. Pads are rebuilt on every engine switch, so the switch handler reapplies it to
    ''' the new pads.
    ''' </summary>
    Dim flagIsEdited As Boolean = False
    ''' <summary>
    ''' True from the start of the constructor until the end of Load. While it is set, the
    ''' engine-button handler skips procSetUpView and procSetUpButtons; Load does that setup itself
    ''' once EngineReportControl exists.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Key of the engine on show, such as ME1 or AE3. Its first two letters choose MEngines or
    ''' AEngines when printing. It starts at ME1 to match the pads Load builds first.
    ''' </summary>
    Dim flagSelectedEngine As String = "ME1"
    Dim flagVesselConnectionString As String
    Private tempWaitFormManager As New SplashScreenManager()

    ''' <summary>
    ''' Stores the vessel and the report but builds no engine controls, because their layout depends
    ''' on DPI and is done in Load. flagLoadingData is raised before InitializeComponent so that any
    ''' CheckedChanged raised while designer properties are applied does not run the setup routines.
    ''' </summary>
    Public Sub New(relVessel As clsVessel, relEngineReport As clsEREngineReport)
        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()
        ' Called here and again in Load after the fonts are rescaled; SaveFormSize is its
        ' counterpart when the form closes.
        GetFormSize(Me, False)
        ' Add any initialization after the InitializeComponent() call.
        Me.flagCanClose = True
        Me.Vessel = relVessel
        flagVesselConnectionString = Me.Vessel.DatabaseConnectionString
        Me.EngineReport = relEngineReport
        ' The caption is the vessel name followed by the report title.
        Text = Vessel.VesselName & " - Engine Report"
    End Sub
    ''' <summary>
    ''' Overview control for the whole report. It is created in Load and placed in scrBaseEngine.
    ''' ShowEngine tells it which engine the pads below belong to, and procSetUpView sets its
    ''' IsEdited.
    ''' </summary>
    Private WithEvents EngineReportControl As ctrlEngineReport

    ''' <summary>
    ''' Refreshes the main application form each time this window loses focus.
    ''' </summary>
    Private Sub frmEngineReport_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the window size, then tells the main form's frame manager to close this window's
    ''' frame. The frame key is the ENGREP prefix joined to the vessel's ItemStamp.
    ''' </summary>
    Private Sub frmEngineReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ENGREP" & Vessel.ItemStamp, 1, "View")
    End Sub

    ''' <summary>
    ''' The order of steps matters. Fonts are rescaled first. The overview control and the ME1 pads
    ''' are built while the wait form shows. Only then are the buttons set and flagLoadingData
    ''' cleared, so no setup routine runs before EngineReportControl exists.
    ''' </summary>
    Private Sub frmEngineReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Graphics object is created only to read the horizontal DPI, and it is disposed as soon
        ' as the scaling is done.
        Dim gfx As Drawing.Graphics = Me.CreateGraphics

        ' At any DPI other than 96, each listed font is multiplied by 100/DpiX. At 120 DPI a 9 pt
        ' font becomes 9 × 100 / 120 = 7.5 pt; at 144 DPI it becomes 6.25 pt. The eight engine
        ' buttons are also made bold in this branch; at 96 DPI their designer style is left
        ' unchanged.
        If Not gfx.DpiX = 96 Then
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / gfx.DpiX))
            cbtHelp.Font = New Font(cbtHelp.Font.FontFamily, (cbtHelp.Font.Size * 100 / gfx.DpiX))
            cbtEdit.Font = New Font(cbtEdit.Font.FontFamily, (cbtEdit.Font.Size * 100 / gfx.DpiX))
            cbtPrintEngine.Font = New Font(cbtPrintEngine.Font.FontFamily, (cbtPrintEngine.Font.Size * 100 / gfx.DpiX))
            cbtUpdate.Font = New Font(cbtUpdate.Font.FontFamily, (cbtUpdate.Font.Size * 100 / gfx.DpiX))
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100 / gfx.DpiX))
            ' The engine buttons keep their font family but are forced to bold while they are
            ' scaled.
            chkME1.Font = New Font(chkME1.Font.FontFamily, (chkME1.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkME2.Font = New Font(chkME2.Font.FontFamily, (chkME2.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkME3.Font = New Font(chkME3.Font.FontFamily, (chkME3.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkME4.Font = New Font(chkME4.Font.FontFamily, (chkME4.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkAE1.Font = New Font(chkAE1.Font.FontFamily, (chkAE1.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkAE2.Font = New Font(chkAE2.Font.FontFamily, (chkAE2.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkAE3.Font = New Font(chkAE3.Font.FontFamily, (chkAE3.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
            chkAE4.Font = New Font(chkAE4.Font.FontFamily, (chkAE4.Font.Size * 100 / gfx.DpiX), FontStyle.Bold)
        End If
        gfx.Dispose()
        ' Repeated after the font change so that it works on the rescaled form.
        GetFormSize(Me, False)
        ' The wait form covers the slow part of loading: building the overview control and every
        ' ME1 pad.
        SplashScreenManager.ShowForm(Me, GetType(WaitF))

        ' The control is constructed with the report, this form and the vessel, and then hosted in
        ' the upper scroll panel.
        EngineReportControl = New ctrlEngineReport(EngineReport, Me, Vessel)
        scrBaseEngine.Controls.Add(EngineReportControl)
        ' ME1 is always built first, which matches the initial value of flagSelectedEngine.
        Call procLoadEngineReportPads("ME1")
        ' The wait form closes before the buttons are set up, so it covers only the control
        ' building.
        SplashScreenManager.CloseForm()
        ' Called directly here because the flagLoadingData guard stops the button handler from
        ' doing this during load.
        Call procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Shared by all eight engine buttons. For a button that is now checked, it records the engine
    ''' key, tells the overview control to show that engine, and rebuilds the pads. A button that
    ''' becomes unchecked skips the Select body. Outside loading, edit state and button states are
    ''' reapplied after any rebuild; this is what puts newly created pads into edit mode when Edit
    ''' is active.
    ''' </summary>
    Private Sub chkEngine_CheckedChanged(sender As Object, e As EventArgs) Handles chkME1.CheckedChanged, chkME2.CheckedChanged, chkME3.CheckedChanged, chkME4.CheckedChanged, chkAE1.CheckedChanged, chkAE2.CheckedChanged, chkAE3.CheckedChanged, chkAE4.CheckedChanged
        ' Dispatches on the control name. Each case maps one button name to the engine key of the
        ' same text.
        Select Case TryCast(sender, CheckButton).Name
            Case "chkME1"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "ME1"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkME2"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "ME2"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkME3"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "ME3"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkME4"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "ME4"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkAE1"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "AE1"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkAE2"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "AE2"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkAE3"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "AE3"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
            Case "chkAE4"
                If TryCast(sender, CheckButton).Checked Then
                    flagSelectedEngine = "AE4"
                    EngineReportControl.ShowEngine(flagSelectedEngine)
                    Call procLoadEngineReportPads(flagSelectedEngine)
                End If
        End Select
        ' Skipped during load. Otherwise it runs for every CheckedChanged, whether the button was
        ' checked or unchecked. Both calls only set properties from flagIsEdited and the engine
        ' counts, so running them again gives the same result.
        If Not flagLoadingData Then
            Call procSetUpView()
            Call procSetUpButtons()
        End If
    End Sub

    ''' <summary>
    ''' Removes every pad and caption from scrBaseEngineDetails and rebuilds them for the engine
    ''' keyed SelectedEngine. Each non-empty component collection gets a caption at the left and one
    ''' pad per item, 85 units apart, and ThisRow moves down 90 units per row. Every pad coordinate
    ''' is scaled by DpiX/96. The first two letters of SelectedEngine decide whether MEngines or
    ''' AEngines is read; a key that starts with neither leaves the panel empty after the clearing
    ''' sweep.
    ''' </summary>
    Private Sub procLoadEngineReportPads(SelectedEngine As String)
        ' Top of the next row. It starts 10 units down, and each row is 90 units high before
        ' scaling.
        Dim ThisRow As Integer = 10
        Dim ThisControlCounter As Integer = 0
        Dim gfx As Drawing.Graphics = Me.CreateGraphics
        Dim thisPercent As Single = 1.0
        ' thisPercent is the DPI scale factor. At 120 DPI it is 1.25, and ThisRow becomes 10 ×
        ' 1.25 = 12.5, which the Integer assignment rounds to 12 (half to even). At 96 DPI every
        ' coordinate is used as written.
        If gfx.DpiX = 96 Then
            thisPercent = 1.0
            ThisRow = 10
        Else
            thisPercent = (gfx.DpiX / 96)
            ThisRow = (10 * thisPercent)
        End If
        gfx.Dispose()

        Dim thisPadCaption As ctrlEngineReportItemPadCaption
        Dim thisPad As ctrlEngineReportItemPad
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim thisControl As Control

        ' Removes earlier pads (tag HSPad) and captions (tag HSPadC) before anything is built,
        ' disposing each one as well as detaching it. The sweep repeats ten passes over the
        ' panel's controls, so a matching control not reached in one pass is still caught by a
        ' later one. Controls with other tags, or with no tag, stay in place.
        For i = 0 To 9
            For Each thisControl In scrBaseEngineDetails.Controls
                If thisControl.Tag Is "HSPadC" Then
                    thisPadCaption = thisControl
                    scrBaseEngineDetails.Controls.Remove(thisPadCaption)
                    thisPadCaption.Dispose()
                    j = j + 1
                End If
                If thisControl.Tag Is "HSPad" Then
                    thisPad = thisControl
                    scrBaseEngineDetails.Controls.Remove(thisPad)
                    thisPad.Dispose()
                    j = j + 1
                End If
            Next
        Next
        ' Repaints the emptied panel before the new controls are added.
        scrBaseEngineDetails.Refresh()
        GC.Collect()

        ' Main engine branch. If the report has no main engines, the sub ends here with the panel
        ' empty. Otherwise the engine is looked up by its full key, for example ME2.
        If SelectedEngine.Substring(0, 2) = "ME" Then
            If EngineReport.MEngines.Count = 0 Then Exit Sub
            Dim thisEngine As clsEREngineReportEngine = EngineReport.MEngines(SelectedEngine)

            ' Injection valves form the first row when present. At 96 DPI the caption sits at x =
            ' 5 and the pads at 115, 200, 285 and so on (115 + 85·i). ThisRow then moves from 10
            ' to 100.
            If thisEngine.InjectionValves.Count <> 0 Then
                ' Each caption is built from a short group code and placed at x = 5. Unlike the
                ' pads, this left margin is not scaled.
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("IV")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.InjectionValves.Count - 1
                    ' Items are taken by position in the collection's enumeration order, and that
                    ' position is also the pad's column index.
                    Dim NewRecordSet = thisEngine.InjectionValves.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    ' Left is computed as a Single and stored as an Integer. At 120 DPI the third
                    ' pad (i = 2) lands at (115 + 170) × 1.25 = 356.25, rounded to 356, and then
                    ' 361 after the extra 5 units that are added at any scale above 1.
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    ' Every pad in a row uses ThisRow as its top, so a row's pads line up with its
                    ' caption.
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    ' After Add, the new pad is the last item in the collection, so this line
                    ' brings the pad just added in front of any sibling it overlaps.
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next

                ' The row step is rounded separately from the row start. At 120 DPI, CInt(112.5)
                ' gives 112, so successive rows start at 12, 124, 236 and so on.
                ThisRow += CInt(90 * thisPercent)
            End If

            ' Exhaust valves, cylinder covers, cylinder liners, piston cranks, fuel pumps,
            ' crosshead bearings and crankpin bearings follow with the same layout. Each group
            ' adds a row only when its collection has items, so empty collections leave no gap.
            If thisEngine.ExhaustValves.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("EV")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.ExhaustValves.Count - 1
                    Dim NewRecordSet = thisEngine.ExhaustValves.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CylinderCovers.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CC")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CylinderCovers.Count - 1
                    Dim NewRecordSet = thisEngine.CylinderCovers.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CylinderLiners.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CL")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CylinderLiners.Count - 1
                    Dim NewRecordSet = thisEngine.CylinderLiners.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.PistonCranks.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("PC")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.PistonCranks.Count - 1
                    Dim NewRecordSet = thisEngine.PistonCranks.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If

                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.FuelPumps.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("FP")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.FuelPumps.Count - 1
                    Dim NewRecordSet = thisEngine.FuelPumps.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CrossHeadBearings.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CH")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CrossHeadBearings.Count - 1
                    Dim NewRecordSet = thisEngine.CrossHeadBearings.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CrankPinBearings.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CP")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CrankPinBearings.Count - 1
                    Dim NewRecordSet = thisEngine.CrankPinBearings.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            ' On a main engine, main bearings are numbered from their ComponentNumber rather than
            ' from their position in the collection.
            If thisEngine.MainBearings.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("MB")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.MainBearings.Count - 1
                    Dim NewRecordSet = thisEngine.MainBearings.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    ' thisNumber collects the characters after the last dot by walking
                    ' ComponentNumber backwards. For a ComponentNumber ending in .07 it becomes
                    ' 07, and Number becomes 7. If there is no dot, the whole string is used.
                    Dim thisNumber As String = ""
                    For j = NewRecordControl.EngineReportItem.ComponentNumber.Length - 1 To 0 Step -1
                        If Not NewRecordControl.EngineReportItem.ComponentNumber.Substring(j, 1) = "." Then
                            thisNumber = NewRecordControl.EngineReportItem.ComponentNumber.Substring(j, 1) & thisNumber
                        Else
                            Exit For
                        End If
                    Next
                    ' Text that is not numeric falls back to the position, so the third bearing (i
                    ' = 2) gets 3. An empty ComponentNumber skips the loop, leaves thisNumber
                    ' empty, and also takes this fallback.
                    If IsNumeric(thisNumber) Then
                        NewRecordControl.EngineReportItem.Number = CInt(thisNumber)
                    Else
                        NewRecordControl.EngineReportItem.Number = i + 1
                    End If

                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)

            End If

            ' A flywheel bearing is a single item, shown in the first pad column of the current
            ' row. ThisRow is not advanced afterwards, so the thrust bearing below shares this
            ' row.
            If thisEngine.IsFlyWheelBearing Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("FB")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(thisEngine.FlyWheelBearing, Me, Vessel)
                ' Only one pad, so Left is the first-column position 115, scaled, plus the same
                ' extra 5 above 96 DPI.
                NewRecordControl.Left = 115 * thisPercent
                If thisPercent > 1 Then
                    NewRecordControl.Left += 5
                End If
                NewRecordControl.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordControl)
                scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
            End If

            ' The thrust bearing row is always drawn for a main engine, whatever its collections
            ' hold. Its caption is at 230 and its pad at 340, both scaled, to the right of the
            ' flywheel bearing when there is one.
            Dim NewRecordSetCaption2 As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("TB")
            Dim i2 As Integer = 1

            ' The thrust bearing's number depends on the flywheel bearing: 2 when a flywheel
            ' bearing is present, 1 otherwise.
            If thisEngine.IsFlyWheelBearing Then
                i2 = 2
            Else
                i2 = 1
            End If

            NewRecordSetCaption2.Left = 230 * thisPercent
            NewRecordSetCaption2.Top = ThisRow
            scrBaseEngineDetails.Controls.Add(NewRecordSetCaption2)

            Dim NewRecordControl2 As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(thisEngine.ThrustBearing, Me, Vessel)
            ' Number is set on the EngineReportItem the pad was built from, after the pad has been
            ' constructed.
            NewRecordControl2.EngineReportItem.Number = i2
            NewRecordControl2.Left = 340 * thisPercent
            If thisPercent > 1 Then
                NewRecordControl2.Left += 5
            End If
            NewRecordControl2.Top = ThisRow
            scrBaseEngineDetails.Controls.Add(NewRecordControl2)
            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()

            ' Speed governors continue the same row to the right, with the caption at 450 and pads
            ' at 560 + 85·i. This is the only place ThisRow moves past the flywheel and thrust
            ' bearing row; with no governors, the next group starts on that same row.
            If thisEngine.SpeedGovernors.Count <> 0 Then
                Dim RecSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("SG01")
                RecSetCaption.Left = 450 * thisPercent
                RecSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(RecSetCaption)

                For i = 0 To thisEngine.SpeedGovernors.Count - 1
                    Dim NewRecordSet = thisEngine.SpeedGovernors.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (560 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)

            End If

            ' Turbochargers and air coolers share a block of up to two rows. TC01 and AC01 sit on
            ' ThisRow, and TC02 and AC02 one scaled row lower. Turbochargers are on the left and
            ' air coolers from 310 onward. ThisRow is not advanced after this block.
            If thisEngine.Turbochargers.Count <> 0 Then
                Dim TC01 As Integer = 0
                Dim TC02 As Integer = 0

                For i = 0 To thisEngine.Turbochargers.Count - 1
                    If TC01 = 0 Then
                        ' The turbocharger group is read from characters 4 to 7 of ItemCode
                        ' (Substring(3, 4)), so an ItemCode shorter than seven characters throws
                        ' here. TC01 and TC02 are each capped at 1 and tell whether their group is
                        ' present.
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC01" Then
                            TC01 = TC01 + 1
                        End If
                    End If
                    If TC02 = 0 Then
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC02" Then
                            TC02 = TC02 + 1
                        End If
                    End If
                Next

                ' The TC01 row is drawn when a TC01 item exists, and the TC02 row below when a
                ' TC02 item exists.
                If TC01 = 1 Then
                    Dim RecSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("TC01")
                    RecSetCaption.Left = 5
                    RecSetCaption.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(RecSetCaption)
                    ' localCounter counts only the items in this group, so TC01 pads fill
                    ' consecutive columns from 115 even when TC02 items lie between them in the
                    ' collection. With items TC01, TC02, TC01, the two TC01 pads land at 115 and
                    ' 200.
                    Dim localCounter As Integer = -1
                    For i = 0 To thisEngine.Turbochargers.Count - 1
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC01" Then
                            Dim NewRecordSet = thisEngine.Turbochargers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            localCounter += 1
                            NewRecordControl.Left = (115 + (localCounter * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If
                            NewRecordControl.Top = ThisRow
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If

                If TC02 = 1 Then
                    Dim RecSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("TC02")
                    RecSetCaption.Left = 5
                    ' TC02 goes one scaled row below ThisRow without changing ThisRow. The AC02
                    ' row uses the same offset, so the two second rows line up.
                    RecSetCaption.Top = ThisRow + CInt(90 * thisPercent)
                    scrBaseEngineDetails.Controls.Add(RecSetCaption)
                    Dim localCounter As Integer = -1
                    For i = 0 To thisEngine.Turbochargers.Count - 1
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC02" Then
                            Dim NewRecordSet = thisEngine.Turbochargers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            localCounter += 1
                            NewRecordControl.Left = (115 + (localCounter * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If
                            NewRecordControl.Top = ThisRow + CInt(90 * thisPercent)
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If
            End If

            ' Air coolers use the same two-pass scheme as turbochargers, keyed on AC01 and AC02
            ' read from the same ItemCode position. A short ItemCode therefore throws here as
            ' well.
            If thisEngine.AirCoolers.Count <> 0 Then
                Dim AC01 As Integer = 0
                Dim AC02 As Integer = 0

                For i = 0 To thisEngine.AirCoolers.Count - 1
                    If AC01 = 0 Then
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC01" Then
                            AC01 = AC01 + 1
                        End If
                    End If
                    If AC02 = 0 Then
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC02" Then
                            AC02 = AC02 + 1
                        End If
                    End If
                Next

                If AC01 = 1 Then
                    Dim RecSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("AC01")
                    ' The AC01 caption at 310 and its pads from 420 keep the air coolers to the
                    ' right of the turbocharger pads on the same row.
                    RecSetCaption.Left = 310 * thisPercent
                    RecSetCaption.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(RecSetCaption)

                    Dim localCounter As Integer = -1
                    For i = 0 To thisEngine.AirCoolers.Count - 1
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC01" Then
                            Dim NewRecordSet = thisEngine.AirCoolers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            localCounter += 1
                            ' At 96 DPI the AC01 pads sit at 420, 505 and 590. At 120 DPI the
                            ' first one is 420 × 1.25 + 5 = 530.
                            NewRecordControl.Left = (420 + (localCounter * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If

                            NewRecordControl.Top = ThisRow
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If

                If AC02 = 1 Then
                    Dim RecSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("AC02")

                    RecSetCaption.Left = 310 * thisPercent
                    ' The AC02 caption and pads go one scaled row below, level with TC02.
                    RecSetCaption.Top = ThisRow + CInt(90 * thisPercent)
                    scrBaseEngineDetails.Controls.Add(RecSetCaption)

                    Dim localCounter As Integer = -1
                    For i = 0 To thisEngine.AirCoolers.Count - 1
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC02" Then
                            Dim NewRecordSet = thisEngine.AirCoolers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            localCounter += 1
                            NewRecordControl.Left = (420 + (localCounter * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If

                            NewRecordControl.Top = ThisRow + CInt(90 * thisPercent)
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If
            End If

            ' Clears only the local reference; the engine object remains in EngineReport.MEngines.
            thisEngine = Nothing
        End If

        ' Auxiliary engine branch. It uses the same rows and coordinates as the main engine
        ' branch. The one difference is that main bearings are numbered by position, offset
        ' according to the flywheel bearing, instead of being read from ComponentNumber.
        If SelectedEngine.Substring(0, 2) = "AE" Then
            ' With no auxiliary engines, the panel stays empty after the clearing sweep.
            If EngineReport.AEngines.Count = 0 Then Exit Sub
            Dim thisEngine As clsEREngineReportEngine = EngineReport.AEngines(SelectedEngine)

            If thisEngine.InjectionValves.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("IV")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.InjectionValves.Count - 1
                    Dim NewRecordSet = thisEngine.InjectionValves.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next

                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.ExhaustValves.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("EV")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.ExhaustValves.Count - 1
                    Dim NewRecordSet = thisEngine.ExhaustValves.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CylinderCovers.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CC")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CylinderCovers.Count - 1
                    Dim NewRecordSet = thisEngine.CylinderCovers.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CylinderLiners.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CL")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CylinderLiners.Count - 1
                    Dim NewRecordSet = thisEngine.CylinderLiners.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.PistonCranks.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("PC")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.PistonCranks.Count - 1
                    Dim NewRecordSet = thisEngine.PistonCranks.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.FuelPumps.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("FP")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.FuelPumps.Count - 1
                    Dim NewRecordSet = thisEngine.FuelPumps.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CrossHeadBearings.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CH")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CrossHeadBearings.Count - 1
                    Dim NewRecordSet = thisEngine.CrossHeadBearings.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.CrankPinBearings.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("CP")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.CrankPinBearings.Count - 1
                    Dim NewRecordSet = thisEngine.CrankPinBearings.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            If thisEngine.MainBearings.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("MB")
                ' Auxiliary main bearings are numbered by position, with one extra step of offset
                ' when a flywheel bearing exists. With a flywheel bearing, three bearings get 3, 4
                ' and 5; without one they get 2, 3 and 4. This keeps them just above the thrust
                ' bearing's number set below, which is 2 or 1 by the same test.
                Dim i2 As Integer = 1
                If thisEngine.IsFlyWheelBearing Then
                    i2 = 2
                Else
                    i2 = 1
                End If
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.MainBearings.Count - 1
                    Dim NewRecordSet = thisEngine.MainBearings.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)

                    NewRecordControl.EngineReportItem.Number = i + 1 + i2
                    NewRecordControl.Left = (115 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)
            End If

            ' Flywheel bearing row for an auxiliary engine, drawn as for a main engine; the thrust
            ' bearing shares this row.
            If thisEngine.IsFlyWheelBearing Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("FB")
                NewRecordSetCaption.Left = 5
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(thisEngine.FlyWheelBearing, Me, Vessel)
                NewRecordControl.Left = 115 * thisPercent
                If thisPercent > 1 Then
                    NewRecordControl.Left += 5
                End If
                NewRecordControl.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordControl)
                scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
            End If

            ' The thrust bearing row is always present for an auxiliary engine. i3 repeats the
            ' test behind i2, so the thrust bearing is numbered 2 with a flywheel bearing and 1
            ' without.
            Dim NewRecordSetCaption3 As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("TB")
            Dim i3 As Integer = 1
            If thisEngine.IsFlyWheelBearing Then
                i3 = 2
            Else
                i3 = 1
            End If

            NewRecordSetCaption3.Left = 230 * thisPercent
            NewRecordSetCaption3.Top = ThisRow
            scrBaseEngineDetails.Controls.Add(NewRecordSetCaption3)

            Dim NewRecordControl2 As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(thisEngine.ThrustBearing, Me, Vessel)
            NewRecordControl2.EngineReportItem.Number = i3
            NewRecordControl2.Left = 340 * thisPercent
            If thisPercent > 1 Then
                NewRecordControl2.Left += 5
            End If
            NewRecordControl2.Top = ThisRow
            scrBaseEngineDetails.Controls.Add(NewRecordControl2)
            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()

            ' Governor placement and the ThisRow advance behave as in the main engine branch.
            If thisEngine.SpeedGovernors.Count <> 0 Then
                Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("SG01")
                NewRecordSetCaption.Left = 450 * thisPercent
                NewRecordSetCaption.Top = ThisRow
                scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                For i = 0 To thisEngine.SpeedGovernors.Count - 1
                    Dim NewRecordSet = thisEngine.SpeedGovernors.ElementAt(i).Value
                    Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                    NewRecordControl.Left = (560 + (i * 85)) * thisPercent
                    If thisPercent > 1 Then
                        NewRecordControl.Left += 5
                    End If
                    NewRecordControl.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordControl)
                    scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                Next
                ThisRow += CInt(90 * thisPercent)

            End If

            ' Turbocharger block as for main engines; here the column counter for each group is
            ' named LocalI.
            If thisEngine.Turbochargers.Count <> 0 Then
                Dim TC01 As Integer = 0
                Dim TC02 As Integer = 0

                For i = 0 To thisEngine.Turbochargers.Count - 1
                    If TC01 = 0 Then
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC01" Then
                            TC01 = TC01 + 1
                        End If
                    End If
                    If TC02 = 0 Then
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC02" Then
                            TC02 = TC02 + 1
                        End If
                    End If
                Next

                If TC01 = 1 Then
                    Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("TC01")
                    NewRecordSetCaption.Left = 5
                    NewRecordSetCaption.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)
                    ' Starts at -1 and is incremented before use, so the first matching item takes
                    ' column 0.
                    Dim LocalI As Integer = -1
                    For i = 0 To thisEngine.Turbochargers.Count - 1
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC01" Then
                            Dim NewRecordSet = thisEngine.Turbochargers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            LocalI += 1
                            NewRecordControl.Left = (115 + (LocalI * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If
                            NewRecordControl.Top = ThisRow
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If

                If TC02 = 1 Then
                    Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("TC02")
                    NewRecordSetCaption.Left = 5
                    NewRecordSetCaption.Top = ThisRow + CInt(90 * thisPercent)
                    scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)
                    Dim LocalI As Integer = -1
                    For i = 0 To thisEngine.Turbochargers.Count - 1
                        If thisEngine.Turbochargers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "TC02" Then
                            Dim NewRecordSet = thisEngine.Turbochargers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            LocalI += 1
                            NewRecordControl.Left = (115 + (LocalI * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If
                            NewRecordControl.Top = ThisRow + CInt(90 * thisPercent)
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If
            End If

            ' Air coolers as for main engines, on the right of the turbocharger rows, with AC02
            ' one scaled row below AC01.
            If thisEngine.AirCoolers.Count <> 0 Then
                Dim AC01 As Integer = 0
                Dim AC02 As Integer = 0

                For i = 0 To thisEngine.AirCoolers.Count - 1
                    If AC01 = 0 Then
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC01" Then
                            AC01 = AC01 + 1
                        End If
                    End If
                    If AC02 = 0 Then
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC02" Then
                            AC02 = AC02 + 1
                        End If
                    End If
                Next

                If AC01 = 1 Then
                    Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("AC01")
                    NewRecordSetCaption.Left = 310 * thisPercent
                    NewRecordSetCaption.Top = ThisRow
                    scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                    Dim LocalI As Integer = -1
                    For i = 0 To thisEngine.AirCoolers.Count - 1
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC01" Then
                            Dim NewRecordSet = thisEngine.AirCoolers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            LocalI += 1
                            NewRecordControl.Left = (420 + (LocalI * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If
                            NewRecordControl.Top = ThisRow
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If

                If AC02 = 1 Then
                    Dim NewRecordSetCaption As ctrlEngineReportItemPadCaption = New ctrlEngineReportItemPadCaption("AC02")
                    NewRecordSetCaption.Left = 310 * thisPercent
                    NewRecordSetCaption.Top = ThisRow + CInt(90 * thisPercent)
                    scrBaseEngineDetails.Controls.Add(NewRecordSetCaption)

                    Dim LocalI As Integer = -1
                    For i = 0 To thisEngine.AirCoolers.Count - 1
                        If thisEngine.AirCoolers.ElementAt(i).Value.ItemCode.Substring(3, 4) = "AC02" Then
                            Dim NewRecordSet = thisEngine.AirCoolers.ElementAt(i).Value
                            Dim NewRecordControl As ctrlEngineReportItemPad = New ctrlEngineReportItemPad(NewRecordSet, Me, Vessel)
                            LocalI += 1
                            NewRecordControl.Left = (420 + (LocalI * 85)) * thisPercent
                            If thisPercent > 1 Then
                                NewRecordControl.Left += 5
                            End If

                            NewRecordControl.Top = ThisRow + CInt(90 * thisPercent)
                            scrBaseEngineDetails.Controls.Add(NewRecordControl)
                            scrBaseEngineDetails.Controls(scrBaseEngineDetails.Controls.Count - 1).BringToFront()
                        End If
                    Next
                End If
            End If

            ' Clears only the local reference; the engine stays in EngineReport.AEngines.
            thisEngine = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Pushes flagIsEdited into the overview control and into every pad tagged HSPad; captions and
    ''' untagged controls are left alone. The two cases differ only in the value they write. It has
    ''' to be called after any rebuild of the pads, because nothing else in this form passes the
    ''' current edit state to new pads.
    ''' </summary>
    Private Sub procSetUpView()
        Dim thisControl As Control
        Select Case flagIsEdited
            Case True
                EngineReportControl.IsEdited = True
                For Each thisControl In scrBaseEngineDetails.Controls
                    ' The Tag check skips controls without a tag, since calling ToString on
                    ' Nothing would throw. A control tagged HSPad is cast to an item pad on that
                    ' basis alone.
                    If Not IsNothing(thisControl.Tag) Then
                        If thisControl.Tag.ToString = "HSPad" Then
                            CType(thisControl, ctrlEngineReportItemPad).IsEdited = True
                        End If
                    End If
                Next
            Case False
                EngineReportControl.IsEdited = False
                For Each thisControl In scrBaseEngineDetails.Controls
                    If Not IsNothing(thisControl.Tag) Then
                        If thisControl.Tag.ToString = "HSPad" Then
                            CType(thisControl, ctrlEngineReportItemPad).IsEdited = False
                        End If
                    End If
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Disables the engine buttons beyond the report's engine counts, and sets Edit, Update and
    ''' Cancel from flagIsEdited. With 2 main engines, chkME3 and chkME4 are disabled. A count of 4,
    ''' or any value outside 1 to 3, disables none. The engine buttons are only ever disabled here,
    ''' never enabled, so repeated calls change nothing once they have run.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case EngineReport.NumberMEngines
            Case 1
                chkME2.Enabled = False
                chkME3.Enabled = False
                chkME4.Enabled = False
            Case 2
                chkME3.Enabled = False
                chkME4.Enabled = False
            Case 3
                chkME4.Enabled = False
        End Select

        Select Case EngineReport.NumberAEngines
            Case 1
                chkAE2.Enabled = False
                chkAE3.Enabled = False
                chkAE4.Enabled = False
            Case 2
                chkAE3.Enabled = False
                chkAE4.Enabled = False
            Case 3
                chkAE4.Enabled = False
        End Select

        ' Edit is enabled only outside edit mode; Update and Cancel are enabled only inside it.
        Select Case flagIsEdited
            Case True
                cbtEdit.Enabled = False
                cbtUpdate.Enabled = True
                cbtCancel.Enabled = True
            Case False
                cbtEdit.Enabled = True
                cbtUpdate.Enabled = False
                cbtCancel.Enabled = False
        End Select
    End Sub
#End Region

#Region "Bottom buttons"
    ''' <summary>
    ''' Enters edit mode on the overview control and on every pad currently shown, then swaps the
    ''' enabled bottom buttons.
    ''' </summary>
    Private Sub cbtEdit_Click(sender As Object, e As EventArgs) Handles cbtEdit.Click
        flagIsEdited = True
        Call procSetUpView()
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Saves through EngineReport.Update before leaving edit mode. If Update throws, the rest of
    ''' this handler does not run, so the form stays in edit mode with Update still enabled.
    ''' </summary>
    Private Sub cbtUpdate_Click(sender As Object, e As EventArgs) Handles cbtUpdate.Click
        EngineReport.Update()
        flagIsEdited = False
        Call procSetUpView()
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Leaves edit mode without calling EngineReport.Update. This form does not rebuild the pads or
    ''' the overview control here.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        flagIsEdited = False
        Call procSetUpView()
        Call procSetUpButtons()
    End Sub

    ''' <summary>
    ''' Prints the engine currently shown. The first two letters of flagSelectedEngine choose the
    ''' collection, and the full key picks the engine. The report is also given the signature of the
    ''' user held by the main form, and it opens in a ribbon preview window rather than printing
    ''' straight away.
    ''' </summary>
    Private Sub cbtPrintEngine_Click(sender As Object, e As EventArgs) Handles cbtPrintEngine.Click
        Select Case flagSelectedEngine.Substring(0, 2)
            Case "ME"
                ' With no main engines, nothing happens; otherwise the selected key is looked up
                ' in MEngines.
                If EngineReport.MEngines.Count = 0 Then Exit Sub
                Dim thisReport = New repEngineReport(EngineReport.MEngines(flagSelectedEngine), Vessel, frmZALVINIA.ZALVINIA.User.UserSignature)
                Dim thisReportTool As ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(thisReport, False)
                thisReportTool.ShowRibbonPreview()
            Case "AE"
                ' The same check and lookup for auxiliary engines, using AEngines.
                If EngineReport.AEngines.Count = 0 Then Exit Sub
                Dim thisReport = New repEngineReport(EngineReport.AEngines(flagSelectedEngine), Vessel, frmZALVINIA.ZALVINIA.User.UserSignature)
                Dim thisReportTool As ReportPrintTool = New DevExpress.XtraReports.UI.ReportPrintTool(thisReport, False)
                thisReportTool.ShowRibbonPreview()
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Opens the engine report help page according to three settings on the main form: viewer,
    ''' location and language. Only English and Polish pick a file. For any other language, the
    ''' in-app viewer opens with no HelpFile set and the browser branch starts nothing.
    ''' </summary>
    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click
        Dim thisref As frmHelp

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The in-app viewer opens only if the frame manager grants a Help frame; otherwise
                ' the user is told that no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    thisref = New frmHelp
                    ' The on-line directory is the configured host wrapped in the web prefix and
                    ' ending in a slash, so HelpFile can be appended as a plain page name.
                    thisref.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    thisref.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when the internet test
                            ' fails. The browser branch below makes no such test.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                thisref.HelpFilesLocation = "On-line"
                            Else
                                thisref.HelpFilesLocation = "Local server"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    thisref.HelpFile = "9300_EngineReport.html"
                                Case "Polish"
                                    thisref.HelpFile = "9300_EngineReportPOL.html"
                            End Select
                        ' Local-server help skips the connection test and picks the file by
                        ' language in the same way.
                        Case "Local server"
                            thisref.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    thisref.HelpFile = "9300_EngineReport.html"
                                Case "Polish"
                                    thisref.HelpFile = "9300_EngineReportPOL.html"
                            End Select
                    End Select
                    thisref.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Exit Sub
                End If
            ' Browser mode passes the address or file path to the operating system's default
            ' handler through Process.Start.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9300_EngineReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9300_EngineReportPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined to the file name with no separator
                                ' added, so it needs to end with one.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9300_EngineReport.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9300_EngineReportPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
