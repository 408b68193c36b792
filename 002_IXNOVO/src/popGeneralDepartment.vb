' A popup form that shows one general department record passed in by reference. On load it fills
' four editors from that record. It then locks or unlocks the editors according to the open mode
' and the user's access level. The constructor only stores its arguments; Load scales fonts for
' the screen DPI, positions the form, copies the record into the controls and sets read-only
' states, in that order. The Validating handlers mark an empty title or letter through
' provErrEntry, and funIsInvalidField reads those marks back to warn the user and refocus the
' control.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils
Public Class popGeneralDepartment
    ''' <summary>
    ''' In any mode other than View, the first close sets this to True and closes silently; a close
    ''' while it is already True shows SplashUpdated first. It is public, so callers can preset it.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Dim VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    Dim X As Integer
    Dim Y As Integer
    Dim GeneralDepartmentEdited As clsMAGeneralDepartment
    ''' <summary>
    ''' True from construction until the end of Load, covering the time when controls are being
    ''' filled from the record.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' nX and nY are kept for SetFormLocation in Load; the record and mode are only stored here,
    ''' and nothing is shown until Load.
    ''' </summary>
    Public Sub New(ByRef relGeneralDepartmentEdited As clsMAGeneralDepartment, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)
        Me.flagLoadingData = True
        Me.InitializeComponent()
        X = nX
        Y = nY
        Me.flagCanClose = False
        Me.VesselsConnectionString = relVesselsConnectionString
        GeneralDepartmentEdited = relGeneralDepartmentEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
    End Sub
    Private Sub popGeneralDepartment_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim graphics As Graphics = Me.CreateGraphics()
        ' At exactly 96 DPI only the border changes. At any other DPI, each listed font is rebuilt
        ' at Size*100/DpiX; for example, a 10pt font at 120 DPI becomes about 8.33pt.
        If graphics.DpiX = 96.0F Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / graphics.DpiX)
            ' The caption font is always rebuilt as Bold, whatever style it had before.
            Me.gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font(Me.gboxGeneral.AppearanceCaption.Font.FontFamily, Me.gboxGeneral.AppearanceCaption.Font.Size * 100.0F / graphics.DpiX, System.Drawing.FontStyle.Bold)
            Me.txtGeneralDepartmentTitle.Font = New System.Drawing.Font(Me.txtGeneralDepartmentTitle.Font.FontFamily, Me.txtGeneralDepartmentTitle.Font.Size * 100.0F / graphics.DpiX)
            Me.txtGeneralDepartmentLetter.Font = New System.Drawing.Font(Me.txtGeneralDepartmentLetter.Font.FontFamily, Me.txtGeneralDepartmentLetter.Font.Size * 100.0F / graphics.DpiX)
            Me.cmbCompanyDepartment.Font = New System.Drawing.Font(Me.cmbCompanyDepartment.Font.FontFamily, Me.cmbCompanyDepartment.Font.Size * 100.0F / graphics.DpiX)
            Me.txtRemarks.Font = New System.Drawing.Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100.0F / graphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        graphics.Dispose()
        Call SetFormLocation(Me, X, Y)
        ' The controls are filled before procSetUpButtons applies read-only states.
        Call procGetGeneralDepartmentData()
        Call procSetUpButtons()
        Me.flagLoadingData = False
    End Sub
    Private Sub popGeneralDepartment_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    Private Sub popGeneralDepartment_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' View mode skips this block, so neither flagCanClose nor the dialog is touched.
        If flagOpenMode <> "View" Then
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    Private Sub procGetGeneralDepartmentData()
        With GeneralDepartmentEdited
            txtGeneralDepartmentTitle.Text = .GeneralDepartmentTitle
            txtGeneralDepartmentLetter.Text = .GeneralDepartmentLeter
            cmbCompanyDepartment.Text = .CompanyDepartment
            txtRemarks.Text = .GeneralDepartmentDescription
        End With
    End Sub
    Private Sub procSetUpButtons()
        ' The caption comes from the record and the mode; for example, title Deck in Edit mode
        ' gives "General department: Deck - [Edit]".
        Me.Text = "General department: " & GeneralDepartmentEdited.GeneralDepartmentTitle & " - [" & flagOpenMode & "]"
        ' These three editors are reset to editable first, so a mode outside New, Edit and View
        ' leaves them editable and leaves the combo as designed.
        txtGeneralDepartmentTitle.Properties.ReadOnly = False
        txtGeneralDepartmentLetter.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False

        Select Case flagOpenMode
            Case "New"
                txtGeneralDepartmentTitle.Properties.ReadOnly = False
                txtGeneralDepartmentLetter.Properties.ReadOnly = False
                cmbCompanyDepartment.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                ' AccessLevel is compared as a string; only "9" may change the title and letter of
                ' an existing record.
                If frmZALVINIA.ZALVINIA.User.AccessLevel <> "9" Then
                    txtGeneralDepartmentTitle.Properties.ReadOnly = True
                    txtGeneralDepartmentLetter.Properties.ReadOnly = True
                Else
                    txtGeneralDepartmentTitle.Properties.ReadOnly = False
                    txtGeneralDepartmentLetter.Properties.ReadOnly = False
                End If
                cmbCompanyDepartment.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "View"
                txtGeneralDepartmentTitle.Properties.ReadOnly = True
                txtGeneralDepartmentLetter.Properties.ReadOnly = True
                cmbCompanyDepartment.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
        End Select
    End Sub
    ''' <summary>
    ''' Returns True after showing the stored error text and focusing the control; a control with no
    ''' error text returns False.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        Dim cancel_event As Boolean
        If provErrEntry.GetError(ValidatedControl).Length > 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            cancel_event = True
        Else
            cancel_event = False
        End If
        Return cancel_event
    End Function
    ''' <summary>
    ''' cancel_event arrives ByVal, so the caller's e.Cancel is unchanged and focus can still leave
    ''' the field; only the error mark records the problem.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' sender is passed where a TextEdit is expected, so it is converted implicitly.
    ''' </summary>
    Private Sub txtGeneralDepartmentTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGeneralDepartmentTitle.Validating
        'call general procedure for mandatory filed
        Call procValidateTxtNoEmptyDX(sender, e.Cancel)
    End Sub
    Private Sub txtGeneralDepartmentLetter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGeneralDepartmentLetter.KeyPress
        ' Any uppercase character is also a letter, so this lets letters of either case and
        ' control keys such as Backspace through, and drops digits, spaces and punctuation.
        If (Not Char.IsControl(e.KeyChar)) And (Not Char.IsLetter(e.KeyChar)) And (Not Char.IsUpper(e.KeyChar)) Then
            e.Handled = True
        Else
        End If
    End Sub
    ''' <summary>
    ''' The letter uses the same empty-field rule as the title.
    ''' </summary>
    Private Sub txtGeneralDepartmentLetter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGeneralDepartmentLetter.Validating
        'call general procedure for mandatory filed
        Call procValidateTxtNoEmptyDX(sender, e.Cancel)
    End Sub
End Class
