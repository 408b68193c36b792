''' <summary>
''' Shows one address object in a fixed tool window so it can be viewed, created or edited, placed
''' at screen coordinates given by the caller. The constructor only stores the address, vessel, open
''' mode, origin and position. Load then scales fonts for non-96 DPI screens, positions the form,
''' copies the address into the controls and locks or unlocks fields by mode. Closing the group
''' dropdown writes the six group flags back into the same address object, asks it to recompute its
''' number and reloads the number label. The change-number button passes that same address and
''' vessel to a modal dialog.
''' </summary>
Public Class popAddress
    ''' <summary>
    ''' True from just before InitializeComponent until the end of Load, so the CloseUp handler does
    ''' not write back into the address while the controls are being filled.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' FormClosing reads this to decide whether to show the update splash: false closes quietly and
    ''' flips it to true, true shows the splash first.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected values are "New", "Edit" and "View"; procSetUpButtons and FormClosing compare
    ''' against these exact strings, and any other value leaves every field editable.
    ''' </summary>
    Public flagOpenMode As String
    Dim Vessel As clsVessel
    Public flagOpenFrom As String = ""
    Public flagAddressNumberChanged As Boolean = False
    ''' <summary>
    ''' Screen position handed to SetFormLocation during Load, not in the constructor.
    ''' </summary>
    Dim X, Y As Integer
    ''' <summary>
    ''' The address being shown; CloseUp writes the group flags straight into this object rather
    ''' than into a copy held by the form.
    ''' </summary>
    Dim AddressEdited As clsMAAddress

    ''' <summary>
    ''' Only stores its arguments; no control is filled here, because that waits for Load, after the
    ''' form handle and DPI are available.
    ''' </summary>
    Sub New(ByRef relAddressEdited As clsMAAddress,
            ByVal relVessel As clsVessel,
            ByVal relOpenMode As String, ByVal relOpenFrom As String,
            ByVal nX As Integer, ByVal nY As Integer)
        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        X = nX
        Y = nY
        flagCanClose = False
        Vessel = relVessel
        AddressEdited = relAddressEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
    End Sub

    Private Sub popAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' At exactly 96 DPI fonts are left alone. Otherwise each listed font is multiplied by 100
        ' / DpiX. For example, at 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈ 8.33 pt, and at
        ' 144 DPI it becomes about 6.94 pt. The two group captions are rebuilt as bold. A control
        ' added to the form later keeps its designer size unless it is added to this list.
        Dim g As System.Drawing.Graphics = CreateGraphics()
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font(gboxGeneral.AppearanceCaption.Font.FontFamily, gboxGeneral.AppearanceCaption.Font.Size * 100 / g.DpiX, System.Drawing.FontStyle.Bold)
            gboxDetails.AppearanceCaption.Font = New System.Drawing.Font(gboxDetails.AppearanceCaption.Font.FontFamily, gboxDetails.AppearanceCaption.Font.Size * 100 / g.DpiX, System.Drawing.FontStyle.Bold)
            cbtChangeNumber.Font = New System.Drawing.Font(cbtChangeNumber.Font.FontFamily, cbtChangeNumber.Font.Size * 100 / g.DpiX)
            txtlblNumber.Font = New System.Drawing.Font(txtlblNumber.Font.FontFamily, txtlblNumber.Font.Size * 100 / g.DpiX)
            txtCRMNumber.Font = New System.Drawing.Font(txtCRMNumber.Font.FontFamily, txtCRMNumber.Font.Size * 100 / g.DpiX)
            txtVATNumber.Font = New System.Drawing.Font(txtVATNumber.Font.FontFamily, txtVATNumber.Font.Size * 100 / g.DpiX)
            txtTitle.Font = New System.Drawing.Font(txtTitle.Font.FontFamily, txtTitle.Font.Size * 100 / g.DpiX)
            cmbAddressGroup.Font = New System.Drawing.Font(cmbAddressGroup.Font.FontFamily, cmbAddressGroup.Font.Size * 100 / g.DpiX)
            txtCountry.Font = New System.Drawing.Font(txtCountry.Font.FontFamily, txtCountry.Font.Size * 100 / g.DpiX)
            txtAddressLine.Font = New System.Drawing.Font(txtAddressLine.Font.FontFamily, txtAddressLine.Font.Size * 100 / g.DpiX)
            txtContactPerson.Font = New System.Drawing.Font(txtContactPerson.Font.FontFamily, txtContactPerson.Font.Size * 100 / g.DpiX)
            txtPhone.Font = New System.Drawing.Font(txtPhone.Font.FontFamily, txtPhone.Font.Size * 100 / g.DpiX)
            txtMobile.Font = New System.Drawing.Font(txtMobile.Font.FontFamily, txtMobile.Font.Size * 100 / g.DpiX)
            txtFax.Font = New System.Drawing.Font(txtFax.Font.FontFamily, txtFax.Font.Size * 100 / g.DpiX)
            txtEmail.Font = New System.Drawing.Font(txtEmail.Font.FontFamily, txtEmail.Font.Size * 100 / g.DpiX)
            LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX)
            LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX)
            LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX)
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX)
            LabelControl5.Font = New System.Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX)
            LabelControl6.Font = New System.Drawing.Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX)
            LabelControl7.Font = New System.Drawing.Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX)
            LabelControl8.Font = New System.Drawing.Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / g.DpiX)
            LabelControl9.Font = New System.Drawing.Font(LabelControl9.Font.FontFamily, LabelControl9.Font.Size * 100 / g.DpiX)
            LabelControl10.Font = New System.Drawing.Font(LabelControl10.Font.FontFamily, LabelControl10.Font.Size * 100 / g.DpiX)
            LabelControl11.Font = New System.Drawing.Font(LabelControl11.Font.FontFamily, LabelControl11.Font.Size * 100 / g.DpiX)
            LabelControl12.Font = New System.Drawing.Font(LabelControl12.Font.FontFamily, LabelControl12.Font.Size * 100 / g.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End If
        ' The Graphics object was needed only to read DpiX, so it is released before the rest of
        ' the setup runs.
        g.Dispose()
        SetFormLocation(Me, X, Y)
        ' Data is loaded before the buttons are set up, and the loading flag is cleared only after
        ' both steps, so check states set here are not written back.
        procGetAddressData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    Private Sub popAddress_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main form whenever this popup loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub popAddress_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In View mode nothing happens here. In the other modes e.Cancel ends up False in both
        ' branches, so this handler never stops the close. It only decides whether the splash is
        ' shown first.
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

    ''' <summary>
    ''' Copies every address property into its control. Group items are looked up by their exact
    ''' caption strings, which must match the items defined in the combo. A flag that is false
    ''' leaves its item in whatever state the designer gave it rather than unchecking it.
    ''' </summary>
    Private Sub procGetAddressData()
        With AddressEdited
            txtlblNumber.Text = .VOYAddressNumber
            txtCRMNumber.Text = .CRMAddressNumber
            txtVATNumber.Text = .VATNumber
            txtTitle.Text = .AddressTitle
            If .IsAgent = True Then cmbAddressGroup.Properties.Items("Agent").CheckState = CheckState.Checked
            If .IsVendor = True Then cmbAddressGroup.Properties.Items("Vendor").CheckState = CheckState.Checked
            If .IsManufacturer = True Then cmbAddressGroup.Properties.Items("Manufacturer").CheckState = CheckState.Checked
            If .IsTechnicalManager = True Then cmbAddressGroup.Properties.Items("Technical manager").CheckState = CheckState.Checked
            If .IsInvoicingAddress = True Then cmbAddressGroup.Properties.Items("Invoicing address").CheckState = CheckState.Checked
            If .IsDeliveryAddress = True Then cmbAddressGroup.Properties.Items("Delivery address").CheckState = CheckState.Checked
            txtCountry.Text = .AddressCountry
            txtAddressLine.Text = .AddressLine
            txtContactPerson.Text = .ContactPerson
            txtPhone.Text = .ContactPhone
            txtMobile.Text = .ContactMobile
            txtFax.Text = .ContactFax
            txtEmail.Text = .ContactEmail
        End With
    End Sub

    ''' <summary>
    ''' Public, and it rereads only the number. The other fields stay as they are on screen.
    ''' </summary>
    Public Sub RefreshNumber()
        With AddressEdited
            txtlblNumber.Text = .VOYAddressNumber
        End With
    End Sub

    ''' <summary>
    ''' The window caption is built from the title and mode, for example "Address: Main Office -
    ''' [Edit]". Every field is first made editable, then the mode branch sets it again. In New and
    ''' Edit the change-number button is only re-enabled if it is already enabled and
    ''' GetAccessGranted agrees, so this code can switch it off but never back on. View locks every
    ''' field and disables the button.
    ''' </summary>
    Private Sub procSetUpButtons()
        Text = "Address: " & AddressEdited.AddressTitle & " - [" & flagOpenMode & "]"
        txtCRMNumber.Properties.ReadOnly = False
        txtVATNumber.Properties.ReadOnly = False
        txtTitle.Properties.ReadOnly = False
        cmbAddressGroup.Properties.ReadOnly = False
        txtCountry.Properties.ReadOnly = False
        txtAddressLine.Properties.ReadOnly = False
        txtContactPerson.Properties.ReadOnly = False
        txtPhone.Properties.ReadOnly = False
        txtMobile.Properties.ReadOnly = False
        txtFax.Properties.ReadOnly = False
        txtEmail.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                txtCRMNumber.Properties.ReadOnly = False
                txtVATNumber.Properties.ReadOnly = False
                txtTitle.Properties.ReadOnly = False
                cmbAddressGroup.Properties.ReadOnly = False
                txtCountry.Properties.ReadOnly = False
                txtAddressLine.Properties.ReadOnly = False
                txtContactPerson.Properties.ReadOnly = False
                txtPhone.Properties.ReadOnly = False
                txtMobile.Properties.ReadOnly = False
                txtFax.Properties.ReadOnly = False
                txtEmail.Properties.ReadOnly = False
                If cbtChangeNumber.Enabled = True Then cbtChangeNumber.Enabled = GetAccessGranted("dlgAddressNewEdit", "cbtChangeNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            Case "Edit"
                txtCRMNumber.Properties.ReadOnly = False
                txtVATNumber.Properties.ReadOnly = False
                txtTitle.Properties.ReadOnly = False
                cmbAddressGroup.Properties.ReadOnly = False
                txtCountry.Properties.ReadOnly = False
                txtAddressLine.Properties.ReadOnly = False
                txtContactPerson.Properties.ReadOnly = False
                txtPhone.Properties.ReadOnly = False
                txtMobile.Properties.ReadOnly = False
                txtFax.Properties.ReadOnly = False
                txtEmail.Properties.ReadOnly = False
                If cbtChangeNumber.Enabled = True Then cbtChangeNumber.Enabled = GetAccessGranted("dlgAddressNewEdit", "cbtChangeNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
            Case "View"
                txtCRMNumber.Properties.ReadOnly = True
                txtVATNumber.Properties.ReadOnly = True
                txtTitle.Properties.ReadOnly = True
                cmbAddressGroup.Properties.ReadOnly = True
                txtCountry.Properties.ReadOnly = True
                txtAddressLine.Properties.ReadOnly = True
                txtContactPerson.Properties.ReadOnly = True
                txtPhone.Properties.ReadOnly = True
                txtMobile.Properties.ReadOnly = True
                txtFax.Properties.ReadOnly = True
                txtEmail.Properties.ReadOnly = True
                cbtChangeNumber.Enabled = False
        End Select
    End Sub

#Region "Set Form Element Styles - Validate"
    ''' <summary>
    ''' A non-empty error string on the control converts to True. In that case the message is shown,
    ''' the control is focused and True is returned. An empty string returns False silently.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' An empty Text, or a cancel_event passed in as True, sets the error message; otherwise the
    ''' error is cleared. cancel_event is ByVal, so assigning it changes only the local copy. The
    ''' outcome shows only through the error provider, and the caller's event argument is left
    ''' untouched.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the text-box check, applied to the group combo's Text.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.CheckedComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the text-box check, for memo editors.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub cmbAddressGroup_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles cmbAddressGroup.CloseUp
        ' Runs each time the dropdown closes after loading. All six flags are rewritten from the
        ' current check states, including unchecked ones. SetAddressNumber is called only after
        ' the flags are set, and RefreshNumber then shows its result.
        If flagLoadingData = False Then
            With AddressEdited
                If cmbAddressGroup.Properties.Items("Agent").CheckState = CheckState.Checked Then .IsAgent = True Else .IsAgent = False
                If cmbAddressGroup.Properties.Items("Vendor").CheckState = CheckState.Checked Then .IsVendor = True Else .IsVendor = False
                If cmbAddressGroup.Properties.Items("Manufacturer").CheckState = CheckState.Checked Then .IsManufacturer = True Else .IsManufacturer = False
                If cmbAddressGroup.Properties.Items("Technical manager").CheckState = CheckState.Checked Then .IsTechnicalManager = True Else .IsTechnicalManager = False
                If cmbAddressGroup.Properties.Items("Invoicing address").CheckState = CheckState.Checked Then .IsInvoicingAddress = True Else .IsInvoicingAddress = False
                If cmbAddressGroup.Properties.Items("Delivery address").CheckState = CheckState.Checked Then .IsDeliveryAddress = True Else .IsDeliveryAddress = False
                .SetAddressNumber()
                RefreshNumber()
            End With
        End If
    End Sub

    Private Sub cmbAddressGroup_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbAddressGroup.Validating
        Dim myAddressGroup As DevExpress.XtraEditors.CheckedComboBoxEdit = CType(sender, DevExpress.XtraEditors.CheckedComboBoxEdit)
        ' Passes the current e.Cancel value, which is normally False here, so only an empty combo
        ' marks the error.
        procValidateCmbNoEmptyDX(myAddressGroup, e.Cancel)
    End Sub

    ''' <summary>
    ''' Shared by the address-line and title controls. Both are cast to MemoEdit, so hooking a
    ''' control of another type here would make CType throw.
    ''' </summary>
    Private Sub txtMemo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtAddressLine.Validating, txtTitle.Validating
        Dim myTextBox As DevExpress.XtraEditors.MemoEdit = CType(sender, DevExpress.XtraEditors.MemoEdit)
        procValidateMemoNoEmptyDX(myTextBox, e.Cancel)
    End Sub
#End Region

    Private Sub cbtChangeNumber_Click(sender As Object, e As EventArgs) Handles cbtChangeNumber.Click
        ' The dialog gets the same address and vessel objects. It is disposed explicitly once it
        ' closes, because a form shown with ShowDialog is not disposed on closing.
        Dim myAddressNumberChange As New dlgAddressNumberChange(AddressEdited, Vessel)
        myAddressNumberChange.ShowDialog(Me)
        myAddressNumberChange.Dispose()
    End Sub
End Class
