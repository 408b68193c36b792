' Shows one engine report item as an arrow-shaped hot spot button whose image combines a status
' colour with one of four arrow directions, and lets the user reposition and reconfigure it. The
' control reads its state from the shared EngineReportItem, derives a colour code from the item's
' job and percent-gone figures, and maps colour plus direction to an image index in Load and again
' in SetUpView after every change. When IsEdited is False, a click opens a details panel on the
' owner form. When IsEdited is True, the button can be dragged and a right-click menu edits
' coordinates, arrow direction and common or block membership, writing back to EngineReportItem
' and to the matching pad control on the owner form. The owner must be a frmEngineReport, because
' several handlers cast it to reach its panels.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Public Class ctrlEngineReportHotSpot

    'Private member Property variables
    Private _Owner As Form
    ''' <summary>
    ''' Colour code set in Load and SetUpView: "G", "O" or "R" from the percent-gone rules when the
    ''' item has a job number, "D" when it has none; it selects the image group.
    ''' </summary>
    Private _Colour As String
    ''' <summary>
    ''' Arrow direction 1 to 4, in the order up, right, down, left used by the menu handlers; any
    ''' other value leaves the button image unchanged.
    ''' </summary>
    Private _ArrowDirection As Integer
    Private _IsValid As Boolean
    Private _IsCommon As Boolean
    Private _IsEdited As Boolean

    Private _EngineName As String
    'Added for Engine Report - 17-07-2007
    Private _EngineBlockNumber As Integer

    'Public member variables
    Public EngineReportItem As clsEREngineReportItem
    ''' <summary>
    ''' Kept only to hand on to the details control created in cbtHotSpot_Click.
    ''' </summary>
    Private Vessel As clsVessel

    'Declare variable Used when moving control.
    Private mdMouseX As Integer = 0
    Private mdMouseY As Integer = 0
    Private mdControlX As Integer = 0
    Private mdControlY As Integer = 0

    Public Property Owner() As Form
        Get
            Owner = _Owner
        End Get
        Set(ByVal Value As Form)
            _Owner = Value
        End Set
    End Property

    Public Property Color() As String
        Get
            Color = _Colour
        End Get
        Set(ByVal Value As String)
            _Colour = Value
        End Set
    End Property

    Public Property ArrowDirection() As Integer
        Get
            ArrowDirection = _ArrowDirection
        End Get
        Set(ByVal Value As Integer)
            _ArrowDirection = Value
        End Set
    End Property

    Public Property IsCommon() As Boolean
        Get
            IsCommon = _IsCommon
        End Get
        Set(ByVal Value As Boolean)
            _IsCommon = Value
        End Set
    End Property

    Public Property IsValid() As Boolean
        Get
            IsValid = _IsValid
        End Get
        Set(ByVal Value As Boolean)
            _IsValid = Value
        End Set
    End Property

    Public Property IsEdited() As Boolean
        Get
            IsEdited = _IsEdited
        End Get
        Set(ByVal Value As Boolean)
            ' The setter reads EngineReportItem.ItemName, so it must only be used after the
            ' constructor has assigned the item; the constructor writes _IsEdited directly for
            ' that reason.
            _IsEdited = Value

            ' In edit mode the tooltip adds a hint about the right-click menu, matching
            ' popmnuHS_Opening, which only lets the menu open when _IsEdited is True.
            Select Case _IsEdited

                Case True
                    cbtHotSpot.ToolTipIconType = ToolTipIconType.Hand
                    cbtHotSpot.ToolTip = EngineReportItem.ItemName _
                     & vbLf & "Right click to setup hot spot details"

                Case Else
                    cbtHotSpot.ToolTipIconType = ToolTipIconType.Hand
                    cbtHotSpot.ToolTip = EngineReportItem.ItemName
            End Select
        End Set
    End Property

    Public Property EngineName() As String
        Get
            EngineName = _EngineName
        End Get
        Set(ByVal Value As String)
            _EngineName = Value
        End Set
    End Property

    'Added for Engine Report - 17-07-2007
    Public Property EngineBlockNumber() As Integer
        Get
            EngineBlockNumber = _EngineBlockNumber
        End Get
        Set(ByVal Value As Integer)
            _EngineBlockNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the item, vessel and owner for later use; layout, colour and position are only worked
    ''' out later in the Load handler.
    ''' </summary>
    Public Sub New(ByRef relEngineReportItem As clsEREngineReportItem, _
                    ByVal relOwner As Form, ByVal relVessel As clsVessel)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Application specific code
        EngineReportItem = relEngineReportItem
        Vessel = relVessel
        _Owner = relOwner
        _IsEdited = False
    End Sub

    ''' <summary>
    ''' Creation and setup new instance 'ctrlHotSpot' for chosen item in report
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub ctrlEngineReportHotSpot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '******************************************************************************
        ' dpi automnatic changing for all items of high arrow`s as Common items (Tag = "HS")
        Dim dev As Graphics = Me.CreateGraphics()

        ' Rescales fonts on non-96 DPI screens, e.g. at 120 DPI a size 9 menu font becomes 9 * 96
        ' / 120 = 7.2 and a size 9 button font becomes 9 * 100 / 120 = 7.5.
        If dev.DpiX <> 96 Then
            popmnuHS.Font = New Font(popmnuHS.Font.FontFamily, popmnuHS.Font.Size * 96 / dev.DpiX)
            cbtHotSpot.Font = New Font(cbtHotSpot.Font.FontFamily, cbtHotSpot.Font.Size * 100 / dev.DpiX)
        End If
        ' The Graphics object is only needed for its DpiX value and is released straight away.
        dev.Dispose()

        '******************************************************************************

        With EngineReportItem

            Me.Visible = True
            ' Tag "HS" marks this control in its parent's collection, in the same tag-string
            ' scheme the file uses to find "HSPad" and "HSDetails" controls.
            Me.Tag = "HS"
            cbtHotSpot.ToolTipIconType = ToolTipIconType.Hand
            cbtHotSpot.ToolTip = EngineReportItem.ItemName

            _IsCommon = .IsCommon
            _EngineName = .EngineName
            'Added for Engine Report - 17-07-2007
            _EngineBlockNumber = .EngineBlockNumber

            ' An item without a job number is shown as "D" and flagged invalid; otherwise the
            ' colour follows PercentGone.
            If .JobNumber <> "" Then

                _IsValid = True

                ' For period type "H" the orange band starts at RunHoursAlert, e.g. with
                ' RunHoursAlert 90: 85 gives "G", 95 gives "O", 100 gives "O", 105 gives "R". A
                ' negative PercentGone matches no branch, so _Colour keeps whatever it held
                ' before.
                If .PeriodType = "H" Then

                    If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then _Colour = "G"
                    If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then _Colour = "O"
                    If .PercentGone > 100 Then _Colour = "R"

                Else

                    ' For other period types only exactly 100 is orange: below 100 is "G" and
                    ' above 100 is "R".
                    If .PercentGone >= 0 And .PercentGone < 100 Then _Colour = "G"
                    If .PercentGone = 100 Then _Colour = "O"
                    If .PercentGone > 100 Then _Colour = "R"

                End If

            Else
                _IsValid = False
                _Colour = "D"
            End If

            _ArrowDirection = .ArrowDirection

            ' Image index is 4 times the colour group (G=0, O=1, R=2, D=3) plus the arrow
            ' direction, e.g. colour "O" with direction 3 gives 4 + 3 = 7.
            Select Case _Colour
                Case "G"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 1
                        Case 2
                            cbtHotSpot.ImageIndex = 2
                        Case 3
                            cbtHotSpot.ImageIndex = 3
                        Case 4
                            cbtHotSpot.ImageIndex = 4
                    End Select
                Case "O"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 5
                        Case 2
                            cbtHotSpot.ImageIndex = 6
                        Case 3
                            cbtHotSpot.ImageIndex = 7
                        Case 4
                            cbtHotSpot.ImageIndex = 8
                    End Select
                Case "R"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 9
                        Case 2
                            cbtHotSpot.ImageIndex = 10
                        Case 3
                            cbtHotSpot.ImageIndex = 11
                        Case 4
                            cbtHotSpot.ImageIndex = 12
                    End Select
                Case "D"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 13
                        Case 2
                            cbtHotSpot.ImageIndex = 14
                        Case 3
                            cbtHotSpot.ImageIndex = 15
                        Case 4
                            cbtHotSpot.ImageIndex = 16
                    End Select
            End Select

            ' In edit mode the control's current position is pushed into the item; otherwise the
            ' stored item coordinates place the control.
            If _IsEdited = True Then
                .X = Left
                .Y = Top
            Else
                Left = .X
                Top = .Y
            End If
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the same state as the Load handler from EngineReportItem and is called after every
    ''' menu change, so the shown image always follows the item. Unlike Load, it always moves the
    ''' control to the item's X and Y.
    ''' </summary>
    Public Sub SetUpView()
        With EngineReportItem

            _IsCommon = .IsCommon
            _EngineName = .EngineName
            'Added for Engine Report - 17-07-2007
            _EngineBlockNumber = .EngineBlockNumber

            If .JobNumber <> "" Then

                _IsValid = True
                If .PeriodType = "H" Then

                    If .PercentGone >= 0 And .PercentGone < .RunHoursAlert Then _Colour = "G"
                    If .PercentGone >= .RunHoursAlert And .PercentGone <= 100 Then _Colour = "O"
                    If .PercentGone > 100 Then _Colour = "R"

                Else

                    If .PercentGone >= 0 And .PercentGone < 100 Then _Colour = "G"
                    If .PercentGone = 100 Then _Colour = "O"
                    If .PercentGone > 100 Then _Colour = "R"

                End If

            Else
                _IsValid = False
                _Colour = "D"

            End If

            _ArrowDirection = .ArrowDirection

            Select Case _Colour
                Case "G"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 1
                        Case 2
                            cbtHotSpot.ImageIndex = 2
                        Case 3
                            cbtHotSpot.ImageIndex = 3
                        Case 4
                            cbtHotSpot.ImageIndex = 4
                    End Select
                Case "O"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 5
                        Case 2
                            cbtHotSpot.ImageIndex = 6
                        Case 3
                            cbtHotSpot.ImageIndex = 7
                        Case 4
                            cbtHotSpot.ImageIndex = 8
                    End Select
                Case "R"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 9
                        Case 2
                            cbtHotSpot.ImageIndex = 10
                        Case 3
                            cbtHotSpot.ImageIndex = 11
                        Case 4
                            cbtHotSpot.ImageIndex = 12
                    End Select
                Case "D"
                    Select Case _ArrowDirection
                        Case 1
                            cbtHotSpot.ImageIndex = 13
                        Case 2
                            cbtHotSpot.ImageIndex = 14
                        Case 3
                            cbtHotSpot.ImageIndex = 15
                        Case 4
                            cbtHotSpot.ImageIndex = 16
                    End Select
            End Select

            Left = .X
            Top = .Y

        End With
    End Sub

    ''' <summary>
    ''' Prepares the right-click menu from the current state just before it opens. It only sets the
    ''' matching items to checked; keeping other items unchecked is left to the click handlers.
    ''' </summary>
    Private Sub procGetPopmnuView()

        If _IsCommon = True Then
            popmnuHSCommon.Checked = True
        Else
            popmnuHSBlock.Checked = True
        End If

        Select Case _ArrowDirection
            Case 1
                popmnuArrowUp.Checked = True

            Case 2
                popmnuArrowRight.Checked = True

            Case 3
                popmnuArrowDown.Checked = True

            Case 4
                popmnuArrowLeft.Checked = True

        End Select

        popmnuXcoordinate.Text = EngineReportItem.X.ToString
        popmnuYcoordinate.Text = EngineReportItem.Y.ToString

        ' Clears any error markers left from an earlier failed validation, so each menu session
        ' starts clean.
        provErrEntry.SetError(popmnuXcoordinate.TextBox, "")
        provErrEntry.SetError(popmnuYcoordinate.TextBox, "")

    End Sub

    ''' <summary>
    ''' Finds the pad control on the owner's details panel that shares this item's ItemCode and
    ''' copies the current arrow direction and the loaded flag into it. Controls are recognised by
    ''' Tag "HSPad", and each tagged control is cast to ctrlEngineReportItemPad.
    ''' </summary>
    Private Sub procSetHotSpotPadView(ByRef relEngineReportItem As clsEREngineReportItem, ByVal IsHotSpotLoaded As Boolean)

        Dim ctrl As Control

        For Each ctrl In CType(_Owner, frmEngineReport).scrBaseEngineDetails.Controls
            If Not (ctrl.Tag Is Nothing) Then
                If ctrl.Tag.ToString = "HSPad" Then
                    If CType(ctrl, ctrlEngineReportItemPad).EngineReportItem.ItemCode = relEngineReportItem.ItemCode Then
                        CType(ctrl, ctrlEngineReportItemPad).ArrowDirection = _ArrowDirection
                        CType(ctrl, ctrlEngineReportItemPad).IsHotSpotLoaded = IsHotSpotLoaded
                    End If
                End If
            End If
        Next

    End Sub

    Private Sub cbtHotSpot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtHotSpot.Click
        'Removing any existing ctrlHotSpotDetails instance 
        'if the user is not in the process of creating a new item in report (IsNew = False). 
        'If the new control is going to be situated behind the existing one
        '   then the dispose rountine as well as an intermediate form refresh will enable user to actually see 
        '   the control click the event has been fired for.
        'Then a new instance of ctrlEngineReportDetails is created and actually shown.

        Dim ctrl As Control

        ' Clicking opens details only outside edit mode; in edit mode the left button is used for
        ' dragging.
        If _IsEdited = True Then Exit Sub

        ' Details panels tagged "HSDetails" are removed and disposed first, so that the new panel
        ' for this item is the one the user sees.
        For Each ctrl In CType(_Owner, frmEngineReport).tabpanBase.Controls
            If Not (ctrl.Tag Is Nothing) Then
                If ctrl.Tag.ToString = "HSDetails" Then
                    CType(_Owner, frmEngineReport).tabpanBase.Controls.Remove(ctrl)
                    ctrl.Dispose()
                End If
            End If
        Next

        ' The details control receives this hot spot and the vessel as well as the item.
        Dim ctrlEngineReportDetails As New ctrlEngineReportDetails(EngineReportItem, Me, Vessel)

        CType(_Owner, frmEngineReport).tabpanBase.Controls.Add(ctrlEngineReportDetails)

        ctrlEngineReportDetails.BringToFront()

    End Sub

    ''' <summary>
    ''' Only if both coordinate boxes pass validation are they written to the item and the control
    ''' moved through SetUpView; after a failed check the item's coordinates stay as they were.
    ''' </summary>
    Private Sub popmnuHS_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles popmnuHS.Closing
        'Before the popmnuHS closes if the user has made any changes
        'then the new values are validated, if the information is invalid no new change 
        'is applied

        If Not ValidateControls() Then
            XtraMessageBox.Show("Improper X or Y coordinate.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        EngineReportItem.X = CType(popmnuXcoordinate.Text, Integer)
        EngineReportItem.Y = CType(popmnuYcoordinate.Text, Integer)
        SetUpView()

    End Sub

    ''' <summary>
    ''' The menu opens only in edit mode; otherwise the opening is cancelled.
    ''' </summary>
    Private Sub popmnuHS_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles popmnuHS.Opening
        'If the user is not in the process of creating a new item in report (IsNew = False)
        'then re - draw the shortcut menu before opening otherwise the menu will not open
        Select Case _IsEdited
            Case True
                e.Cancel = False
                procGetPopmnuView()
            Case False
                e.Cancel = True
        End Select
    End Sub

    Private Sub popmnuHSBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuHSBlock.Click
        ' If this click left the item checked, the other option is cleared; if it left it
        ' unchecked, it is checked again, so one of the two is always selected.
        If popmnuHSBlock.Checked = True Then
            popmnuHSCommon.Checked = False
        Else
            popmnuHSBlock.Checked = True
        End If

        EngineReportItem.IsCommon = False

        'Added for Engine Report - 17-07-2007
        EngineReportItem.EngineBlockNumber = _
                CType(CType(_Owner, frmEngineReport). _
                scrBaseEngine.Controls(0), ctrlEngineReport).SelectedEngineBlock

        SetUpView()

    End Sub

    Private Sub popmnuHSCommon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuHSCommon.Click
        If popmnuHSCommon.Checked = True Then
            popmnuHSBlock.Checked = False
        Else
            popmnuHSCommon.Checked = True
        End If

        EngineReportItem.IsCommon = True

        'Added for Engine Report - 17-07-2007
        EngineReportItem.EngineBlockNumber = 0

        SetUpView()
    End Sub

    Private Sub popmnuArrowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuArrowUp.Click
        'If the arrow direction up is selected by the user then uncheck all other arrow directions.
        If popmnuArrowUp.Checked = True Then
            popmnuArrowRight.Checked = False
            popmnuArrowDown.Checked = False
            popmnuArrowLeft.Checked = False

        Else

            'If the arrow up is unchecked by user then check it.
            popmnuArrowUp.Checked = True
        End If

        ' Direction 1 is up; SetUpView then redraws the image and the pad is told the new
        ' direction with the hot spot still loaded.
        EngineReportItem.ArrowDirection = 1
        SetUpView()
        procSetHotSpotPadView(EngineReportItem, True)
    End Sub

    Private Sub popmnuArrowRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuArrowRight.Click
        'If the arrow direction right is selected by the user then uncheck all other arrow directions.
        If popmnuArrowRight.Checked = True Then
            popmnuArrowUp.Checked = False
            popmnuArrowDown.Checked = False
            popmnuArrowLeft.Checked = False

        Else

            'If the arrow right is unchecked by user then check it.
            popmnuArrowRight.Checked = True
        End If

        ' Direction 2 is right, which puts the image in the second column of each colour group.
        EngineReportItem.ArrowDirection = 2
        SetUpView()
        procSetHotSpotPadView(EngineReportItem, True)
    End Sub

    Private Sub popmnuArrowDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuArrowDown.Click
        'If the arrow direction down is selected by the user then uncheck all other arrow directions.
        If popmnuArrowDown.Checked = True Then
            popmnuArrowUp.Checked = False
            popmnuArrowRight.Checked = False
            popmnuArrowLeft.Checked = False

        Else

            'If the arrow down is unchecked by user then check it.
            popmnuArrowDown.Checked = True
        End If

        ' Direction 3 is down.
        EngineReportItem.ArrowDirection = 3
        SetUpView()
        procSetHotSpotPadView(EngineReportItem, True)
    End Sub

    Private Sub popmnuArrowLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuArrowLeft.Click
        'If the arrow direction left is selected by the user then uncheck all other arrow directions.
        If popmnuArrowLeft.Checked = True Then
            popmnuArrowUp.Checked = False
            popmnuArrowRight.Checked = False
            popmnuArrowDown.Checked = False

        Else

            'If the arrow left is unchecked by user then check it.
            popmnuArrowLeft.Checked = True
        End If

        ' Direction 4 is left, the last image of each colour group.
        EngineReportItem.ArrowDirection = 4
        SetUpView()
        procSetHotSpotPadView(EngineReportItem, True)
    End Sub

    Private Sub popmnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popmnuDelete.Click
        ' Deleting resets the stored position to 0, 0, tells the matching pad that no hot spot is
        ' loaded, and then disposes this control.
        EngineReportItem.X = 0
        EngineReportItem.Y = 0

        procSetHotSpotPadView(EngineReportItem, False)
        Dispose()

    End Sub

    ''' <summary>
    ''' Returns True when the error provider holds a message for the control, shows that message and
    ''' puts focus on the control. Length is compared with Nothing, which for an Integer is 0, so
    ''' any non-empty message counts.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> Nothing Then

            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Only sets or clears the error text; cancel_event is passed ByVal, so its value only affects
    ''' the choice made here.
    ''' </summary>
    Private Sub procValidateTxtNoEmpty(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Sets the error text when the text is not numeric or falls outside the inclusive RangeMin to
    ''' RangeMax range. As above, cancel_event only affects the choice made here.
    ''' </summary>
    Private Sub procValidateTxtNumber(ByVal myTextBox As TextBox, ByVal cancel_event As Boolean, ByVal RangeMin As Integer, ByVal RangeMax As Integer)
        Dim intUserValue As Integer = 0

        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        Else

            Try
                intUserValue = CType(myTextBox.Text, Integer)
                If Not (intUserValue >= RangeMin And intUserValue <= RangeMax) Then
                    cancel_event = True
                End If
            Catch ex As Exception
                cancel_event = True
            End Try

        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    ''' <summary>
    ''' Returns False and sets an error when the text is not numeric, can't be converted to Integer,
    ''' or falls outside the inclusive range. CType rounds decimal text, e.g. "12.7" gives 13. Text
    ''' too large for an Integer throws during conversion and is caught as invalid. An X value of
    ''' "414" fails its range of 0 to 413.
    ''' </summary>
    Private Function funValidateTxtNumber(ByVal myTextBox As TextBox, ByVal RangeMin As Integer, ByVal RangeMax As Integer) As Boolean
        Dim intUserValue As Integer = 0
        Dim result As Boolean = True

        If Not IsNumeric(myTextBox.Text) Then
            result = False
        Else

            Try
                intUserValue = CType(myTextBox.Text, Integer)
                If Not (intUserValue >= RangeMin And intUserValue <= RangeMax) Then
                    result = False
                End If
            Catch ex As Exception
                result = False
            End Try

        End If

        If Not result Then
            ' The message names both coordinate ranges whichever box failed.
            provErrEntry.SetError(myTextBox, "Numeric values only or improper values" & vbLf & _
                                            "X coordinate (0 - 413), Y coordinate (0 - 513)")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

        Return result
    End Function

    ''' <summary>
    ''' X is checked first; if it fails, Y is not validated, so Y's error marker keeps whatever
    ''' procGetPopmnuView last set.
    ''' </summary>
    Public Function ValidateControls() As Boolean

        If Not funValidateTxtNumber(popmnuXcoordinate.TextBox, 0, 413) Then Return False
        If Not funValidateTxtNumber(popmnuYcoordinate.TextBox, 0, 513) Then Return False

        Return True
    End Function

    Private Sub cbtHotSpot_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtHotSpot.MouseDown
        ' Only a left-button press in edit mode starts a drag. Screen coordinates from
        ' MousePosition are used because the button moves with the drag, which would shift
        ' coordinates relative to it.
        If (_IsEdited AndAlso (e.Button = MouseButtons.Left)) Then
            mdMouseX = MousePosition.X
            mdMouseY = MousePosition.Y
            mdControlX = Me.Left
            mdControlY = Me.Top
        End If

    End Sub

    Private Sub cbtHotSpot_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtHotSpot.MouseMove
        If (_IsEdited AndAlso (e.Button = MouseButtons.Left)) Then
            ' The control moves by the cursor's offset since MouseDown, e.g. pressing at screen
            ' (500, 300) with the control at (40, 60) and moving to (530, 290) places it at (70,
            ' 50).
            Me.Left = mdControlX + (MousePosition.X - mdMouseX)
            Me.Top = mdControlY + (MousePosition.Y - mdMouseY)
        End If
    End Sub

    Private Sub cbtHotSpot_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbtHotSpot.MouseUp
        If (_IsEdited AndAlso (e.Button = MouseButtons.Left)) Then
            Me.Left = mdControlX + (MousePosition.X - mdMouseX)
            Me.Top = mdControlY + (MousePosition.Y - mdMouseY)
            ' Only the final position on release is written back to the item, so intermediate
            ' moves change nothing but the display.
            EngineReportItem.X = Me.Left
            EngineReportItem.Y = Me.Top
        End If
    End Sub

End Class
