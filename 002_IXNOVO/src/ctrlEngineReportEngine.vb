' Provides an editing panel for a single engine record held in a clsEREngineReportEngine object.
' The constructor stores that object, and the Load handler scales fonts for the screen DPI before
' procGetEngineView copies the record into the controls. A host is expected to call
' ValidateControls first and then SetEngine, which writes the edited values back into the same
' object. The component number is checked by looking it up through clsMAComponent. The outcome is
' kept as error text on provErrEntry, which funIsInvalidField later reads to decide whether entry
' is blocked.
Imports IXNOVO.modEngineReport

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.SpinEdit
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting

Public Class ctrlEngineReportEngine
    ''' <summary>
    ''' Backing value for SelectedEngineName; it is set from the record's EngineName when the view
    ''' is filled.
    ''' </summary>
    Private _SelectedEngineName As String
    Property SelectedEngineName() As String
        Get
            Return _SelectedEngineName
        End Get
        Set(ByVal value As String)
            _SelectedEngineName = value

            ' The code splits the name into a display label and a caption image. Every "ME" name
            ' uses image 0 and every "AE" name uses image 1, and the label gets a space inserted,
            ' so "AE3" shows as "AE 3". Any other value is stored but leaves the label and image
            ' as they were.
            Select Case _SelectedEngineName
                Case "ME1"
                    EngineName.Text = "ME 1"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(0)
                Case "ME2"
                    EngineName.Text = "ME 2"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(0)
                Case "ME3"
                    EngineName.Text = "ME 3"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(0)
                Case "ME4"
                    EngineName.Text = "ME 4"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(0)

                Case "AE1"
                    EngineName.Text = "AE 1"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(1)
                Case "AE2"
                    EngineName.Text = "AE 2"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(1)
                Case "AE3"
                    EngineName.Text = "AE 3"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(1)
                Case "AE4"
                    EngineName.Text = "AE 4"
                    Me.gboxBase.CaptionImage = imlEngines.Images.Item(1)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The record this control reads from and writes to; it is shared with the caller, so SetEngine
    ''' changes the caller's object directly.
    ''' </summary>
    Public EngineReportEngine As clsEREngineReportEngine
    ''' <summary>
    ''' The record must be supplied here because Load reads it right away, through
    ''' procGetEngineView, to fill the controls.
    ''' </summary>
    Public Sub New(ByVal relEngineReportEngine As clsEREngineReportEngine)

        ' This call is required by the designer.
        InitializeComponent()
        EngineReportEngine = relEngineReportEngine
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Font rescaling has to finish before the values are loaded so the controls lay out with their
    ''' final sizes.
    ''' </summary>
    Private Sub ctrlEngineReportEngine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As Graphics
        ' Obtain information about screen resolution.
        g = Me.CreateGraphics
        ' At 96 DPI nothing is changed; at any other DPI every listed font is multiplied by 100 /
        ' DpiX.
        If g.DpiX <> 96 Then
            ' Worked example: at 120 DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt, and at 144
            ' DPI it becomes 6.25 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            ' The group caption and the engine name label are rebuilt with FontStyle.Bold because
            ' constructing a new Font without a style would drop the bold.
            Me.gboxBase.AppearanceCaption.Font = New Font(Me.gboxBase.AppearanceCaption.Font.FontFamily, Me.gboxBase.AppearanceCaption.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.EngineType.Font = New Font(Me.EngineType.Font.FontFamily, Me.EngineType.Font.Size * 100 / g.DpiX)
            Me.CylinderCountType.Font = New Font(Me.CylinderCountType.Font.FontFamily, Me.CylinderCountType.Font.Size * 100 / g.DpiX)
            Me.ComponentNumber.Font = New Font(Me.ComponentNumber.Font.FontFamily, Me.ComponentNumber.Font.Size * 100 / g.DpiX)
            Me.NumberBlocks.Font = New Font(Me.NumberBlocks.Font.FontFamily, Me.NumberBlocks.Font.Size * 100 / g.DpiX)
            Me.NumberCylinderCovers.Font = New Font(Me.NumberCylinderCovers.Font.FontFamily, Me.NumberCylinderCovers.Font.Size * 100 / g.DpiX)
            Me.NumberCylinderLiners.Font = New Font(Me.NumberCylinderLiners.Font.FontFamily, Me.NumberCylinderLiners.Font.Size * 100 / g.DpiX)
            Me.NumberPistonCranks.Font = New Font(Me.NumberPistonCranks.Font.FontFamily, Me.NumberPistonCranks.Font.Size * 100 / g.DpiX)
            Me.NumberInjectionValves.Font = New Font(Me.NumberInjectionValves.Font.FontFamily, Me.NumberInjectionValves.Font.Size * 100 / g.DpiX)
            Me.NumberExhaustValves.Font = New Font(Me.NumberExhaustValves.Font.FontFamily, Me.NumberExhaustValves.Font.Size * 100 / g.DpiX)
            Me.NumberFuelPumps.Font = New Font(Me.NumberFuelPumps.Font.FontFamily, Me.NumberFuelPumps.Font.Size * 100 / g.DpiX)
            Me.IsFlyWheelBearing.Font = New Font(Me.IsFlyWheelBearing.Font.FontFamily, Me.IsFlyWheelBearing.Font.Size * 100 / g.DpiX)
            Me.NumberCrossheadBearings.Font = New Font(Me.NumberCrossheadBearings.Font.FontFamily, Me.NumberCrossheadBearings.Font.Size * 100 / g.DpiX)
            Me.NumberCrankpinBearings.Font = New Font(Me.NumberCrankpinBearings.Font.FontFamily, Me.NumberCrankpinBearings.Font.Size * 100 / g.DpiX)
            Me.NumberMainBearings.Font = New Font(Me.NumberMainBearings.Font.FontFamily, Me.NumberMainBearings.Font.Size * 100 / g.DpiX)
            Me.NumberTurbochargers.Font = New Font(Me.NumberTurbochargers.Font.FontFamily, Me.NumberTurbochargers.Font.Size * 100 / g.DpiX)
            Me.NumberAirCoolers.Font = New Font(Me.NumberAirCoolers.Font.FontFamily, Me.NumberAirCoolers.Font.Size * 100 / g.DpiX)

            Me.EngineName.Font = New Font(Me.EngineName.Font.FontFamily, Me.EngineName.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / g.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / g.DpiX)
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / g.DpiX)
            Me.LabelControl4.Font = New Font(Me.LabelControl4.Font.FontFamily, Me.LabelControl4.Font.Size * 100 / g.DpiX)
            Me.LabelControl5.Font = New Font(Me.LabelControl5.Font.FontFamily, Me.LabelControl5.Font.Size * 100 / g.DpiX)
            Me.LabelControl6.Font = New Font(Me.LabelControl6.Font.FontFamily, Me.LabelControl6.Font.Size * 100 / g.DpiX)
            Me.LabelControl7.Font = New Font(Me.LabelControl7.Font.FontFamily, Me.LabelControl7.Font.Size * 100 / g.DpiX)
            Me.LabelControl8.Font = New Font(Me.LabelControl8.Font.FontFamily, Me.LabelControl8.Font.Size * 100 / g.DpiX)
            Me.LabelControl9.Font = New Font(Me.LabelControl9.Font.FontFamily, Me.LabelControl9.Font.Size * 100 / g.DpiX)
            Me.LabelControl10.Font = New Font(Me.LabelControl10.Font.FontFamily, Me.LabelControl10.Font.Size * 100 / g.DpiX)
            Me.LabelControl11.Font = New Font(Me.LabelControl11.Font.FontFamily, Me.LabelControl11.Font.Size * 100 / g.DpiX)
            Me.LabelControl12.Font = New Font(Me.LabelControl12.Font.FontFamily, Me.LabelControl12.Font.Size * 100 / g.DpiX)
            Me.LabelControl13.Font = New Font(Me.LabelControl13.Font.FontFamily, Me.LabelControl13.Font.Size * 100 / g.DpiX)
            Me.LabelControl14.Font = New Font(Me.LabelControl14.Font.FontFamily, Me.LabelControl14.Font.Size * 100 / g.DpiX)
            Me.LabelControl15.Font = New Font(Me.LabelControl15.Font.FontFamily, Me.LabelControl15.Font.Size * 100 / g.DpiX)


        End If

        ' The Graphics object was only needed to read DpiX and is released once every font has
        ' been rebuilt.
        g.Dispose()

        Call procGetEngineView()
    End Sub

    ''' <summary>
    ''' Copies each field of the record into its matching control. Assigning SelectedEngineName
    ''' through its property, not the backing field, also sets the title label and caption image.
    ''' </summary>
    Private Sub procGetEngineView()
        With EngineReportEngine
            Me.SelectedEngineName = .EngineName
            Me.EngineType.Text = .EngineType
            Me.ComponentNumber.Text = .ComponentNumber
            Me.CylinderCountType.Text = .EngineCylinderCountType
            Me.NumberBlocks.Value = .NumberBlocks
            Me.NumberCylinderCovers.Value = .NumberCylinderCovers
            Me.NumberCylinderLiners.Value = .NumberCylinderLiners
            Me.NumberPistonCranks.Value = .NumberPistonCranks
            Me.NumberInjectionValves.Value = .NumberInjectionValves
            Me.NumberExhaustValves.Value = .NumberExhaustValves
            Me.NumberFuelPumps.Value = .NumberFuelPumps
            Me.IsFlyWheelBearing.Checked = .IsFlyWheelBearing
            Me.NumberCrossheadBearings.Value = .NumberCrossHeadBearings
            Me.NumberCrankpinBearings.Value = .NumberCrankPinBearings
            Me.NumberMainBearings.Value = .NumberMainBearings
            Me.NumberTurbochargers.Value = .NumberTurbochargers
            Me.NumberAirCoolers.Value = .NumberAirCoolers

        End With
    End Sub

    ''' <summary>
    ''' Writes the control values back into the shared record. EngineName is not written back, since
    ''' this view does not edit it. Returns True in every case; any checks belong in
    ''' ValidateControls, which should run before this.
    ''' </summary>
    Public Function SetEngine() As Boolean
        With EngineReportEngine
            .EngineType = Me.EngineType.Text
            .EngineCylinderCountType = Me.CylinderCountType.Text
            .ComponentNumber = Me.ComponentNumber.Text
            .NumberBlocks = Me.NumberBlocks.Value
            .NumberCylinderCovers = Me.NumberCylinderCovers.Value
            .NumberCylinderLiners = Me.NumberCylinderLiners.Value
            .NumberPistonCranks = Me.NumberPistonCranks.Value
            .NumberInjectionValves = Me.NumberInjectionValves.Value
            .NumberExhaustValves = Me.NumberExhaustValves.Value
            .NumberFuelPumps = Me.NumberFuelPumps.Value
            .IsFlyWheelBearing = Me.IsFlyWheelBearing.Checked
            .NumberCrossHeadBearings = Me.NumberCrossheadBearings.Value
            .NumberCrankPinBearings = Me.NumberCrankpinBearings.Value
            .NumberMainBearings = Me.NumberMainBearings.Value
            .NumberTurbochargers = Me.NumberTurbochargers.Value
            .NumberAirCoolers = Me.NumberAirCoolers.Value
        End With
        Return True
    End Function

    ''' <summary>
    ''' Uses the error text that the Validating handlers left on provErrEntry. Any text that is not
    ''' empty shows a message and moves focus back to the control so the user can correct it; the
    ''' return value True means the field is invalid.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Windows.Forms.Control) As Boolean
        ' Length is used as a Boolean here, so any non-zero length counts as an error.
        If Me.provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Marks the editor with an error when its text is empty, and clears the error otherwise.
    ''' </summary>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' An empty component number is accepted, which clears any earlier error. Any other text is
    ''' looked up, and the number counts as valid only if the lookup returns a non-empty
    ''' ComponentNumber.
    ''' </summary>
    Private Sub procValidateIsComponentNumberValid(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = False
        Else
            ' The lookup uses the record's own connection strings and language, so it checks
            ' against the same databases the record came from.
            Dim Component As New clsMAComponent(myTextBox.Text, EngineReportEngine.ConnectionString, False, EngineReportEngine.VesselsConnectionString, _
                                                EngineReportEngine.Language, True, True)
            If Component.ComponentNumber <> "" Then
                cancel_event = False
            Else
                cancel_event = True
            End If
        End If
        ' The result is kept only as provErrEntry text, and funIsInvalidField reads it later.
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Component not found!")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub


    ''' <summary>
    ''' Focus is moved to ComponentNumber and then away from it to EngineType. Leaving
    ''' ComponentNumber raises its Validating event, which refreshes the error text before
    ''' funIsInvalidField reads it. Only the component number decides the result.
    ''' </summary>
    Public Function ValidateControls() As Boolean
        Me.ComponentNumber.Focus()
        Me.EngineType.Focus()

        If funIsInvalidField(Me.ComponentNumber) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs whenever ComponentNumber loses focus; ValidateControls relies on this to refresh the
    ''' error state.
    ''' </summary>
    Private Sub ComponentNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComponentNumber.Validating
        procValidateIsComponentNumberValid(CType(sender, DevExpress.XtraEditors.TextEdit), e.Cancel)

    End Sub
End Class
