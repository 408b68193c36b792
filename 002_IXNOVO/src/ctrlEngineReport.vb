' Shows an engine drawing with clickable block buttons and hotspot controls placed over it, one
' for each engine part in an engine report. On load it scales fonts for screens that are not 96
' DPI and lays out the drawing for engine "ME1". It then creates a hotspot for every part, in both
' engine collections, whose X and Y are both non-zero, and finally filters which hotspots are
' visible. The shared state is the selected engine name and block number. Changing the engine
' resets the block to 1, and every change must be followed by procSetUpViewHotSpots to refilter
' the hotspots. Hotspots, block labels and item pads on the owner form are found by their Tag
' strings, and each repaint pushes the drawing controls behind the hotspots.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.BandedGrid

''' <summary>
''' Hotspots, block buttons and block labels all sit directly in Me.Controls, so the loops below
''' scan that one collection and tell controls apart only by Tag: "HS", "BlockNumberLabel", or a
''' numeric block number.
''' </summary>
Public Class ctrlEngineReport

    ''' <summary>
    ''' Holds the MEngines and AEngines collections, which are looked up by engine key through
    ''' Item(EngineName). It is set in the constructor and read when the control loads and whenever
    ''' the engine changes.
    ''' </summary>
    Public EngineReport As clsEREngineReport
    ''' <summary>
    ''' Only handed on to each new hotspot's constructor; nothing in this control reads it.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' Setting the block hides every control tagged "BlockNumberLabel" and then shows the indicator
    ''' label for blocks 1 to 8. Any other value leaves all indicators hidden. Hotspots are not
    ''' refiltered here, so callers must follow this with procSetUpViewHotSpots.
    ''' </summary>
    Public Property SelectedEngineBlock() As Integer
        Get
            Return _SelectedEngineBlock
        End Get
        Set(ByVal value As Integer)
            _SelectedEngineBlock = value
            For Each ctrl As Control In Me.Controls
                If ctrl.Tag IsNot Nothing Then
                    If ctrl.Tag.ToString = "BlockNumberLabel" Then
                        ctrl.Visible = False
                    End If
                End If
            Next
            Select Case _SelectedEngineBlock
                Case 1
                    lblBlock1.Visible = True
                Case 2
                    lblBlock2.Visible = True
                Case 3
                    lblBlock3.Visible = True
                Case 4
                    lblBlock4.Visible = True
                Case 5
                    lblBlock5.Visible = True
                Case 6
                    lblBlock6.Visible = True
                Case 7
                    lblBlock7.Visible = True
                Case 8
                    lblBlock8.Visible = True
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Also read directly, bypassing the property, by procSetUpViewHotSpots and the MouseLeave
    ''' handler.
    ''' </summary>
    Private _SelectedEngineBlock As Integer

    ''' <summary>
    ''' Stores the engine key used to match hotspots and turns the eight known keys into a spaced
    ''' caption, e.g. "AE3" shows "AE 3". An unknown key is still stored, but the caption keeps its
    ''' previous text.
    ''' </summary>
    Public Property SelectedEngineName() As String
        Get
            Return _SelectedEngineName
        End Get
        Set(ByVal value As String)
            _SelectedEngineName = value
            Select Case _SelectedEngineName
                Case "ME1"
                    Me.lblEngineName.Text = "ME 1"
                Case "ME2"
                    Me.lblEngineName.Text = "ME 2"
                Case "ME3"
                    Me.lblEngineName.Text = "ME 3"
                Case "ME4"
                    Me.lblEngineName.Text = "ME 4"

                Case "AE1"
                    Me.lblEngineName.Text = "AE 1"
                Case "AE2"
                    Me.lblEngineName.Text = "AE 2"
                Case "AE3"
                    Me.lblEngineName.Text = "AE 3"
                Case "AE4"
                    Me.lblEngineName.Text = "AE 4"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Compared with each hotspot's EngineName when deciding which hotspots to show.
    ''' </summary>
    Private _SelectedEngineName As String

    ''' <summary>
    ''' Toggles the four edit labels and pushes the same flag to every control tagged "HS". Each
    ''' such control must be a ctrlEngineReportHotSpot, because the TryCast result is used without a
    ''' check. Only hotspots already in Controls are updated, so hotspots added afterwards keep the
    ''' flag they were given.
    ''' </summary>
    Public Property IsEdited() As Boolean
        Get
            Return _IsEdited
        End Get
        Set(ByVal value As Boolean)
            _IsEdited = value
            Select Case _IsEdited
                Case True
                    Me.lblEdit1.Visible = True
                    Me.lblEdit2.Visible = True
                    Me.lblEdit3.Visible = True
                    Me.lblEdit4.Visible = True
                    'Set for all hotspots  
                    For Each ctrl As Control In Me.Controls
                        If ctrl.Tag IsNot Nothing Then
                            If ctrl.Tag.ToString = "HS" Then
                                TryCast(ctrl, ctrlEngineReportHotSpot).IsEdited = True
                            End If
                        End If
                    Next
                Case False
                    Me.lblEdit1.Visible = False
                    Me.lblEdit2.Visible = False
                    Me.lblEdit3.Visible = False
                    Me.lblEdit4.Visible = False
                    'Set for all hotspots  
                    For Each ctrl As Control In Me.Controls
                        If ctrl.Tag IsNot Nothing Then
                            If ctrl.Tag.ToString = "HS" Then
                                TryCast(ctrl, ctrlEngineReportHotSpot).IsEdited = False
                            End If
                        End If
                    Next
            End Select


        End Set
    End Property
    Private _IsEdited As Boolean

    ''' <summary>
    ''' This form is passed to every hotspot and is cast to frmEngineReport when item pads are
    ''' matched. Replacing it later does not change hotspots that already exist.
    ''' </summary>
    Public Property Owner() As Form
        Get
            Return _Owner
        End Get
        Set(ByVal value As Form)
            _Owner = value
        End Set
    End Property
    Private _Owner As Form

    ''' <summary>
    ''' Only stores the three references. All layout and hotspot creation waits for the Load event,
    ''' so the report must already hold its engines when the control is first shown.
    ''' </summary>
    Public Sub New(ByVal relEngineReport As IXNOVO.clsEREngineReport, ByVal relOwner As System.Windows.Forms.Form, ByVal relVessel As IXNOVO.clsVessel)
        InitializeComponent()
        Me.EngineReport = relEngineReport
        Me.Vessel = relVessel
        _Owner = relOwner
    End Sub

    ''' <summary>
    ''' The order matters. Fonts are scaled first. The edit state is cleared before any hotspots
    ''' exist. The engine layout sets the name and block. Hotspots are created, and only then
    ''' filtered against that name and block.
    ''' </summary>
    Private Sub ctrlEngineReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Graphics object is created only to read the screen DPI and is disposed once scaling
        ' is done.
        Dim gr = Me.CreateGraphics
        ' At any DPI other than 96, each listed font is rebuilt at Size * 100 / DpiX. For example,
        ' a 9 pt font at 120 DPI becomes 9 * 100 / 120 = 7.5 pt, and at 144 DPI it becomes 6.25
        ' pt. At exactly 96 DPI the designed fonts are left alone.
        If gr.DpiX <> 96 Then
            ' This Font overload has no style argument, so the block buttons and the edit labels
            ' come out in regular style.
            btnEngineBlock1.Font = New System.Drawing.Font(btnEngineBlock1.Font.FontFamily, btnEngineBlock1.Font.Size * 100 / gr.DpiX)
            btnEngineBlock2.Font = New System.Drawing.Font(btnEngineBlock2.Font.FontFamily, btnEngineBlock2.Font.Size * 100 / gr.DpiX)
            btnEngineBlock3.Font = New System.Drawing.Font(btnEngineBlock3.Font.FontFamily, btnEngineBlock3.Font.Size * 100 / gr.DpiX)
            btnEngineBlock4.Font = New System.Drawing.Font(btnEngineBlock4.Font.FontFamily, btnEngineBlock4.Font.Size * 100 / gr.DpiX)
            btnEngineBlock5.Font = New System.Drawing.Font(btnEngineBlock5.Font.FontFamily, btnEngineBlock5.Font.Size * 100 / gr.DpiX)
            btnEngineBlock6.Font = New System.Drawing.Font(btnEngineBlock6.Font.FontFamily, btnEngineBlock6.Font.Size * 100 / gr.DpiX)
            btnEngineBlock7.Font = New System.Drawing.Font(btnEngineBlock7.Font.FontFamily, btnEngineBlock7.Font.Size * 100 / gr.DpiX)
            btnEngineBlock8.Font = New System.Drawing.Font(btnEngineBlock8.Font.FontFamily, btnEngineBlock8.Font.Size * 100 / gr.DpiX)

            ' The engine caption and block labels are rebuilt explicitly bold, which replaces any
            ' other style they were designed with.
            lblEngineName.Font = New System.Drawing.Font(lblEngineName.Font.FontFamily, lblEngineName.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)

            lblBlock1.Font = New System.Drawing.Font(lblBlock1.Font.FontFamily, lblBlock1.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock2.Font = New System.Drawing.Font(lblBlock2.Font.FontFamily, lblBlock2.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock3.Font = New System.Drawing.Font(lblBlock3.Font.FontFamily, lblBlock3.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock4.Font = New System.Drawing.Font(lblBlock4.Font.FontFamily, lblBlock4.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock5.Font = New System.Drawing.Font(lblBlock5.Font.FontFamily, lblBlock5.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock6.Font = New System.Drawing.Font(lblBlock6.Font.FontFamily, lblBlock6.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock7.Font = New System.Drawing.Font(lblBlock7.Font.FontFamily, lblBlock7.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)
            lblBlock8.Font = New System.Drawing.Font(lblBlock8.Font.FontFamily, lblBlock8.Font.Size * 100 / gr.DpiX, Drawing.FontStyle.Bold)

            lblEdit1.Font = New System.Drawing.Font(lblEdit1.Font.FontFamily, lblEdit1.Font.Size * 100 / gr.DpiX)
            lblEdit2.Font = New System.Drawing.Font(lblEdit2.Font.FontFamily, lblEdit2.Font.Size * 100 / gr.DpiX)
            lblEdit3.Font = New System.Drawing.Font(lblEdit3.Font.FontFamily, lblEdit3.Font.Size * 100 / gr.DpiX)
            lblEdit4.Font = New System.Drawing.Font(lblEdit4.Font.FontFamily, lblEdit4.Font.Size * 100 / gr.DpiX)
        End If
        gr.Dispose()

        ' This runs before procLoadHotSpots, so its loop reaches no hotspots created below; it
        ' only hides the four edit labels here.
        IsEdited = False

        ' The view always opens on engine "ME1". This call also sets block 1, which the filtering
        ' step below relies on.
        procSetUpViewEngine("ME1")
        procLoadHotSpots()
        ' Must come after procLoadHotSpots, because newly added hotspots are not filtered by
        ' engine and block until this runs.
        procSetUpViewHotSpots()
    End Sub

    ''' <summary>
    ''' Every repaint sends the drawing controls to the back again, so hotspots added at any time
    ''' stay above the drawing.
    ''' </summary>
    Private Sub ctrlEngineReport_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        procRefreshView()
    End Sub

    Private Sub btnEngineBlock_Click(sender As Object, e As EventArgs) Handles btnEngineBlock8.Click, _
        btnEngineBlock7.Click, btnEngineBlock6.Click, btnEngineBlock5.Click, btnEngineBlock4.Click, _
        btnEngineBlock3.Click, btnEngineBlock2.Click, btnEngineBlock1.Click
        Dim btn As SimpleButton
        ' All eight block buttons share this handler; the sender is treated as a SimpleButton.
        btn = sender
        ' The button's Tag is converted to Integer on assignment, e.g. a Tag of "5" selects block
        ' 5 and shows lblBlock5.
        Me.SelectedEngineBlock = btn.Tag
        'Reset Hotspots to new engine block
        procSetUpViewHotSpots()
    End Sub

    ''' <summary>
    ''' Lays out the drawing for one engine key. The first two characters choose the MEngines or
    ''' AEngines collection. The engine's EngineType picks the cross-section image, and its
    ''' NumberBlocks hides surplus numbered controls and positions lblEngineR. The key needs at
    ''' least two characters or Substring throws.
    ''' </summary>
    Private Sub procSetUpViewEngine(ByVal EngineName As String)
        'First Char gives the first 2 characters denotes ME - AE 
        Me.SelectedEngineName = EngineName
        ' A key that starts with anything other than "ME" or "AE" changes no layout, but the name
        ' and block are still set.
        Select Case EngineName.Substring(0, 2)
            Case "ME"
                ' With an empty collection the whole layout is skipped, so the image, the numbered
                ' controls and lblEngineR keep the previous engine's state.
                If EngineReport.MEngines.Count <> 0 Then
                    'Set cross section engine image
                    Select Case EngineReport.MEngines.Item(EngineName).EngineType
                        Case "In-line medium revolution"
                            lblEngineCross.Image = IMLEngineCross.Images(0)
                        Case "V-type medium revolution"
                            lblEngineCross.Image = IMLEngineCross.Images(1)
                        Case "In-line slow revolution"
                            lblEngineCross.Image = IMLEngineCross.Images(2)
                        Case "Unspecified"
                            lblEngineCross.Image = IMLEngineCross.Images(0)
                    End Select
                    'Check for labels that are cylinder nos  and are in excess of required number move them off screen
                    For Each ctrl As Control In Me.Controls
                        If ctrl.Tag IsNot Nothing Then
                            ' A control with a numeric Tag, such as a block button, stays visible
                            ' only up to NumberBlocks; e.g. with 6 blocks, tags 7 and 8 are
                            ' hidden. Non-numeric tags such as "HS" or "BlockNumberLabel" are
                            ' skipped.
                            If IsNumeric(ctrl.Tag) Then
                                If CType(ctrl.Tag, Integer) > EngineReport.MEngines.Item(EngineName).NumberBlocks Then
                                    ctrl.Visible = False
                                Else
                                    ctrl.Visible = True
                                End If
                            End If
                        End If
                    Next
                    'Set the control structure.
                    'With the array of hot spot dependent on number of blocks i.e Engine 1234
                    'are the same.
                    'FW Drive bearing , fixed length move into correct place
                    Select Case EngineReport.MEngines.Item(EngineName).NumberBlocks
                        Case 1
                            lblEngineR.Left = 127
                        Case 2
                            lblEngineR.Left = 156
                        Case 3
                            lblEngineR.Left = 185
                        Case 4
                            lblEngineR.Left = 214
                        Case 5
                            lblEngineR.Left = 243
                        Case 6
                            lblEngineR.Left = 272
                        Case 7
                            lblEngineR.Left = 301
                        Case 8
                            lblEngineR.Left = 330
                    End Select
                End If

            Case "AE"
                ' Same rules as the ME branch, with everything read from AEngines.
                If EngineReport.AEngines.Count <> 0 Then
                    'Set cross section engine image
                    Select Case EngineReport.AEngines.Item(EngineName).EngineType
                        Case "In-line medium revolution"
                            lblEngineCross.Image = IMLEngineCross.Images(0)
                        Case "V-type medium revolution"
                            lblEngineCross.Image = IMLEngineCross.Images(1)
                        Case "In-line slow revolution"
                            lblEngineCross.Image = IMLEngineCross.Images(2)
                        Case "Unspecified"
                            lblEngineCross.Image = IMLEngineCross.Images(0)
                    End Select
                    'Check for labels that are cylinder nos  and are in excess of required number move them off screen
                    For Each ctrl As Control In Me.Controls
                        If ctrl.Tag IsNot Nothing Then
                            If IsNumeric(ctrl.Tag) Then
                                ' Looked up by the full key, so "AE2" reads the engine stored
                                ' under "AE2" and hides controls tagged above its block count.
                                If CType(ctrl.Tag, Integer) > EngineReport.AEngines.Item(EngineName).NumberBlocks Then
                                    ctrl.Visible = False
                                Else
                                    ctrl.Visible = True
                                End If
                            End If
                        End If
                    Next
                    'Set the control structure.
                    'With the array of hot spot dependent on number of blocks i.e Engine 1234
                    'are the same.
                    'FW Drive bearing , fixed length move into correct place

                    Select Case EngineReport.AEngines.Item(EngineName).NumberBlocks
                        Case 1
                            lblEngineR.Left = 127
                        Case 2
                            lblEngineR.Left = 156
                        Case 3
                            lblEngineR.Left = 185
                        Case 4
                            lblEngineR.Left = 214
                        Case 5
                            lblEngineR.Left = 243
                        Case 6
                            lblEngineR.Left = 272
                        Case 7
                            lblEngineR.Left = 301
                        Case 8
                            lblEngineR.Left = 330
                    End Select
                End If
        End Select
        ' Every engine switch starts on block 1. The hotspots are refiltered afterwards by the
        ' caller, as ShowEngine and the Load handler do.
        Me.SelectedEngineBlock = 1


    End Sub

    ''' <summary>
    ''' Makes two passes over Controls. First, every control tagged "HS" is hidden. Then a hotspot
    ''' is shown only if its EngineName equals the selected engine and either its block number
    ''' matches or IsCommon is set. For example, with "ME1" block 3 selected, an ME1 block-3 hotspot
    ''' and an ME1 common hotspot show, while an ME1 block-2 hotspot and every ME2 hotspot stay
    ''' hidden.
    ''' </summary>
    Private Sub procSetUpViewHotSpots()
        'BURY HOT SPOTS I.E RESET TO INISIBLE
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag IsNot Nothing Then
                If ctrl.Tag.ToString = "HS" Then
                    ctrl.Visible = False
                End If
            End If
        Next

        'Set view of hotspot to visibel and left (Above drawing.)
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag IsNot Nothing Then
                If ctrl.Tag.ToString = "HS" Then
                    If TryCast(ctrl, ctrlEngineReportHotSpot).EngineName = Me._SelectedEngineName Then
                        ' VB's Or evaluates both sides. A common hotspot is shown on every block
                        ' of its own engine, but never for another engine.
                        If (TryCast(ctrl, ctrlEngineReportHotSpot).EngineBlockNumber = Me._SelectedEngineBlock) Or (TryCast(ctrl, ctrlEngineReportHotSpot).IsCommon) Then
                            ctrl.Visible = True
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds one hotspot for a report item at the fixed position Left 400, Top 5, marked as edited,
    ''' then updates the matching item pad on the owner form. It returns 1 when both steps succeed
    ''' and 0 if either throws. If the pad step throws, the new hotspot has already been added to
    ''' Controls.
    ''' </summary>
    Public Function LoadHotSpotSingle(ByRef relEngineReportItem As clsEREngineReportItem, ByVal IsHotSpotLoaded As Boolean) As Integer
        Try
            ' Unlike procLoadHotSpots, this does not check the item's coordinates and does not
            ' refilter visibility. The hotspot keeps whatever visibility it starts with until
            ' procSetUpViewHotSpots next runs.
            Dim NewHotSpot As New ctrlEngineReportHotSpot(relEngineReportItem, _Owner, Vessel)
            NewHotSpot.Left = 400
            NewHotSpot.Top = 5
            NewHotSpot.IsEdited = True
            NewHotSpot.BringToFront()
            Me.Controls.Add(NewHotSpot)
            'SET PAD TO IN VIEW IF IT EXISTS
            procSetHotSpotPadView(relEngineReportItem, True)

            ' 1 means success; the Catch below turns any exception into 0 instead of letting it
            ' reach the caller.
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Looks for item pads among the owner form's scrBaseEngineDetails controls, using the "HSPad"
    ''' tag. Every pad whose item has the same ItemCode gets the item's ArrowDirection and the
    ''' loaded flag. The owner must be a frmEngineReport; otherwise TryCast yields Nothing and the
    ''' For Each throws. When called from LoadHotSpotSingle, that throw is turned into a return
    ''' value of 0.
    ''' </summary>
    Private Sub procSetHotSpotPadView(ByRef relEngineReportItem As clsEREngineReportItem, ByVal IsHotSpotLoaded As Boolean)

        '  Call the owner form which is the engine report and scroll down to hotspot
        'FIRST discover whether pad exists
        For Each ctrl As Control In TryCast(_Owner, frmEngineReport).scrBaseEngineDetails.Controls
            If ctrl.Tag IsNot Nothing Then
                If ctrl.Tag.ToString = "HSPad" Then
                    ' More than one pad with the same ItemCode would each be updated; the loop
                    ' does not stop at the first match.
                    If TryCast(ctrl, ctrlEngineReportItemPad).EngineReportItem.ItemCode = relEngineReportItem.ItemCode Then
                        TryCast(ctrl, ctrlEngineReportItemPad).ArrowDirection = relEngineReportItem.ArrowDirection
                        TryCast(ctrl, ctrlEngineReportItemPad).IsHotSpotLoaded = IsHotSpotLoaded
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the hotspots once for every engine in both collections, so switching engine or block
    ''' later only refilters them. For each engine, the flywheel bearing (only when
    ''' IsFlyWheelBearing) and the thrust bearing are single items, and each part collection is read
    ''' by index 1 to Count. An item gets a hotspot only when both X and Y are non-zero, so X 120, Y
    ''' 0 is skipped. Calling this a second time would add a second set of hotspots.
    ''' </summary>
    Private Sub procLoadHotSpots()
        ' ElementAt(lngLoop).Value gives the engine object at that position. Position only sets
        ' the order of creation; visibility is decided later by EngineName and block.
        For lngLoop As Integer = 0 To EngineReport.MEngines.Count - 1
            'Called for each engine only
            If EngineReport.MEngines.ElementAt(lngLoop).Value.IsFlyWheelBearing Then
                'FW Drive bearing , fixed length move into correct place
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.FlyWheelBearing.X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.FlyWheelBearing.Y <> 0) Then
                    'Setting co-ordinates hides  so move above frame
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.FlyWheelBearing, _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            End If
            'Thrust bearing
            If (EngineReport.MEngines.ElementAt(lngLoop).Value.ThrustBearing.X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.ThrustBearing.Y <> 0) Then
                Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.ThrustBearing, _Owner, Vessel)
                NewHotSpot.BringToFront()
                Me.Controls.Add(NewHotSpot)
            End If
            'Cylinder covers
            For lngCylCovers As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderCovers.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderCovers(lngCylCovers).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderCovers(lngCylCovers).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderCovers(lngCylCovers), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Cylinder liners
            For lngCylLiner As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderLiners.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderLiners(lngCylLiner).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderLiners(lngCylLiner).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.CylinderLiners(lngCylLiner), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Injection valve
            For lngInjValve As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.InjectionValves.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.InjectionValves(lngInjValve).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.InjectionValves(lngInjValve).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.InjectionValves(lngInjValve), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Exhaust valve
            For lngExhValve As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.ExhaustValves.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.ExhaustValves(lngExhValve).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.ExhaustValves(lngExhValve).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.ExhaustValves(lngExhValve), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Piston crank
            For lngPistCrank As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.PistonCranks.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.PistonCranks(lngPistCrank).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.PistonCranks(lngPistCrank).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.PistonCranks(lngPistCrank), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Cross Head Bearngs
            For lngCrossHeadBearing As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.CrossHeadBearings.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.CrossHeadBearings(lngCrossHeadBearing).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.CrossHeadBearings(lngCrossHeadBearing).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.CrossHeadBearings(lngCrossHeadBearing), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Crank Pin Bearings
            For lngCrankPinBearing As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.CrankPinBearings.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.CrankPinBearings(lngCrankPinBearing).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.CrankPinBearings(lngCrankPinBearing).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.CrankPinBearings(lngCrankPinBearing), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Main bearings
            For lngMainBearing As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.MainBearings.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.MainBearings(lngMainBearing).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.MainBearings(lngMainBearing).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.MainBearings(lngMainBearing), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Fuel pump
            For lngFuelPump As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.FuelPumps.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.FuelPumps(lngFuelPump).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.FuelPumps(lngFuelPump).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.FuelPumps(lngFuelPump), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Turbochargers
            For lngTurbocharger As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.Turbochargers.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.Turbochargers(lngTurbocharger).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.Turbochargers(lngTurbocharger).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.Turbochargers(lngTurbocharger), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            ' Air Cooler Hot Spots
            For lngAirCooler As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.AirCoolers.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.AirCoolers(lngAirCooler).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.AirCoolers(lngAirCooler).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.AirCoolers(lngAirCooler), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            ' Speed Governors Hot Spots
            For lngSpeedGov As Integer = 1 To EngineReport.MEngines.ElementAt(lngLoop).Value.SpeedGovernors.Count
                If (EngineReport.MEngines.ElementAt(lngLoop).Value.SpeedGovernors(lngSpeedGov).X <> 0) And (EngineReport.MEngines.ElementAt(lngLoop).Value.SpeedGovernors(lngSpeedGov).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.MEngines.ElementAt(lngLoop).Value.SpeedGovernors(lngSpeedGov), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
        Next

        ' The same sequence for AEngines. Hotspots from both sets share Controls and are told
        ' apart only by EngineName when filtering.
        For lngLoop As Integer = 0 To EngineReport.AEngines.Count - 1
            'Called for each engine only
            If EngineReport.AEngines.ElementAt(lngLoop).Value.IsFlyWheelBearing Then
                'FW Drive bearing , fixed length move into correct place
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.FlyWheelBearing.X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.FlyWheelBearing.Y <> 0) Then
                    'Setting co-ordinates hides  so move above frame
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.FlyWheelBearing, _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            End If
            'Thrust bearing
            If (EngineReport.AEngines.ElementAt(lngLoop).Value.ThrustBearing.X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.ThrustBearing.Y <> 0) Then
                Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.ThrustBearing, _Owner, Vessel)
                NewHotSpot.BringToFront()
                Me.Controls.Add(NewHotSpot)
            End If
            'Cylinder covers
            For lngCylCovers As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderCovers.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderCovers(lngCylCovers).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderCovers(lngCylCovers).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderCovers(lngCylCovers), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Cylinder liners
            For lngCylLiner As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderLiners.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderLiners(lngCylLiner).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderLiners(lngCylLiner).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.CylinderLiners(lngCylLiner), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Injection valve
            For lngInjValve As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.InjectionValves.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.InjectionValves(lngInjValve).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.InjectionValves(lngInjValve).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.InjectionValves(lngInjValve), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Exhaust valve
            For lngExhValve As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.ExhaustValves.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.ExhaustValves(lngExhValve).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.ExhaustValves(lngExhValve).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.ExhaustValves(lngExhValve), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Piston crank
            For lngPistCrank As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.PistonCranks.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.PistonCranks(lngPistCrank).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.PistonCranks(lngPistCrank).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.PistonCranks(lngPistCrank), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Cross Head Bearngs
            For lngCrossHeadBearing As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.CrossHeadBearings.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.CrossHeadBearings(lngCrossHeadBearing).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.CrossHeadBearings(lngCrossHeadBearing).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.CrossHeadBearings(lngCrossHeadBearing), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Crank pin bearings
            For lngCrankPinBearing As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.CrankPinBearings.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.CrankPinBearings(lngCrankPinBearing).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.CrankPinBearings(lngCrankPinBearing).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.CrankPinBearings(lngCrankPinBearing), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Main bearings
            For lngMainBearing As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.MainBearings.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.MainBearings(lngMainBearing).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.MainBearings(lngMainBearing).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.MainBearings(lngMainBearing), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Fuel pump
            For lngFuelPump As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.FuelPumps.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.FuelPumps(lngFuelPump).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.FuelPumps(lngFuelPump).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.FuelPumps(lngFuelPump), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            'Turbochargers
            For lngTurbocharger As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.Turbochargers.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.Turbochargers(lngTurbocharger).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.Turbochargers(lngTurbocharger).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.Turbochargers(lngTurbocharger), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            ' Air Cooler Hot Spots
            For lngAirCooler As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.AirCoolers.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.AirCoolers(lngAirCooler).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.AirCoolers(lngAirCooler).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.AirCoolers(lngAirCooler), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
            ' Speed Governors Hot Spots
            For lngSpeedGov As Integer = 1 To EngineReport.AEngines.ElementAt(lngLoop).Value.SpeedGovernors.Count
                If (EngineReport.AEngines.ElementAt(lngLoop).Value.SpeedGovernors(lngSpeedGov).X <> 0) And (EngineReport.AEngines.ElementAt(lngLoop).Value.SpeedGovernors(lngSpeedGov).Y <> 0) Then
                    Dim NewHotSpot As New ctrlEngineReportHotSpot(EngineReport.AEngines.ElementAt(lngLoop).Value.SpeedGovernors(lngSpeedGov), _Owner, Vessel)
                    NewHotSpot.BringToFront()
                    Me.Controls.Add(NewHotSpot)
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Each SendToBack puts its control behind all its siblings, so the last call ends up rearmost.
    ''' After this sequence, from back to front, the order is lblEngineCross, the block buttons from
    ''' 8 up to 1, lblEngineR, lblEngineL, then lblEngineName. Every other control, including the
    ''' hotspots, is in front of the group.
    ''' </summary>
    Private Sub procRefreshView()
        'Send everything back 
        lblEngineName.SendToBack()
        lblEngineL.SendToBack()
        lblEngineR.SendToBack()
        btnEngineBlock1.SendToBack()
        btnEngineBlock2.SendToBack()
        btnEngineBlock3.SendToBack()
        btnEngineBlock4.SendToBack()
        btnEngineBlock5.SendToBack()
        btnEngineBlock6.SendToBack()
        btnEngineBlock7.SendToBack()
        btnEngineBlock8.SendToBack()
        lblEngineCross.SendToBack()
    End Sub

    ''' <summary>
    ''' The public way to switch engine, e.g. ShowEngine("AE2"). It resets the block to 1 and then
    ''' refilters the hotspots, the same pair of calls the Load handler uses.
    ''' </summary>
    Public Sub ShowEngine(ByVal EngineName As String)
        procSetUpViewEngine(EngineName)
        procSetUpViewHotSpots()
    End Sub

    ''' <summary>
    ''' Previews the hovered button's block label by matching its Tag text "1" to "8". No other
    ''' label is hidden, so the selected block's label stays visible alongside the preview.
    ''' </summary>
    Private Sub btnEngineBlock_MouseHover(sender As Object, e As EventArgs) Handles btnEngineBlock8.MouseHover, _
       btnEngineBlock7.MouseHover, btnEngineBlock6.MouseHover, btnEngineBlock5.MouseHover, btnEngineBlock4.MouseHover, _
       btnEngineBlock3.MouseHover, btnEngineBlock2.MouseHover, btnEngineBlock1.MouseHover
        'Show label that indicates block seleted
        Select Case TryCast(sender, SimpleButton).Tag.ToString
            Case "1"
                Me.lblBlock1.Visible = True
            Case "2"
                Me.lblBlock2.Visible = True
            Case "3"
                Me.lblBlock3.Visible = True
            Case "4"
                Me.lblBlock4.Visible = True
            Case "5"
                Me.lblBlock5.Visible = True
            Case "6"
                Me.lblBlock6.Visible = True
            Case "7"
                Me.lblBlock7.Visible = True
            Case "8"
                Me.lblBlock8.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Restores the indicator state that the SelectedEngineBlock setter produces: all labels tagged
    ''' "BlockNumberLabel" hidden, then only the selected block's label shown. It reads the backing
    ''' field, so it does not trigger the setter again.
    ''' </summary>
    Private Sub btnEngineBlock_MouseLeave(sender As Object, e As EventArgs) Handles btnEngineBlock8.MouseLeave, _
       btnEngineBlock7.MouseLeave, btnEngineBlock6.MouseLeave, btnEngineBlock5.MouseLeave, btnEngineBlock4.MouseLeave, _
       btnEngineBlock3.MouseLeave, btnEngineBlock2.MouseLeave, btnEngineBlock1.MouseLeave
        'Remove all block identifier labels apart from the one that has been selected
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag IsNot Nothing Then
                If ctrl.Tag.ToString = "BlockNumberLabel" Then
                    ctrl.Visible = False
                End If
            End If
        Next
        Select Case Me._SelectedEngineBlock
            Case 1
                Me.lblBlock1.Visible = True
            Case 2
                Me.lblBlock2.Visible = True
            Case 3
                Me.lblBlock3.Visible = True
            Case 4
                Me.lblBlock4.Visible = True
            Case 5
                Me.lblBlock5.Visible = True
            Case 6
                Me.lblBlock6.Visible = True
            Case 7
                Me.lblBlock7.Visible = True
            Case 8
                Me.lblBlock8.Visible = True
        End Select

    End Sub
End Class
