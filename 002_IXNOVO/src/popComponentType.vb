' Shows one component type in a small tool-window dialog and lets the user create, edit or only
' view its title, remarks and report-required flag according to an open mode string. The
' constructor stores the object, mode, caller and screen position, and the Load handler then
' scales fonts for the screen DPI, places the window, copies the object's fields into the editors
' and locks editors by mode. Validation of the title is recorded in the error provider, which
' funIsInvalidField later reads to warn the user and move focus.
Imports DevExpress.XtraEditors

Public Class popComponentType
    '---------------------------------------------------------------------------------------------------------------------
    '   Local variables
    '---------------------------------------------------------------------------------------------------------------------
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Decides what FormClosing does outside View mode: False closes silently and flips it to True,
    ''' True shows the update splash before closing.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected values are "New", "Edit" or "View"; any other string leaves every editor writable
    ''' and appears as-is in the caption.
    ''' </summary>
    Public flagOpenMode As String
    Dim VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Screen position passed in by the caller and applied in Load through modCom.SetFormLocation.
    ''' </summary>
    Dim X As Integer
    Dim Y As Integer
    ''' <summary>
    ''' Source of the values shown in the editors and the caption; this form only reads from it.
    ''' </summary>
    Dim ComponentTypeEdited As clsMAComponentType
    '---------------------------------------------------------------------------------------------------------------------
    'Purpose: Create component type dialog window
    '
    'Inpt   : component type object, connection string, open mode, caller, location
    '---------------------------------------------------------------------------------------------------------------------
    Public Sub New(ByRef relComponentTypeEdited As clsMAComponentType, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String,
                   ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)

        ' Stays True from here until the end of the Load handler, so it marks the whole period in
        ' which editors are being filled.
        flagLoadingData = True
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Kept in fields because the window can only be positioned once the form is loading.
        X = nX
        Y = nY
        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString

        ' Insert code required on object creation below this point.
        ComponentTypeEdited = relComponentTypeEdited
        ' Read later by procSetUpButtons and FormClosing, so it must be set before the form is
        ' shown.
        flagOpenMode = relOpenMode

        flagOpenFrom = relOpenFrom
    End Sub

    Private Sub popComponentType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DPI is read from a graphics object, which is disposed once the fonts are set.
        Dim DPI As Graphics = Me.CreateGraphics()
        If (DPI.DpiX = 96) Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            ' Fonts shrink by 100/DpiX, so at 120 DPI a 9 pt font becomes 9 × 100 / 120 = 7.5 pt;
            ' at 96 DPI they are left as designed.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / DPI.DpiX)
            Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxGeneral.AppearanceCaption.Font.FontFamily, Me.gboxGeneral.AppearanceCaption.Font.Size * 100 / DPI.DpiX, FontStyle.Bold)
            Me.txtComponentTypeTitle.Font = New System.Drawing.Font(Me.txtComponentTypeTitle.Font.FontFamily, Me.txtComponentTypeTitle.Font.Size * 100 / DPI.DpiX)
            Me.txtRemarks.Font = New System.Drawing.Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / DPI.DpiX)
            Me.chkIsReportReqired.Font = New System.Drawing.Font(Me.chkIsReportReqired.Font.FontFamily, Me.chkIsReportReqired.Font.Size * 100 / DPI.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        DPI.Dispose()

        ' Positioning runs after the font changes so it uses the final form.
        modCom.SetFormLocation(Me, X, Y)

        ' Fields are filled before procSetUpButtons so the caption and read-only states apply to
        ' loaded values.
        Call procGetGeneralDepartmentData()

        Call procSetUpButtons()

        flagLoadingData = False

    End Sub
    '---------------------------------------------------------------------------------------------------------------------
    'Purpose: Update Main form
    '
    'Inpt   : none
    '---------------------------------------------------------------------------------------------------------------------
    Private Sub popComponentType_Deactivate(sender As Object, e As System.EventArgs) Handles MyBase.Deactivate
        ' Runs each time the dialog loses activation, so the main form repaints whenever focus
        ' leaves this window.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub popComponentType_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In View mode neither branch runs, so closing never shows the splash and flagCanClose
        ' stays as it was.
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                ' Modal with this form as owner, so closing waits until the splash is dismissed.
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    '--------------------------------------------------------------------------------------------------------------------
    '   Export components attributes to screen 
    '   
    '   inpt: object
    '--------------------------------------------------------------------------------------------------------------------
    Private Sub procGetGeneralDepartmentData()
        With ComponentTypeEdited
            txtComponentTypeTitle.Text = .ComponentTypeTitle
            txtRemarks.Text = .ComponentTypeDescription
            chkIsReportReqired.Checked = .IsReportRequired
        End With
    End Sub
    '--------------------------------------------------------------------------------------------------------------------
    '   set up buttons by open mode
    '--------------------------------------------------------------------------------------------------------------------
    Private Sub procSetUpButtons()
        With Me
            ' For example, title "Pump" in mode "Edit" gives "Component type: Pump - [Edit]".
            .Text = "Component type: " & ComponentTypeEdited.ComponentTypeTitle & " - [" & flagOpenMode & "]"
        End With

        ' Every editor is made writable first, so a mode matching no case below leaves all three
        ' editable.
        txtComponentTypeTitle.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False
        chkIsReportReqired.Properties.ReadOnly = False

        Select Case flagOpenMode
            Case "New" ' user executes new data recording operation
                txtComponentTypeTitle.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
                chkIsReportReqired.Properties.ReadOnly = False
            Case "Edit" ' user executes updating operation
                ' In Edit mode only the title is locked; remarks and the report flag stay
                ' changeable.
                txtComponentTypeTitle.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = False
                chkIsReportReqired.Properties.ReadOnly = False
            Case "View" '  user executes view-only operation
                txtComponentTypeTitle.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
                chkIsReportReqired.Properties.ReadOnly = True

        End Select

    End Sub
    '---------------------------------------------------------------------------------------------------------------------
    'Purpose: return true if has any data entry errors
    'Inpt   : validated control
    'Output : true if the control has an entry error
    '---------------------------------------------------------------------------------------------------------------------
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' Reads the text the Validating handlers left in provErrEntry; an empty error string means
        ' the control passed.
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus moves to the faulty control so the user lands on the field named in the
            ' message.
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    '---------------------------------------------------------------------------------------------------------------------
    'Purpose: Find if there are missing data entries
    'Inpt   : textbox data entry object, status
    'Output : void
    '---------------------------------------------------------------------------------------------------------------------
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
        ' Only a zero-length text counts as empty, so a title of spaces passes.
        If (myTextBox.Text.Length = 0) Then
            cancel_event = True
        End If

        ' The result is stored only as error-provider text, set for an empty field and cleared
        ' otherwise, for funIsInvalidField to pick up.
        If cancel_event = True Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub txtComponentTypeTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtComponentTypeTitle.Validating
        ' The sender is cast straight to TextEdit, as this handler is wired only to the title
        ' editor.
        Dim tb As TextEdit = DirectCast(sender, TextEdit)
        procValidateTxtNoEmptyDX(tb, e.Cancel)
    End Sub
End Class
