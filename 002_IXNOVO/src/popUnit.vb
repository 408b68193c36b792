' Shows a small dialog for viewing or editing a unit's two titles and remarks, backed by a
' clsMAUnit that the caller passes in with its vessel, an open mode and a screen position. The
' constructor stores these values. The Load handler then scales fonts, positions the form, copies
' the unit's values into the text boxes and locks or unlocks them by mode. Validating handlers on
' the two title boxes record an error text for empty input, which funIsInvalidField later reads
' back to warn the user and refocus the box. Closing shows a splash only in non-View modes, and
' only once flagCanClose is already set.
Imports DevExpress.XtraEditors

Public Class popUnit
    ''' <summary>
    ''' True from the start of the constructor until Load has finished filling the controls.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Private ConnectionString As String = ""
    Private VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    Private SynchronizationType As String = ""
    Private Vessel As clsVessel
    ''' <summary>
    ''' Screen coordinates kept until Load passes them to SetFormLocation.
    ''' </summary>
    Private X As Integer
    Private Y As Integer
    Private UnitEdited As clsMAUnit

    Public Sub New(ByRef relUnitEdited As clsMAUnit, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)
        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        X = nX
        Y = nY
        flagCanClose = False
        Vessel = relVessel
        ConnectionString = Vessel.DatabaseConnectionString
        VesselsConnectionString = Vessel.VesselsConnectionString
        SynchronizationType = Vessel.SynchronizationType

        UnitEdited = relUnitEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
    End Sub

    Private Sub popUnit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim graphic As Graphics = Me.CreateGraphics()
        ' At 96 DPI the fonts stay as designed. Otherwise each size is multiplied by 100/DpiX, so
        ' at 120 DPI a 9-point font becomes 7.5 points.
        If graphic.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            'Optimize font size on different DPI :   
            Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / graphic.DpiX)
            gboxGeneral.AppearanceCaption.Font = New Drawing.Font(gboxGeneral.AppearanceCaption.Font.FontFamily, gboxGeneral.AppearanceCaption.Font.Size * 100 / graphic.DpiX, Drawing.FontStyle.Bold)
            txtUnitTitle.Font = New Drawing.Font(txtUnitTitle.Font.FontFamily, txtUnitTitle.Font.Size * 100 / graphic.DpiX)
            txtUnitTitleEng.Font = New Drawing.Font(txtUnitTitleEng.Font.FontFamily, txtUnitTitleEng.Font.Size * 100 / graphic.DpiX)
            txtRemarks.Font = New Drawing.Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100 / graphic.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        graphic.Dispose()

        SetFormLocation(Me, X, Y)

        ' The fields are filled before their read-only state is set, and flagLoadingData stays
        ' True across both steps.
        procGetUnitData()
        procSetUpButtons()

        flagLoadingData = False

    End Sub

    Private Sub popUnit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Only non-View modes act here. The first close attempt just sets flagCanClose and lets the
    ''' form close. If flagCanClose was already True, for example set from outside since it is
    ''' public, the splash is shown modally before closing.
    ''' </summary>
    Private Sub popUnit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub procGetUnitData()
        With UnitEdited
            txtUnitTitle.Text = .UnitTitle
            txtUnitTitleEng.Text = .UnitTitleEng
            txtRemarks.Text = .UnitDescription
        End With

    End Sub

    Private Sub procSetUpButtons()
        ' The caption reads, for example, "Unit: Pump - [Edit]".
        Me.Text = "Unit: " + UnitEdited.UnitTitle + " - [" + flagOpenMode + "]"

        ' All three boxes are first made editable, so any mode other than the three listed leaves
        ' them editable; only "View" locks them.
        txtUnitTitle.Properties.ReadOnly = False
        txtUnitTitleEng.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False

        Select Case flagOpenMode
            Case "New"
                txtUnitTitle.Properties.ReadOnly = False
                txtUnitTitleEng.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                txtUnitTitle.Properties.ReadOnly = False
                txtUnitTitleEng.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "View"
                txtUnitTitle.Properties.ReadOnly = True
                txtUnitTitleEng.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
        End Select
    End Sub

    Public Function funIsInvalidField(ByVal ValidatedControl As Windows.Forms.Control) As Boolean
        ' A non-zero error-text length counts as True, so a box flagged by the Validating handlers
        ' shows the message, regains focus and is reported invalid.
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub procValidateTxtNoEmptyDX(myTextBox As DevExpress.XtraEditors.TextEdit, cancel_event As Boolean)
        ' An empty box always gets the error text. A non-empty one has its error cleared unless
        ' cancel_event arrives True.
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Both title boxes share the same empty check. txtRemarks has no handler, so the remarks may
    ''' stay blank.
    ''' </summary>
    Private Sub txtUnitTitle_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtUnitTitle.Validating
        Dim TextBox1 As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)
        procValidateTxtNoEmptyDX(TextBox1, e.Cancel)
    End Sub

    Private Sub txtUnitTitleEng_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtUnitTitleEng.Validating
        Dim TextBox1 As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)
        procValidateTxtNoEmptyDX(TextBox1, e.Cancel)
    End Sub

End Class
