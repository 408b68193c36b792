''' <summary>
''' Shows one engine report item as a small pad: a number label with a status icon, a progress bar
''' coloured by how much of the item's period is used up, the last report, the actual run hours and
''' the hours or days remaining. On Load the item's values are copied into private state (colour
''' code, arrow direction, validity, hot-spot flag), the labels are filled, and procSetUpIcon picks
''' the label image from that state. Setting ArrowDirection, IsValid, IsEdited or IsHotSpotLoaded
''' picks the image again, and SetData writes validity and arrow direction back to the item. Outside
''' edit mode, clicking a label puts a details control for the item on the owner form. In edit mode
''' with no hot spot, the context menu asks the owner's engine report control to load one. The owner
''' is cast to frmEngineReport throughout, so it must be that form.
''' </summary>
Public Class ctrlEngineReportItemPad

    Private _Owner As Form

    Public Property Owner() As Form
        Get
            Return Me._Owner
        End Get
        Set(ByVal Value As Form)
            Me._Owner = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds "G", "O" or "R", set only in Load. If PercentGone is negative, no branch sets it, so
    ''' the bar keeps its default colours and a valid edited pad gets no coloured icon.
    ''' </summary>
    Private _Colour As String

    Public Property Color() As String
        Get
            Return Me._Colour
        End Get
        Set(ByVal Value As String)
            Me._Colour = Value
        End Set
    End Property

    Private _IsSelected As Boolean

    Public Property IsSelected() As Boolean
        Get
            Return Me._IsSelected
        End Get
        Set(ByVal Value As Boolean)
            Me._IsSelected = Value
            ' Selection only shades the number label's background; nothing here clears the
            ' selection on other pads.
            Select Case Me._IsSelected
                Case True
                    Me.lblNo.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.ControlDark)
                Case False
                    Me.lblNo.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.Control)
            End Select
        End Set
    End Property

    Private _ArrowDirection As Integer

    ''' <summary>
    ''' The setter stores the value and then re-picks the icon, so callers see the change at once.
    ''' Load writes the backing field instead and builds the icon once.
    ''' </summary>
    Public Property ArrowDirection() As Integer
        Get
            Return Me._ArrowDirection
        End Get
        Set(ByVal Value As Integer)
            Me._ArrowDirection = Value
            Me.SetUpView()
        End Set
    End Property

    Private _IsValid As Boolean

    Public Property IsValid() As Boolean
        Get
            Return Me._IsValid
        End Get
        Set(ByVal Value As Boolean)
            Me._IsValid = Value
            Me.SetUpView()
        End Set
    End Property

    Private _IsEdited As Boolean

    Public Property IsEdited() As Boolean
        Get
            Return Me._IsEdited
        End Get
        Set(ByVal Value As Boolean)
            Me._IsEdited = Value
            Me.SetUpView()
        End Set
    End Property

    Private _IsHotSpotLoaded As Boolean

    Public Property IsHotSpotLoaded() As Boolean
        Get
            Return Me._IsHotSpotLoaded
        End Get
        Set(ByVal Value As Boolean)
            Me._IsHotSpotLoaded = Value
            Me.SetUpView()
        End Set
    End Property

    ''' <summary>
    ''' Shared by reference with the caller and with any details control opened from this pad.
    ''' </summary>
    Public EngineReportItem As clsEREngineReportItem
    Private Vessel As clsVessel

    Private Sub ctrlEngineReportItemPad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim gfxAutoScale As Graphics
        gfxAutoScale = Me.CreateGraphics
        ' Fonts are shrunk in proportion to the screen DPI; for example, at 120 DPI a 10 pt label
        ' font becomes 10 * 100 / 120, about 8.33 pt.
        If gfxAutoScale.DpiX <> 96 Then

            Me.popmnuHS.Font = New Font(Me.popmnuHS.Font.FontFamily, Me.popmnuHS.Font.Size * 96 / gfxAutoScale.DpiX)
            Me.pbarPercentGone.Font = New Font(Me.pbarPercentGone.Font.FontFamily, Me.pbarPercentGone.Font.Size * 100 / gfxAutoScale.DpiX)
            Me.lblActualRunHours.Font = New Font(Me.lblActualRunHours.Font.FontFamily, Me.lblActualRunHours.Font.Size * 100 / gfxAutoScale.DpiX)
            Me.lblLastReport.Font = New Font(Me.lblLastReport.Font.FontFamily, Me.lblLastReport.Font.Size * 100 / gfxAutoScale.DpiX)
            Me.lblNo.Font = New Font(Me.lblNo.Font.FontFamily, Me.lblNo.Font.Size * 100 / gfxAutoScale.DpiX, FontStyle.Bold)
            Me.lblRemainRunHours.Font = New Font(Me.lblRemainRunHours.Font.FontFamily, Me.lblRemainRunHours.Font.Size * 100 / gfxAutoScale.DpiX, FontStyle.Bold)

        End If
        gfxAutoScale.Dispose()

        With EngineReportItem

            ' A non-empty AlterNumber always wins. Otherwise a non-numeric EngineCylinderCount is
            ' shown as is, and a numeric one falls back to Number.
            Select Case .AlterNumber
                Case ""
                    If IsNumeric(.EngineCylinderCount) = False Then
                        Me.lblNo.Text = .EngineCylinderCount
                    Else
                        Me.lblNo.Text = .Number.ToString
                    End If
                Case Else
                    Me.lblNo.Text = .AlterNumber
            End Select

            Select Case .PeriodType
                Case "H"
                    ' Hour-based items turn orange at the alert threshold. With RunHoursAlert 80,
                    ' a PercentGone of 50 gives G, 80 or 100 gives O, and 101 gives R.
                    If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then
                        _Colour = "G"
                    End If

                    If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then
                        _Colour = "O"
                    End If

                    If .PercentGone > 100 Then
                        _Colour = "R"
                    End If
                Case Else
                    ' Calendar-based items have no alert band: they are orange only at exactly 100
                    ' and red above it.
                    If .PercentGone >= 0 And .PercentGone < 100 Then
                        _Colour = "G"
                    End If

                    If .PercentGone = 100 Then
                        _Colour = "O"
                    End If

                    If .PercentGone > 100 Then
                        _Colour = "R"
                    End If
            End Select

            ' Backing fields are set directly, so the property setters do not re-pick the icon for
            ' each value before the label data is ready.
            Me._ArrowDirection = Me.EngineReportItem.ArrowDirection
            Me._IsValid = Me.EngineReportItem.IsJobValid

            ' A new pad starts outside edit mode, so the call at 160 clears the label image (index
            ' -1) whatever the other flags say.
            Me._IsEdited = False
            ' The hot spot counts as loaded when X + Y is non-zero; X = 0 and Y = 0 means not
            ' loaded.
            Select Case Me.EngineReportItem.X + Me.EngineReportItem.Y
                Case 0
                    Me._IsHotSpotLoaded = False
                Case Else
                    Me._IsHotSpotLoaded = True
            End Select

            Me.procSetUpIcon()

            Select Case Me._Colour
                Case "G"
                    Me.pbarPercentGone.Properties.StartColor = System.Drawing.Color.Green
                    Me.pbarPercentGone.Properties.EndColor = System.Drawing.Color.Green
                Case "O"
                    Me.pbarPercentGone.Properties.StartColor = System.Drawing.Color.Orange
                    Me.pbarPercentGone.Properties.EndColor = System.Drawing.Color.Orange
                Case "R"
                    Me.pbarPercentGone.Properties.StartColor = System.Drawing.Color.Red
                    Me.pbarPercentGone.Properties.EndColor = System.Drawing.Color.Red
            End Select

            Me.pbarPercentGone.Text = .PercentGone.ToString

            ' For hour-based items, the run hours at the last report go on a second line under the
            ' date.
            If .IsJobReported = True Then
                If .PeriodType = "H" Then
                    Me.lblLastReport.Text = .LastReportDueDate.ToShortDateString & vbLf & .LastReportRunHours
                Else
                    Me.lblLastReport.Text = .LastReportDueDate.ToShortDateString
                End If
            Else
                Me.lblLastReport.Text = "-"
            End If

            Me.lblActualRunHours.Text = .ActualRunHours.ToString

            Select Case .PeriodType
                Case "H"
                    ' Remaining hours are the last report hours plus the period and DifferAdvance,
                    ' minus the actual hours. Example: 1000 + 500 + 20 - 1300 = 220. Unlike the
                    ' day cases, this can go negative.
                    Me.lblRemainRunHours.Text = (.LastReportRunHours + .Period + .DifferAdvance - .ActualRunHours).ToString
                Case "D"
                    ' The due date is the last due date plus the period in days plus DifferAdvance
                    ' days. Weeks count as 7 days, months as 30 and years as 365. Any overdue
                    ' result is shown as "0 days". Example: type M, Period 2, last due 50 days
                    ' ago, giving 60 - 50 = 10 days. A PeriodType outside H, D, W, M and Y leaves
                    ' the label as designed.
                    If (.LastReportDueDate.AddDays(.Period).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period).AddDays(.DifferAdvance) - Date.Today).Days.ToString & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If
                Case "W"
                    If (.LastReportDueDate.AddDays(.Period * 7).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period * 7).AddDays(.DifferAdvance) - Date.Today).Days.ToString & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If
                Case "M"
                    If (.LastReportDueDate.AddDays(.Period * 30).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period * 30).AddDays(.DifferAdvance) - Date.Today).Days.ToString & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If
                Case "Y"
                    If (.LastReportDueDate.AddDays(.Period * 365).AddDays(.DifferAdvance) - Date.Today).Days >= 0 Then
                        Me.lblRemainRunHours.Text = (.LastReportDueDate.AddDays(.Period * 365).AddDays(.DifferAdvance) - Date.Today).Days.ToString & " days"
                    Else
                        Me.lblRemainRunHours.Text = "0 days"
                    End If

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Only stores references. All display work waits for Load, so EngineReportItem must be set
    ''' before the control is shown.
    ''' </summary>
    Public Sub New(ByRef relEngineReportItem As clsEREngineReportItem, ByVal relOwner As Form, relVessel As clsVessel)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        Me.EngineReportItem = relEngineReportItem
        Me.Vessel = relVessel
        _Owner = relOwner
        ' Sets the field without the property, so the label background is left at its designer
        ' value.
        Me._IsSelected = False

    End Sub

    ''' <summary>
    ''' Pushes the pad's validity and arrow direction into the shared item, then refreshes the icon.
    ''' </summary>
    Public Sub SetData()
        With Me.EngineReportItem
            .IsJobValid = Me._IsValid
            .ArrowDirection = Me._ArrowDirection
        End With
        Me.SetUpView()

    End Sub

    Public Sub SetUpView()
        Me.procSetUpIcon()
    End Sub

    ''' <summary>
    ''' Outside edit mode there is no image. In edit mode, a valid item uses its colour band plus
    ''' ArrowDirection: G gives 1 to 4, O gives 5 to 8, R gives 9 to 12. An invalid item ignores
    ''' colour and uses 12 + ArrowDirection, which is 13 to 16. A missing hot spot then overrides
    ''' either result with 17. An ArrowDirection outside 1 to 4 leaves the previous index in place.
    ''' </summary>
    Private Sub procSetUpIcon()
        Select Case Me._IsEdited
            Case True
                Select Case Me._IsValid
                    Case True
                        Select Case Me._Colour
                            Case "G"
                                Select Case Me._ArrowDirection
                                    Case 1
                                        Me.lblNo.Appearance.ImageIndex = 1
                                    Case 2
                                        Me.lblNo.Appearance.ImageIndex = 2
                                    Case 3
                                        Me.lblNo.Appearance.ImageIndex = 3
                                    Case 4
                                        Me.lblNo.Appearance.ImageIndex = 4
                                End Select
                            Case "O"
                                Select Case Me._ArrowDirection
                                    Case 1
                                        Me.lblNo.Appearance.ImageIndex = 5
                                    Case 2
                                        Me.lblNo.Appearance.ImageIndex = 6
                                    Case 3
                                        Me.lblNo.Appearance.ImageIndex = 7
                                    Case 4
                                        Me.lblNo.Appearance.ImageIndex = 8
                                End Select
                            Case "R"
                                Select Case Me._ArrowDirection
                                    Case 1
                                        Me.lblNo.Appearance.ImageIndex = 9
                                    Case 2
                                        Me.lblNo.Appearance.ImageIndex = 10
                                    Case 3
                                        Me.lblNo.Appearance.ImageIndex = 11
                                    Case 4
                                        Me.lblNo.Appearance.ImageIndex = 12
                                End Select
                        End Select
                    Case False
                        Select Case Me._ArrowDirection
                            Case 1
                                Me.lblNo.Appearance.ImageIndex = 13
                            Case 2
                                Me.lblNo.Appearance.ImageIndex = 14
                            Case 3
                                Me.lblNo.Appearance.ImageIndex = 15
                            Case 4
                                Me.lblNo.Appearance.ImageIndex = 16
                        End Select
                End Select
                ' Checked after the arrow choice, so a missing hot spot takes priority over
                ' validity and colour.
                Select Case Me._IsHotSpotLoaded
                    Case False
                        Me.lblNo.Appearance.ImageIndex = 17
                    Case True

                End Select

            Case False
                Me.lblNo.Appearance.ImageIndex = -1
        End Select
    End Sub

    ''' <summary>
    ''' All four labels share this handler, so clicking anywhere on the pad opens the details. In
    ''' edit mode clicks do nothing.
    ''' </summary>
    Private Sub lbl_Click(sender As Object, e As EventArgs) Handles lblNo.Click, lblRemainRunHours.Click, lblActualRunHours.Click, lblLastReport.Click

        If Me._IsEdited = False Then

            'Remove any other HSDetails
            Dim ctl As Control
            ' Scans the owner's details panel for controls tagged "HSDetails" and disposes them,
            ' so the previous details do not pile up under the new one.
            For Each ctl In TryCast(Me._Owner, frmEngineReport).scrBaseEngineDetails.Controls
                If ctl.Tag IsNot Nothing Then
                    If ctl.Tag.ToString = "HSDetails" Then
                        TryCast(Me._Owner, frmEngineReport).scrBaseEngineDetails.Controls.Remove(ctl)
                        ctl.Dispose()
                    End If
                End If
            Next ctl

            Dim newHSDetails As ctrlEngineReportDetails
            ' The details control receives the same item, this pad and the vessel, so it can work
            ' back through both.
            newHSDetails = New ctrlEngineReportDetails(Me.EngineReportItem, Me, Me.Vessel)
            TryCast(Me._Owner, frmEngineReport).scrBaseEngineDetails.Controls.Add(newHSDetails)
            newHSDetails.BringToFront()
            Me.IsSelected = True

        End If

    End Sub

    ''' <summary>
    ''' The menu is allowed to open only in edit mode when no hot spot is loaded; every other state
    ''' cancels it.
    ''' </summary>
    Private Sub popmnuHS_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles popmnuHS.Opening
        If Me._IsEdited = True And Me._IsHotSpotLoaded = False Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub popmnuLoadHS_Click(sender As Object, e As EventArgs) Handles popmnuLoadHS.Click

        Dim siResult As Integer
        ' Loading is delegated to the first control in the owner's scrBaseEngine panel, cast to
        ' ctrlEngineReport. A result of 1 marks the hot spot as loaded, and any other value keeps
        ' it unloaded. The refresh then drops or keeps the image 17 marker to match.
        siResult = (TryCast(TryCast(Me._Owner, frmEngineReport).scrBaseEngine.Controls(0), ctrlEngineReport)).LoadHotSpotSingle(Me.EngineReportItem, True)
        Select Case siResult
            Case 1
                Me._IsHotSpotLoaded = True
            Case Else
                Me._IsHotSpotLoaded = False
        End Select
        Me.SetUpView()

    End Sub

End Class
