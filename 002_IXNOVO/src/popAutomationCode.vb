' Shows one automation code record in a small dialog, with its code and remarks, and lets the user
' edit them according to an open mode of "New", "Edit" or "View". The constructor stores the
' record, the connection string, the mode, the caller tag and a screen position. Load then scales
' fonts on screens that are not 96 DPI, places the form, copies the record into the text boxes,
' sets which boxes are read-only, and spell-checks the remarks. Validating the code box records
' its outcome on provErrEntry, and funIsInvalidField later reads that error to warn the user and
' return focus.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class popAutomationCode

    ''' <summary>
    ''' Set True in the constructor before InitializeComponent and cleared only at the end of Load,
    ''' so it marks the whole setup span.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Private VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Screen position from the caller, applied in Load through modCom.SetFormLocation.
    ''' </summary>
    Private X As Integer
    Private Y As Integer

    ''' <summary>
    ''' Supplies the text for both boxes and the code shown in the caption.
    ''' </summary>
    Private AutomationCodeEdited As clsMAAutomationCode
    '----------------------------------------------------------------------------
    ' Procedure : New - constructor for the class
    ' Purpose   : Instantiates the automation code form
    '----------------------------------------------------------------------------
    Public Sub New(ByRef relAutomationCodeEdited As clsMAAutomationCode, ByVal relVesselsConnectionString As String, _
                   ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)


        'Call initialise global flag - on load
        Me.flagLoadingData = True

        '----------------------------------------------------------------------------
        ' Initialises design components
        '----------------------------------------------------------------------------
        InitializeComponent()

        Me.X = nX
        Me.Y = nY

        '----------------------------------------------------------------------------
        ' Initialises global flags
        '----------------------------------------------------------------------------
        Me.flagCanClose = False

        Me.VesselsConnectionString = relVesselsConnectionString

        Me.AutomationCodeEdited = relAutomationCodeEdited

        Me.flagOpenMode = relOpenMode
        Me.flagOpenFrom = relOpenFrom

    End Sub
    '----------------------------------------------------------------------------
    ' Procedure : popAutomationCode_Load
    ' Purpose   : Called when form is about to be displayed
    '----------------------------------------------------------------------------
    Private Sub popAutomationCode_Load(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles Me.Load


        'Declare and initialize the graphics to be used
        Dim grfx As Graphics = Me.CreateGraphics()

        'TO CORRECT THE SCREEN RESOLUTION ISSUE
        If grfx.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            ' Shrinks each font by 100/DpiX. For example, at 120 DPI a 10pt font becomes
            ' 10*100/120, which is about 8.33pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / grfx.DpiX)
            Me.gboxGeneral.AppearanceCaption.Font = New Font(Me.gboxGeneral.AppearanceCaption.Font.FontFamily, Me.gboxGeneral.AppearanceCaption.Font.Size * 100 / grfx.DpiX, FontStyle.Bold)
            Me.txtAutomationCode.Font = New Font(Me.txtAutomationCode.Font.FontFamily, Me.txtAutomationCode.Font.Size * 100 / grfx.DpiX)
            Me.txtRemarks.Font = New Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / grfx.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        ' The Graphics object is only needed to read DpiX, so it is released here.
        grfx.Dispose()

        Call modCom.SetFormLocation(Me, X, Y)

        '----------------------------------------------------------------------------
        ' Call procedure to load the automation code data
        '----------------------------------------------------------------------------
        procGetAutomationCodeData()

        '----------------------------------------------------------------------------
        ' Procedure for setting up the interface - buttons
        '----------------------------------------------------------------------------
        procSetUpButtons()

        ' Spell check
        Me.SpellCheckerPOL.Check(Me.txtRemarks)

        'Call initialise global flag - on load
        Me.flagLoadingData = False


    End Sub

    ''' <summary>
    ''' Redraws frmZALVINIA whenever this dialog loses focus.
    ''' </summary>
    Private Sub popAutomationCode_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        frmZALVINIA.Refresh()

    End Sub

    '----------------------------------------------------------------------------
    ' Procedure : popAutomationCode_FormClosing
    ' Purpose   : Form is closing
    '----------------------------------------------------------------------------
    Private Sub popAutomationCode_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing in "View" mode is left untouched. In other modes, e.Cancel is set False in both
        ' branches, so the form always closes.
        If flagOpenMode <> "View" Then

            ' The first close attempt only sets the flag. Any later attempt shows SplashUpdated
            ' first.
            If Me.flagCanClose = False Then

                Me.flagCanClose = True

                'report no form errors
                e.Cancel = False

            Else
                ' Modal with this form as owner, so closing waits until the splash is dismissed.
                SplashUpdated.ShowDialog(Me)

                'report no form errors
                e.Cancel = False

            End If

        End If

    End Sub

    Private Sub procGetAutomationCodeData()

        With AutomationCodeEdited

            Me.txtAutomationCode.Text = .AutomationCode
            Me.txtRemarks.Text = .AutomationCodeDescription

        End With

    End Sub

    Private Sub procSetUpButtons()

        ' For code "ABC" opened in "Edit", the caption reads "Automation code: ABC - [Edit]".
        Me.Text = "Automation code: " & Me.AutomationCodeEdited.AutomationCode & " - [" & Me.flagOpenMode & "]"

        'Default values
        Me.txtAutomationCode.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False

        ' Only "View" locks both boxes. Any other string, including an unexpected one, keeps the
        ' editable defaults set above.
        Select Case flagOpenMode

            Case "New"
                'Set read only properties
                Me.txtAutomationCode.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "Edit"

                'Set read only properties
                Me.txtAutomationCode.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "View"

                'Set read only properties
                Me.txtAutomationCode.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True

        End Select

    End Sub

    '----------------------------------------------------------------------------
    ' Procedure : funIsInvalidField
    ' Purpose   : Performs field validation on the controls VP data
    '----------------------------------------------------------------------------
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        ' A non-zero length converts to True, meaning provErrEntry holds a message for this
        ' control.
        If Me.provErrEntry.GetError(ValidatedControl).Length Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "Info", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)

            'Where invalid, sets focus back onto the offending box
            ValidatedControl.Focus()

            'return value
            funIsInvalidField = True

        Else

            funIsInvalidField = False

        End If

    End Function

    ''' <summary>
    ''' cancel_event is a copy, so changing it does not reach the caller's event argument. The
    ''' result is kept only as the provider's error text.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True

        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            ' An empty string clears the error, so funIsInvalidField then returns False for this
            ' box.
            Me.provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    Private Sub txtAutomationCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAutomationCode.Validating
        Dim aux As DevExpress.XtraEditors.TextEdit
        aux = sender
        ' Passes the current e.Cancel, which decides together with the text length whether an
        ' error is set.
        procValidateTxtNoEmptyDX(aux, e.Cancel)
    End Sub

    Private Sub txtAutomationCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutomationCode.KeyPress

        ' Lets through only letters and control keys such as Backspace. A typed "A" passes, while
        ' "5", a space or "-" are swallowed by setting Handled.
        If Not (Char.IsControl(e.KeyChar)) _
                And Not (Char.IsLetter(e.KeyChar)) Then

            e.Handled = True

        End If

    End Sub

End Class
