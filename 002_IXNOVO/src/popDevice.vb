' A popup form that shows a device's title and remarks from a clsMADevice object, editable in
' "New" and "Edit" modes and read-only in "View". The constructor only stores the device, mode,
' origin and screen position. The Load handler then rescales fonts for display scaling, places the
' form, fills the two text boxes and sets their read-only state. Outside View mode, closing sets
' flagCanClose on the first close, and later closes show SplashUpdated first. An empty title is
' marked on the error provider, and funIsInvalidField reports such marks.
Imports DevExpress.XtraEditors
Public Class popDevice
    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Dim VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    Dim X As Integer
    Dim Y As Integer
    Private DeviceEdited As clsMADevice
    ''' <summary>
    ''' Nothing is shown or placed here. X and Y wait until Load, where they position the form.
    ''' </summary>
    Public Sub New(ByRef relDeviceEdited As clsMADevice, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)
        flagLoadingData = True
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        X = nX
        Y = nY
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString
        DeviceEdited = relDeviceEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

    End Sub
    Private Sub popDevice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim G As Graphics = Me.CreateGraphics
        ' 96 DPI is the 100% display scale, so fonts are left at their designed size.
        If G.DpiX = 96 Then
            'Display scale = 100%
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            'Display scale other than 100%
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / G.DpiX)
            Me.gboxGeneral.AppearanceCaption.Font = New Font(gboxGeneral.AppearanceCaption.Font.FontFamily, Me.gboxGeneral.AppearanceCaption.Font.Size * 100 / G.DpiX, FontStyle.Bold)
            Me.txtDeviceTitle.Font = New Font(txtDeviceTitle.Font.FontFamily, Me.txtDeviceTitle.Font.Size * 100 / G.DpiX)
            Me.txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / G.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        ' The Graphics object was needed only to read the DPI.
        G.Dispose()
        modCom.SetFormLocation(Me, X, Y)
        ' Data must be loaded before procSetUpButtons, which builds the caption from the same
        ' device title.
        procGetDeviceData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub
    Private Sub popDevice_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    Private Sub popDevice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' View mode closes without flag checks or the splash dialog.
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
                Exit Sub
            End If
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub
    Private Sub procGetDeviceData()
        With DeviceEdited
            Me.txtDeviceTitle.Text = .DeviceTitle
            Me.txtRemarks.Text = .DeviceDescription
        End With
    End Sub
    Private Sub procSetUpButtons()
        ' For example, title "Pump" in mode "Edit" gives the caption "Device: Pump - [Edit]". A
        ' mode outside the three cases keeps both fields editable from the two lines below.
        Me.Text = "Device: " + DeviceEdited.DeviceTitle + " - [" + flagOpenMode + "]"
        Me.txtDeviceTitle.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                Me.txtDeviceTitle.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "Edit"
                Me.txtDeviceTitle.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "View"
                Me.txtDeviceTitle.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True

        End Select
    End Sub

    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' Non-empty error text means the control failed its check. The user is told, focus returns
        ' to the control, and True is returned.
        If Me.provErrEntry.GetError(ValidatedControl).Length > 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' cancel_event is passed by value, so setting it here changes only which error text is set,
    ''' not the caller's event.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Only the title is checked, so remarks may be left empty.
    ''' </summary>
    Private Sub txtDeviceTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDeviceTitle.Validating
        Dim myTextBox As DevExpress.XtraEditors.TextEdit = sender
        procValidateTxtNoEmptyDX(myTextBox, e.Cancel)
    End Sub

End Class
